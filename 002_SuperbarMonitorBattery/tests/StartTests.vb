Imports Xunit

Public Class StartTests
    Inherits MainFormTest

    <Fact>
    Public Sub StartShowsTheTabsAndTheVersion()
        Battery(45, "Discharging")
        Start()
        Assert.Equal({"Status", "Options", "Appearance", "About"}, Form.Tabs.TabPages.Cast(Of TabPage).Select(Function(page) page.Text))
        Assert.Equal("SuperbarMonitor.Battery 1.0", Form.lblVersion.Text)
    End Sub

    <Fact>
    Public Sub RefreshRateSetsTheTimerInterval()
        Battery(45, "Discharging")
        Start()
        Form.nud_refreshrate.Value = 2500
        Assert.Equal(2500, Form.Timer1.Interval)
        ' Typed text of 0 is below the control's minimum, so its value ends at 10, and the timer
        ' interval must follow it.
        Form.nud_refreshrate.Text = "0"
        Assert.Equal(10D, Form.nud_refreshrate.Value)
        Assert.Equal(10, Form.Timer1.Interval)
    End Sub

    <Fact>
    Public Sub FormIsLoadedFindsOpenFormsInAnyCase()
        Battery(45, "Discharging")
        Start()
        ' The match ignores case, so MAIN finds the open Main form; no form named Options is open.
        Assert.True(Form.FormIsLoaded("MAIN"))
        Assert.False(Form.FormIsLoaded("Options"))
    End Sub

End Class
