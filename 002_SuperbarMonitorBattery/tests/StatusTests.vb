Imports Xunit

Public Class StatusTests
    Inherits MainFormTest

    <Fact>
    Public Sub TimerRefreshesTheStatusTabOnBattery()
        ' The charge labels divide by 1000, so 22500000 shows 22500 mW and energy_full 50000000
        ' shows 50000 mW; 22500000 over 15000000 is 1.5 h, which shows as 01:30.
        Battery(45, "Discharging", 22500000, 15000000)
        Start()
        Tick()
        Assert.Equal("Battery", Form.lblPowerSource2.Text)
        Assert.Equal("45 %", Form.lblBatteryLifePercent2.Text)
        Assert.Equal(45, Form.pgbBatteryLifePercent.Value)
        Assert.Equal("22500 mW", Form.lblCurrentCharge2.Text)
        Assert.Equal("50000 mW", Form.lblMaxCharge2.Text)
        Assert.Equal("-15000 mW/h", Form.lblDischargeRate2.Text)
        Assert.Equal("01:30", Form.lblEstimatedTimeRemaining2.Text)
    End Sub

    <Theory>
    <InlineData(121000000, 12000000, "10:05")>
    <InlineData(22500000, 0, "calculating")>
    Public Sub TimeRemainingIsHoursAndMinutesOrCalculating(energyNow As Long, powerNow As Long, expected As String)
        Battery(45, "Discharging", energyNow, powerNow)
        Start()
        Tick()
        Assert.Equal(expected, Form.lblEstimatedTimeRemaining2.Text)
    End Sub

    <Fact>
    Public Sub OnACTimeAndRateShowADash()
        ' On AC the percentage still shows, while the time and rate labels show a dash and are
        ' disabled.
        Battery(80, "Charging", online:=True)
        Start()
        Tick()
        Assert.Equal("AC", Form.lblPowerSource2.Text)
        Assert.Equal("80 %", Form.lblBatteryLifePercent2.Text)
        Assert.Equal("-", Form.lblEstimatedTimeRemaining2.Text)
        Assert.False(Form.lblEstimatedTimeRemaining2.Enabled)
        Assert.Equal("-", Form.lblDischargeRate2.Text)
        Assert.False(Form.lblDischargeRate2.Enabled)
    End Sub

    <Fact>
    Public Sub WithoutABatteryTheStatusSaysSo()
        ' Only the mains supply is written, so there is no BAT0 folder and the form must report
        ' that there is no battery.
        Supply("AC", "type", "Mains", "online", 1)
        Start()
        Tick()
        Assert.Equal("No battery!", Form.lblBatteryLifePercent2.Text)
        Assert.Equal("-", Form.lblCurrentCharge2.Text)
        Assert.Equal("-", Form.lblEstimatedTimeRemaining2.Text)
    End Sub

End Class
