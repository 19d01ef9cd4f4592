Imports System.IO
Imports System.Threading
Imports Microsoft.Win32
Imports Xunit

''' <summary>
''' Runs the program as a user starts it, through its Main and the application framework, each run in
''' an application domain of its own, and works its open form from there.
''' </summary>
Public Class ProgramTests
    Inherits MainFormTest

    Private Const RunKey As String = "HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Run"

    Private Shared Function RunProgram(work As CrossAppDomainDelegate) As AppDomain
        Dim setup = AppDomain.CurrentDomain.SetupInformation
        ' The new domain gets the program's own config file, so its settings load as they do when
        ' the program runs alone.
        setup.ConfigurationFile = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SuperbarMonitorBattery.exe.config")
        Dim domain = AppDomain.CreateDomain("SuperbarMonitorBattery", Nothing, setup)
        ' ExecuteAssembly blocks until the program's Main returns, so it runs on its own thread
        ' while this one polls.
        Dim program As New Thread(Sub() domain.ExecuteAssembly(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SuperbarMonitorBattery.exe")))
        program.Start()
        ' There are up to 100 polls of 100 ms, about ten seconds; CountForms runs inside the
        ' program's domain, where Application.OpenForms holds that program's forms, and reports
        ' the count through SetData.
        For attempt = 1 To 100
            Thread.Sleep(100)
            domain.DoCallBack(AddressOf CountForms)
            If CInt(domain.GetData("forms")) > 0 Then Exit For
        Next
        domain.DoCallBack(work)
        ' Because work closes the form, the program must end within ten seconds; callers then read
        ' the values that work stored in the returned domain.
        Assert.True(program.Join(10000))
        Return domain
    End Function

    Private Shared Sub CountForms()
        AppDomain.CurrentDomain.SetData("forms", Application.OpenForms.Count)
    End Sub

    Private Shared Sub OnForm(work As Action(Of SuperbarMonitorBattery.Main))
        Dim form = CType(Application.OpenForms(0), SuperbarMonitorBattery.Main)
        ' Invoke runs the work on the form's UI thread, since this callback runs on the test
        ' thread inside the program's domain.
        form.Invoke(Sub()
                        work(form)
                        form.Close()
                    End Sub)
    End Sub

    Private Shared Sub ToggleAutostart()
        OnForm(Sub(form)
                   form.cbo_autostart.Checked = True
                   ' Values reach the test only through the domain's data, because the form lives
                   ' in the other domain.
                   Dim name = SuperbarMonitorBattery.My.MyProject.Application.Info.ProductName
                   AppDomain.CurrentDomain.SetData("name", name)
                   AppDomain.CurrentDomain.SetData("checked", Registry.GetValue(RunKey, name, Nothing))
                   form.cbo_autostart.Checked = False
                   ' The "absent" default shows that unchecking removed the value and did not just
                   ' empty it.
                   AppDomain.CurrentDomain.SetData("unchecked", Registry.GetValue(RunKey, name, "absent"))
                   form.cbo_autostart.Checked = True
                   ' The value is deleted by hand before the last uncheck, so unchecking must cope
                   ' with a Run value that is already gone.
                   Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Run", True).DeleteValue(name)
                   form.cbo_autostart.Checked = False
               End Sub)
    End Sub

    <Fact>
    Public Sub AutostartWritesAndDeletesTheRunValue()
        Battery(45, "Discharging")
        Dim program = RunProgram(AddressOf ToggleAutostart)
        Assert.Equal("SuperbarMonitorBattery", program.GetData("name"))
        ' The Run value holds the executable's full path in quotes.
        Assert.Equal("""" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SuperbarMonitorBattery.exe") & """", program.GetData("checked"))
        Assert.Equal("absent", program.GetData("unchecked"))
    End Sub

    Private Shared Sub ChangeSettings()
        OnForm(Sub(form)
                   form.cbo_overlayicon_ba.SelectedIndex = 3
                   form.rbCustombatterylevels.PerformClick()
                   form.udbLowbatterylevel.Value = 25
               End Sub)
    End Sub

    Private Shared Sub ReadSettings()
        OnForm(Sub(form)
                   AppDomain.CurrentDomain.SetData("shown", String.Join(" ", form.cbo_overlayicon_ba.SelectedIndex, form.rbCustombatterylevels.Checked, form.udbLowbatterylevel.Value, form.btn_iconcolour_fg.BackColor.Name, form.btn_iconcolour_bg.BackColor.Name))
                   ' Reset returns the stored settings to their defaults, so later runs start from
                   ' them.
                   SuperbarMonitorBattery.My.MySettings.Default.Reset()
               End Sub)
    End Sub

    <Fact>
    Public Sub SettingsAreKeptAcrossARestart()
        Battery(45, "Discharging")
        RunProgram(AddressOf ChangeSettings)
        ' Expected are choice 3, custom levels and low level 25, plus the Black and Transparent
        ' button colours that ChangeSettings never touched.
        Assert.Equal("3 True 25 Black Transparent", RunProgram(AddressOf ReadSettings).GetData("shown"))
    End Sub

End Class
