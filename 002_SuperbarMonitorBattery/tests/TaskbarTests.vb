Imports Xunit

Public Class TaskbarTests
    Inherits MainFormTest

    <Theory>
    <InlineData(45, "Normal")>
    <InlineData(20, "Paused")>
    <InlineData(8, "Error")>
    Public Sub CustomLevelsDecideTheProgressState(percent As Integer, state As String)
        Battery(percent, "Discharging")
        Start()
        ' With the custom levels in force after the click, 45 is Normal, 20 Paused and 8 Error;
        ' Shown takes the last matching line, so the latest output after the tick counts.
        Form.rbCustombatterylevels.PerformClick()
        Tick()
        Assert.Equal("Taskbar: progress " & percent & " of 100", Shown("Taskbar: progress " & percent))
        Assert.Equal("Taskbar: progress state " & state, Shown("Taskbar: progress state"))
    End Sub

    <Fact>
    Public Sub CriticalLevelIsKeptBelowTheLowLevel()
        Battery(45, "Discharging")
        Start()
        Form.rbCustombatterylevels.PerformClick()
        ' A critical level of 40 is cut to 29, so it stays below the low level; setting the low
        ' level to 0 pulls the critical level down to 0.
        Form.udbCriticalbatterylevel.Value = 40
        Assert.Equal(29D, Form.udbCriticalbatterylevel.Value)
        Form.udbLowbatterylevel.Value = 0
        Assert.Equal(0D, Form.udbCriticalbatterylevel.Value)
    End Sub

    <Theory>
    <InlineData(70, "Normal")>
    <InlineData(20, "Paused")>
    <InlineData(3, "Error")>
    Public Sub DefaultLevelsFollowTheChargeStatus(percent As Integer, state As String)
        ' Without the custom click the default levels apply: 70 gives Normal, 20 Paused and 3
        ' Error.
        Battery(percent, "Discharging")
        Start()
        Tick()
        Assert.True(Form.rbDefaultbatterylevels.Checked)
        Assert.Equal("Taskbar: progress state " & state, Shown("Taskbar: progress state"))
    End Sub

    <Fact>
    Public Sub WithoutABatteryTheBarIsFullAndInError()
        Supply("AC", "type", "Mains", "online", 1)
        Start()
        Tick()
        ' The prefix "Taskbar: progress 1" picks out the progress line; with no battery the bar
        ' must read 100 of 100 in the Error state.
        Assert.Equal("Taskbar: progress 100 of 100", Shown("Taskbar: progress 1"))
        Assert.Equal("Taskbar: progress state Error", Shown("Taskbar: progress state"))
    End Sub

End Class
