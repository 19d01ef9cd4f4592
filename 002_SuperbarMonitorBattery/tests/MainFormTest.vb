Imports System.IO
Imports System.Reflection
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Shows the Battery monitor's form as the program does, on a battery that the test writes in a
''' power-supply folder of its own, with the registry and the settings in the home that tests.runsettings gives the tests.
''' </summary>
Public MustInherit Class MainFormTest
    Implements IDisposable

    Protected Const Advanced As String = "HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced"
    Private ReadOnly Supplies As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    Private ReadOnly Taskbar As New StringWriter()
    Private ReadOnly Output As TextWriter = Console.Out
    Protected Form As SuperbarMonitorBattery.Main

    Public Sub New()
        Environment.SetEnvironmentVariable("POWER_SUPPLY_DIR", Supplies)
        Directory.CreateDirectory(Supplies)
        SuperbarMonitorBattery.My.MySettings.Default.Reload()
        Console.SetOut(Taskbar)
    End Sub

    ''' <summary>A battery, its charger unplugged unless online.</summary>
    Protected Sub Battery(capacity As Integer, status As String, Optional energyNow As Long = 22500000, Optional powerNow As Long = 15000000, Optional online As Boolean = False)
        Supply("AC", "type", "Mains", "online", If(online, 1, 0))
        Supply("BAT0", "type", "Battery", "capacity", capacity, "status", status, "energy_now", energyNow, "energy_full", 50000000, "power_now", powerNow)
    End Sub

    Protected Sub Supply(name As String, ParamArray files() As Object)
        Directory.CreateDirectory(Path.Combine(Supplies, name))
        For i = 0 To files.Length - 1 Step 2
            File.WriteAllText(Path.Combine(Supplies, name, CStr(files(i))), CStr(files(i + 1)))
        Next
    End Sub

    Protected Sub Start()
        Form = New SuperbarMonitorBattery.Main()
        Form.Show()
        Application.DoEvents()
    End Sub

    Protected Sub Tick()
        GetType(Timer).GetMethod("OnTick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(Form.Timer1, {EventArgs.Empty})
    End Sub

    ''' <summary>The last line that the taskbar stand-in printed with this start.</summary>
    Protected Function Shown(start As String) As String
        Return Taskbar.ToString().Split({Environment.NewLine}, StringSplitOptions.RemoveEmptyEntries).LastOrDefault(Function(line) line.StartsWith(start))
    End Function

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        Form?.Close()
        Console.SetOut(Output)
        Directory.Delete(Supplies, True)
    End Sub

End Class
