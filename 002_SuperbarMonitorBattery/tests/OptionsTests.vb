Imports System.IO
Imports System.Runtime.InteropServices
Imports Xunit

Public Class OptionsTests
    Inherits MainFormTest

    <DllImport("libc")>
    Private Shared Function dup(fd As Integer) As Integer
    End Function

    <DllImport("libc")>
    Private Shared Function dup2(fd As Integer, fd2 As Integer) As Integer
    End Function

    ''' <summary>What the dwmapi stand-in prints on standard output while the action runs.</summary>
    Private Shared Function Printed(action As Action) As String
        Dim printout = Path.GetTempFileName()
        Using stream As New FileStream(printout, FileMode.Open)
            ' dup keeps a copy of descriptor 1 so standard output can be restored, and dup2 then
            ' points descriptor 1 at the temporary file, which catches native writes that
            ' Console.SetOut in the base class never sees.
            Dim saved = dup(1)
            dup2(stream.SafeFileHandle.DangerousGetHandle().ToInt32(), 1)
            action()
            ' Descriptor 1 must be restored here, or all later output in the test run would still
            ' go to the temporary file, which is deleted below.
            dup2(saved, 1)
        End Using
        ' Trim drops the trailing newline so a single printed line compares equal to the expected
        ' text.
        Dim text = File.ReadAllText(printout).Trim()
        File.Delete(printout)
        Return text
    End Function

    Private Shared Function Sidebars() As Process()
        Return Process.GetProcessesByName("sidebar")
    End Function

    Public Overrides Sub Dispose()
        ' Sidebar processes started by a test are killed and waited for before the base cleanup,
        ' so the next test begins with none running.
        For Each sidebar In Sidebars()
            sidebar.Kill()
            sidebar.WaitForExit()
        Next
        MyBase.Dispose()
    End Sub

    ''' <summary>Answers the next dialog that the form opens with OK.</summary>
    Private Sub AnswerOK()
        ' Call this before the click that opens the dialog, because the click does not return
        ' until the dialog closes; the timer polls every 100 ms from inside that modal loop.
        Dim answer As New Timer With {.Interval = 100, .Enabled = True}
        AddHandler answer.Tick, Sub()
                                    Dim dialog = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(open) open.Modal)
                                    If dialog IsNot Nothing Then
                                        ' The timer disposes itself on the first modal form it
                                        ' finds, so later dialogs are not answered.
                                        answer.Dispose()
                                        dialog.DialogResult = DialogResult.OK
                                    End If
                                End Sub
    End Sub

    <Fact>
    Public Sub ColourButtonsAndNoColorBoxesSetTheIconColours()
        Battery(45, "Discharging")
        Start()
        Form.Tabs.SelectedTab = Form.TabAppearance
        ' The colour is set on the dialog beforehand, so answering OK hands Red to the button's
        ' handler.
        Form.cd_icon_bg.Color = Color.Red
        AnswerOK()
        Form.btn_iconcolour_bg.PerformClick()
        Assert.Equal(Color.Red, SuperbarMonitorBattery.My.MySettings.Default.color_bg)
        Assert.Equal(Color.Red, Form.btn_iconcolour_bg.BackColor)
        Form.chb_trans_fg.Checked = True
        Assert.Equal(Color.Transparent, SuperbarMonitorBattery.My.MySettings.Default.color_fg)
        Assert.True(SuperbarMonitorBattery.My.MySettings.Default.chb_trans_fg)
        Form.chb_trans_bg.Checked = True
        ' Checking and then unchecking the background box must bring back the earlier Red rather
        ' than leave Transparent.
        Form.chb_trans_bg.Checked = False
        Assert.Equal(Color.Red, SuperbarMonitorBattery.My.MySettings.Default.color_bg)
    End Sub

    <Fact>
    Public Sub BatteryLevelsComeBackAfterARestart()
        Battery(45, "Discharging")
        Start()
        Tick()
        Assert.True(Form.rbDefaultbatterylevels.Checked)
        Assert.False(Form.rbCustombatterylevels.Checked)
        Form.rbCustombatterylevels.PerformClick()
        Form.udbLowbatterylevel.Value = 25
        Form.udbCriticalbatterylevel.Value = 5
        Form.Close()
        ' The second Start builds a fresh Main, so the custom choice and both values can only come
        ' back through what the first form stored.
        Start()
        Tick()
        Assert.True(Form.rbCustombatterylevels.Checked)
        Assert.False(Form.rbDefaultbatterylevels.Checked)
        Assert.Equal(25D, Form.udbLowbatterylevel.Value)
        Assert.Equal(5D, Form.udbCriticalbatterylevel.Value)
    End Sub

    <Fact>
    Public Sub AeroIsSwitchedOffOnlyOnBatteryWithTheBoxChecked()
        Battery(45, "Discharging")
        Start()
        ' Printed compares the whole output, so each toggle must print exactly one
        ' DwmEnableComposition line.
        Assert.Equal("DwmEnableComposition(False)", Printed(Sub() Form.chbDisableAero.Checked = True))
        Assert.Equal("DwmEnableComposition(True)", Printed(Sub() Form.chbDisableAero.Checked = False))
        ' The supplies are rewritten as online without a restart, and checking the box must then
        ' enable composition, so the power source is read when the box changes.
        Battery(45, "Charging", online:=True)
        Assert.Equal("DwmEnableComposition(True)", Printed(Sub() Form.chbDisableAero.Checked = True))
    End Sub

    <Fact>
    Public Sub SidebarIsKilledOnBatteryWithTheBoxCheckedElseStarted()
        Battery(45, "Discharging")
        Start()
        Form.chbDisableSidebar.Checked = True
        Form.chbDisableSidebar.Checked = False
        Assert.Single(Sidebars())
        Form.chbDisableSidebar.Checked = True
        ' The kill may not be immediate, so the test waits half a second before it expects no
        ' sidebar process.
        Threading.Thread.Sleep(500)
        Assert.Empty(Sidebars())
    End Sub

End Class
