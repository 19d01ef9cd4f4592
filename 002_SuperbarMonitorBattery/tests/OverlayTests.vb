Imports Microsoft.Win32
Imports Xunit

''' <summary>
''' With small taskbar buttons (TaskbarSmallIcons = 1) the drawn overlay icon also becomes the
''' form's icon, where the test compares it with the text drawn where the icon should show it.
''' </summary>
Public Class OverlayTests
    Inherits MainFormTest

    Public Sub New()
        ' This is set after the base constructor has run but before any test calls Start.
        Registry.SetValue(Advanced, "TaskbarSmallIcons", 1)
    End Sub

    Public Overrides Sub Dispose()
        ' Only the TaskbarSmallIcons value is deleted, before the base cleanup.
        Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", True).DeleteValue("TaskbarSmallIcons")
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' Texts come in threes: the string and then its x and y in pixels, so {"45", 1, -3, "%", 2, 6}
    ''' draws 45 at (1, -3) and % at (2, 6); single-bit, grid-fit text has no antialiasing, so the
    ''' pixels can match exactly.
    ''' </summary>
    Private Shared Function Drawn(ParamArray texts() As Object) As Bitmap
        Dim icon As New Bitmap(16, 16)
        Using graphic = Graphics.FromImage(icon)
            graphic.TextRenderingHint = Drawing.Text.TextRenderingHint.SingleBitPerPixelGridFit
            For i = 0 To texts.Length - 1 Step 3
                graphic.DrawString(CStr(texts(i)), New Font("Courier", 9, FontStyle.Regular, GraphicsUnit.Pixel), Brushes.Black, CSng(texts(i + 1)), CSng(texts(i + 2)))
            Next
        End Using
        Return icon
    End Function

    Private Shared Function Pixels(icon As Bitmap) As Integer()
        ' Index i maps to column i Mod 16 and row i \ 16, so 17 is pixel (1, 1).
        Return Enumerable.Range(0, 256).Select(Function(i) icon.GetPixel(i Mod 16, i \ 16).ToArgb()).ToArray()
    End Function

    <Fact>
    Public Sub ThePowerSourceChoosesTheChoiceAndTheIcon()
        Battery(45, "Discharging")
        Start()
        ' While discharging, a change to the AC list followed by a tick must still show batt100.
        Form.cbo_overlayicon_ac.SelectedIndex = 0
        Tick()
        Assert.Equal("Taskbar: overlay icon 16x16 ""batt100""", Shown("Taskbar: overlay"))
        Battery(45, "Charging", online:=True)
        ' Once online, changing the AC list must redraw the overlay at once, with no tick, and
        ' must not take the battery list's change.
        Form.cbo_overlayicon_ba.SelectedIndex = 0
        Form.cbo_overlayicon_ac.SelectedIndex = 1
        Assert.Equal("Taskbar: overlay icon 16x16 ""battac""", Shown("Taskbar: overlay"))
    End Sub

    ''' <summary>
    ''' Choice 0 expects a blank icon; choice 4 at 12345000 µW draws 12, a dot and 3, for 12.3, and
    ''' capacity 100 moves the number from x 1 to x -1.
    ''' </summary>
    <Theory>
    <InlineData(0, 45, 15000000, New Object() {})>
    <InlineData(2, 45, 15000000, New Object() {"45", 1, -3, "%", 2, 6})>
    <InlineData(2, 100, 15000000, New Object() {"100", -1, -3, "%", 2, 6})>
    <InlineData(3, 45, 12345000, New Object() {"1", -2, -3, ":", 2, -3, "30", 5, -3, "h", 4, 6})>
    <InlineData(4, 45, 12345000, New Object() {"12", -2, -3, ".", 7, -3, "3", 10, -3, "W/h", -2, 6})>
    <InlineData(4, 45, 8765000, New Object() {"8", 0, -3, ".", 4, -3, "7", 7, -3, "W/h", -2, 6})>
    <InlineData(5, 45, 12345000, New Object() {"45", 1, -3, "1", -2, 6, ":", 2, 6, "30", 5, 6})>
    <InlineData(6, 45, 12345000, New Object() {"45", 1, -3, "12", -2, 6, ".", 7, 6, "3", 10, 6})>
    <InlineData(7, 45, 12345000, New Object() {"1", -2, -3, ":", 2, -3, "30", 5, -3, "12", -2, 6, ".", 7, 6, "3", 10, 6})>
    Public Sub EachChoiceDrawsItsIcon(choice As Integer, capacity As Integer, powerNow As Long, texts() As Object)
        ' 18517500 µWh at this rate lasts 5400 s at 12345000 µW: "01:30".
        Battery(capacity, "Discharging", powerNow * 3 \ 2, powerNow)
        Start()
        Tick()
        ' The tick has already read the battery, so the change of choice alone must redraw the
        ' icon.
        Form.cbo_overlayicon_ba.SelectedIndex = choice
        Assert.Equal(Pixels(Drawn(texts)), Pixels(Form.Icon.ToBitmap()))
    End Sub

End Class
