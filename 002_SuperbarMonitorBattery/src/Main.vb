' Shows the machine's power state on a form and on the Windows taskbar: detail labels, a progress
' bar, the taskbar button's progress indicator and a 16-by-16 overlay icon drawn from the battery
' values. Load restores saved options, then subscribes handlers so that power-manager events,
' option controls and Timer1 drive BatteryEvents, TaskBarIcon and Overlayicon, which hands off to
' one icon_ renderer. The renderers share color_bg, color_fg, the TBM taskbar manager and the
' power status object, and they read the progress bar value that BatteryEvents writes. A separate
' power-mode handler switches desktop composition and the sidebar process according to two
' checkboxes, and every option handler writes its change to My.Settings.
Imports Microsoft.WindowsAPICodePack.Taskbar
Imports System.Runtime.InteropServices
Imports System.IO
Imports Microsoft.Win32
Imports Microsoft.WindowsAPICodePack.Dialogs

Public Class Main

   ''' <summary>
   ''' Frees a native icon handle. Each renderer calls it right after cloning the icon made by
   ''' Bitmap.GetHicon, because the managed Icon wrapper does not release that handle.
   ''' </summary>
   Private Declare Function DestroyIcon Lib "user32" (ByVal hIcon As IntPtr) As Boolean

   <DllImport("user32.dll", CharSet:=CharSet.Auto)> Private Shared Function RegisterWindowMessage(ByVal lpString As String) As UInteger
   End Function

   ''' <summary>
   ''' Turns desktop composition on or off for the whole session. The power-mode and Aero checkbox
   ''' handlers call it with a value that depends on the line status and chbDisableAero.
   ''' </summary>
   <DllImport("dwmapi.dll")> _
   Public Shared Sub DwmEnableComposition(ByVal bEnable As Boolean)
   End Sub


   ''' <summary>
   ''' Overlay background and foreground colours used by every icon_ renderer. Each holds
   ''' Color.Transparent while its transparency box is checked, and otherwise the colour from its
   ''' colour dialog.
   ''' </summary>
   Private color_bg As Color
   Private color_fg As Color
   ''' <summary>
   ''' Singleton taskbar manager shared by all methods that set this form's overlay icon, thumbnail
   ''' clip and progress indicator.
   ''' </summary>
   Private TBM As TaskbarManager = TaskbarManager.Instance
   ''' <summary>
   ''' Power status read by calctime, Icon_PowerSource, TaskBarIcon and the power-mode handlers for
   ''' the line status, the charge status and the remaining seconds.
   ''' </summary>
   Private power As PowerStatus = SystemInformation.PowerStatus


   'Start *****************************************************
   Private Sub SMBatteryForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
      ' Only platforms with the taskbar extensions continue. Elsewhere the form shows an error and
      ' closes, so none of the handlers wired below are ever attached.
      If TaskbarManager.IsPlatformSupported Then
         ' Settings are restored before the handlers are attached, so setting combo indexes and
         ' levels here does not yet run Overlayicon or TaskBarIcon through the AddHandler
         ' subscriptions. Handlers bound with Handles clauses still fire on changed values, write
         ' the same values back, and the transparency ones redraw the overlay.
         GetSettings()
         License()
         ' Attached last, so the handlers first run against controls that already hold their saved
         ' values.
         CapturePowerManagementEvents()
      Else
         MessageBox.Show("Sorry, but this application only works on Windows 7.", " ", MessageBoxButtons.OK, MessageBoxIcon.Error)
         Me.Close()
      End If
   End Sub

   Private Sub GetSettings()
      ' Assigning a value that differs from a control's current one raises that control's changed
      ' event. The Handles-bound handlers for autostart and transparency therefore also run during
      ' load.
      chbDisableSidebar.Checked = My.Settings.chbDisableSidebar
      chbDisableAero.Checked = My.Settings.chbDisableAero
      rbDefaultbatterylevels.Checked = My.Settings.rbDefaultbatterylevels
      rbCustombatterylevels.Checked = My.Settings.rbCustombatterylevels
      udbLowbatterylevel.Value = My.Settings.udbLowbatterylevel
      udbCriticalbatterylevel.Value = My.Settings.udbCriticalbatterylevel
      cbo_overlayicon_ac.SelectedIndex = My.Settings.cbo_overlayicon_ac
      cbo_overlayicon_ba.SelectedIndex = My.Settings.cbo_overlayicon_ba
      cbo_autostart.Checked = My.Settings.cbo_autostart
      ' The dialogs keep the saved colours, so a later cancelled pick leaves them unchanged. The
      ' fields and button swatches are then copied from the dialogs before the transparency boxes
      ' are restored.
      cd_icon_bg.Color = My.Settings.color_bg
      cd_icon_fg.Color = My.Settings.color_fg
      color_bg = cd_icon_bg.Color
      color_fg = cd_icon_fg.Color
      btn_iconcolour_bg.BackColor = color_bg
      btn_iconcolour_fg.BackColor = color_fg
      ' Restoring these boxes last lets their handlers replace color_bg or color_fg with
      ' Transparent when a box is checked.
      chb_trans_bg.Checked = My.Settings.chb_trans_bg
      chb_trans_fg.Checked = My.Settings.chb_trans_fg
   End Sub

   Private Sub CapturePowerManagementEvents()
      ' For a multicast event the handlers run in the order they were added, so each power event
      ' runs TaskBarIcon, then Overlayicon, then BatteryEvents. The first two therefore read the
      ' progress bar value left by the previous BatteryEvents call.
      AddHandler Microsoft.WindowsAPICodePack.ApplicationServices.PowerManager.PowerSourceChanged, AddressOf Me.TaskBarIcon
      AddHandler Microsoft.WindowsAPICodePack.ApplicationServices.PowerManager.PowerSourceChanged, AddressOf Me.Overlayicon
      AddHandler Microsoft.WindowsAPICodePack.ApplicationServices.PowerManager.PowerSourceChanged, AddressOf Me.BatteryEvents
      ' Changing the overlay choice for either power source redraws at once. This runs in addition
      ' to the Handles-bound handlers that save the index.
      AddHandler cbo_overlayicon_ac.SelectedIndexChanged, AddressOf Me.Overlayicon
      AddHandler cbo_overlayicon_ba.SelectedIndexChanged, AddressOf Me.Overlayicon
      ' Without a battery, only power-source changes and overlay choices are wired. Percent,
      ' monitor, timer and battery-level events stay unsubscribed, and the form is then refreshed
      ' by those two events and by Timer1_Tick.
      If Microsoft.WindowsAPICodePack.ApplicationServices.PowerManager.IsBatteryPresent = True Then
         AddHandler Microsoft.WindowsAPICodePack.ApplicationServices.PowerManager.BatteryLifePercentChanged, AddressOf Me.TaskBarIcon
         AddHandler Microsoft.WindowsAPICodePack.ApplicationServices.PowerManager.BatteryLifePercentChanged, AddressOf Me.Overlayicon
         AddHandler Microsoft.WindowsAPICodePack.ApplicationServices.PowerManager.BatteryLifePercentChanged, AddressOf Me.BatteryEvents
         AddHandler Microsoft.WindowsAPICodePack.ApplicationServices.PowerManager.IsMonitorOnChanged, AddressOf Me.TaskBarIcon
         AddHandler Microsoft.WindowsAPICodePack.ApplicationServices.PowerManager.IsMonitorOnChanged, AddressOf Me.Overlayicon
         AddHandler Microsoft.WindowsAPICodePack.ApplicationServices.PowerManager.IsMonitorOnChanged, AddressOf Me.BatteryEvents
         ' Timer1_Tick also calls BatteryEvents, so with a battery present each tick refreshes the
         ' labels through both subscriptions.
         AddHandler Timer1.Tick, AddressOf Me.BatteryEvents
         ' Editing the level options re-evaluates the taskbar progress colour immediately with the
         ' new thresholds.
         AddHandler rbDefaultbatterylevels.Click, AddressOf Me.TaskBarIcon
         AddHandler rbCustombatterylevels.Click, AddressOf Me.TaskBarIcon
         AddHandler udbLowbatterylevel.ValueChanged, AddressOf Me.TaskBarIcon
         AddHandler udbCriticalbatterylevel.ValueChanged, AddressOf Me.TaskBarIcon
      End If
   End Sub

   'autostart
   Private Sub AddCurrentKey(ByVal name As String, ByVal path As String)
      Dim regKey As RegistryKey
      ' Writes the autostart entry under the current user's Run key. The value name is the product
      ' name and the data is the entry assembly's location in double quotes, so a path with spaces
      ' stays one command. CreateSubKey opens the key if it exists and creates it otherwise.
      regKey = My.Computer.Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Run")
      regKey.SetValue(My.Application.Info.ProductName, Chr(34) & System.Reflection.Assembly.GetEntryAssembly.Location & Chr(34))
      regKey.Close()
   End Sub
   Private Sub RemoveCurrentKey(ByVal name As String)
      Dim regKey As RegistryKey
      regKey = My.Computer.Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Run")
      ' With False, DeleteValue does nothing when the entry is already absent, so clearing the box
      ' without a prior entry does not throw.
      regKey.DeleteValue(My.Application.Info.ProductName, False)
      regKey.Close()
   End Sub
   Private Sub cbo_autostart_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_autostart.CheckedChanged
      ' If restoring the saved value changes the box during load, this also runs then and rewrites
      ' the Run entry with the current executable location.
      If cbo_autostart.Checked = True Then
         AddCurrentKey(My.Application.Info.AssemblyName, System.Reflection.Assembly.GetEntryAssembly.Location)
      Else
         RemoveCurrentKey(My.Application.Info.AssemblyName)
      End If
      My.Settings.cbo_autostart = cbo_autostart.Checked
   End Sub

   'BatteryEvents
   Private Sub BatteryEvents(ByVal sender As System.Object, ByVal e As System.EventArgs)
      ' Shows the enum name of the current power source, for example AC or Battery.
      Me.lblPowerSource2.Text = Microsoft.WindowsAPICodePack.ApplicationServices.PowerManager.PowerSource.ToString()
      If Microsoft.WindowsAPICodePack.ApplicationServices.PowerManager.IsBatteryPresent = True Then
         Dim currentBatteryState As Microsoft.WindowsAPICodePack.ApplicationServices.BatteryState = Microsoft.WindowsAPICodePack.ApplicationServices.PowerManager.GetCurrentBatteryState()
         ' Computed before any label changes, so it can be compared with the text shown by the
         ' previous call.
         Dim timeRemaining As Object = calctime()
         ' A changed time text forces an overlay redraw, so the time-based overlays follow the
         ' remaining time even when no power event fires. On AC the label holds "-" while calctime
         ' returns "not available", so the overlay is redrawn on every call there.
         If Not Me.lblEstimatedTimeRemaining2.Text = timeRemaining Then Overlayicon(Nothing, Nothing)
         Me.lblBatteryLifePercent2.Text = Microsoft.WindowsAPICodePack.ApplicationServices.PowerManager.BatteryLifePercent.ToString() & " %"
         ' The progress bar holds the percentage for the percent overlays and for TaskBarIcon,
         ' which read pgbBatteryLifePercent.Value instead of asking the power manager again.
         Me.pgbBatteryLifePercent.Value = Microsoft.WindowsAPICodePack.ApplicationServices.PowerManager.BatteryLifePercent
         Me.lblCurrentCharge2.Text = currentBatteryState.CurrentCharge.ToString() & " mW"
         Me.lblMaxCharge2.Text = currentBatteryState.MaxCharge.ToString() & " mW"
         Me.lblCurrentCharge2.Enabled = True
         Me.lblMaxCharge2.Enabled = True
         ' Discharge rate and remaining time only mean something on battery. On any other source
         ' both show "-" and are dimmed, while the charge labels stay enabled.
         If Microsoft.WindowsAPICodePack.ApplicationServices.PowerManager.PowerSource = Microsoft.WindowsAPICodePack.ApplicationServices.PowerSource.Battery Then
            Me.lblDischargeRate2.Text = currentBatteryState.DischargeRate.ToString() & " mW/h"
            Me.lblEstimatedTimeRemaining2.Text = CStr(timeRemaining)
            Me.lblEstimatedTimeRemaining1.Enabled = True
            Me.lblDischargeRate1.Enabled = True
            Me.lblCurrentCharge1.Enabled = True
            Me.lblMaxCharge1.Enabled = True
            Me.lblEstimatedTimeRemaining2.Enabled = True
            Me.lblDischargeRate2.Enabled = True
         Else
            Me.lblEstimatedTimeRemaining1.Enabled = False
            Me.lblDischargeRate1.Enabled = False
            Me.lblCurrentCharge1.Enabled = True
            Me.lblMaxCharge1.Enabled = True
            Me.lblEstimatedTimeRemaining2.Text = "-"
            Me.lblEstimatedTimeRemaining2.Enabled = False
            Me.lblDischargeRate2.Text = "-"
            Me.lblDischargeRate2.Enabled = False
         End If
      Else
         ' Without a battery, every detail label is reset to "-" and dimmed. The progress bar is
         ' left for TaskBarIcon to set to zero.
         Me.lblBatteryLifePercent2.Text = "No battery!"
         Me.lblEstimatedTimeRemaining1.Enabled = False
         Me.lblDischargeRate1.Enabled = False
         Me.lblCurrentCharge1.Enabled = False
         Me.lblMaxCharge1.Enabled = False
         Me.lblEstimatedTimeRemaining2.Text = "-"
         Me.lblEstimatedTimeRemaining2.Enabled = False
         Me.lblDischargeRate2.Text = "-"
         Me.lblDischargeRate2.Enabled = False
         Me.lblCurrentCharge2.Text = "-"
         Me.lblCurrentCharge2.Enabled = False
         Me.lblMaxCharge2.Text = "-"
         Me.lblMaxCharge2.Enabled = False
      End If
   End Sub

   'jobs
   Private Sub btnPowerManagement_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
      ' Demonstration handler. On any non-battery source it only announces the job; on battery it
      ' refuses. Both paths end after the message.
      If Microsoft.WindowsAPICodePack.ApplicationServices.PowerManager.PowerSource <> Microsoft.WindowsAPICodePack.ApplicationServices.PowerSource.Battery Then
         MessageBox.Show("Now starting a long, resources intensive ... fake job!", "Alert", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
         Exit Sub
      Else
         MessageBox.Show("Cannot do this task while running on batteries!", "Alert", MessageBoxButtons.OK, MessageBoxIcon.Error)
         Exit Sub
      End If
   End Sub

   'calctime
   Private Function calctime()
      ' Returns the remaining battery time as "hh:mm", "calculating" when the system has no
      ' estimate, or "not available" when off battery or without a battery. The declared result is
      ' Object, so callers convert it with CStr or compare it directly with label text.
      If Microsoft.WindowsAPICodePack.ApplicationServices.PowerManager.PowerSource = Microsoft.WindowsAPICodePack.ApplicationServices.PowerSource.Battery And _
         Microsoft.WindowsAPICodePack.ApplicationServices.PowerManager.IsBatteryPresent = True Then
         Dim tempSeconds As Long
         Dim Remhrs As Long
         Dim strRemain As String
         Dim Remmins As Long
         Dim Remsecs As Long
         Dim strRemhrs As String
         Dim strRemmins As String
         ' Remaining seconds from the power status. A negative value marks an unknown estimate.
         tempSeconds = power.BatteryLifeRemaining
         ' Integer division splits the seconds: 5025 gives 1 hour with 1425 left, then 23 minutes
         ' and 45 seconds. For an estimate of -1 both divisions give 0 while Mod keeps the sign,
         ' so Remsecs becomes -1.
         Remhrs = tempSeconds \ 3600
         tempSeconds = tempSeconds Mod 3600
         Remmins = tempSeconds \ 60
         Remsecs = tempSeconds Mod 60
         strRemhrs = CStr(Remhrs)
         strRemmins = CStr(Remmins)
         strRemain = "na"
         ' A negative remainder arises only from a negative estimate, which is reported as
         ' "calculating" instead of a time.
         If Remsecs < 0 Then
            strRemain = "calculating"
         ElseIf strRemmins.Length > 1 And strRemhrs.Length = 1 Then
            strRemain = "0" & strRemhrs & ":" & strRemmins
         ElseIf strRemmins.Length = 1 And strRemhrs.Length > 1 Then
            strRemain = strRemhrs & ":" & "0" & strRemmins
         ElseIf strRemmins.Length = 1 And strRemhrs.Length = 1 Then
            strRemain = "0" & strRemhrs & ":" & "0" & strRemmins
         ElseIf strRemmins.Length > 1 And strRemhrs.Length > 1 Then
            strRemain = strRemhrs & ":" & strRemmins
         End If
         Return strRemain
      Else
         ' Off battery, or with no battery, no estimate is attempted.
         Dim strRemain As String = "not available"
         Return strRemain
      End If

   End Function

   'Change Options
   Private Sub cbo_overlayicon_ac_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_overlayicon_ac.SelectedIndexChanged
      ' Only the index is saved here. The redraw comes from the separate AddHandler subscription
      ' to the same event.
      My.Settings.cbo_overlayicon_ac = cbo_overlayicon_ac.SelectedIndex
   End Sub

   Private Sub cbo_overlayicon_ba_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbo_overlayicon_ba.SelectedIndexChanged
      My.Settings.cbo_overlayicon_ba = cbo_overlayicon_ba.SelectedIndex
   End Sub

   Private Sub chb_trans_bg_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chb_trans_bg.CheckedChanged
      ' Checking the box makes the background Transparent. Clearing it takes the colour still held
      ' by the dialog, which is the last accepted pick. Both the colour and the box state are
      ' saved and the overlay is redrawn.
      If chb_trans_bg.Checked = False Then
         color_bg = cd_icon_bg.Color
      ElseIf chb_trans_bg.Checked = True Then
         color_bg = Color.Transparent
      End If
      My.Settings.color_bg = color_bg
      My.Settings.chb_trans_bg = chb_trans_bg.Checked
      ' The button swatch mirrors the colour actually used for drawing.
      btn_iconcolour_bg.BackColor = color_bg
      Overlayicon(Nothing, Nothing)
   End Sub

   Private Sub chb_trans_fg_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chb_trans_fg.CheckedChanged
      ' Same rule as the background box, applied to the text colour.
      If chb_trans_fg.Checked = False Then
         color_fg = cd_icon_fg.Color
      ElseIf chb_trans_fg.Checked = True Then
         color_fg = Color.Transparent
      End If
      My.Settings.color_fg = color_fg
      My.Settings.chb_trans_fg = chb_trans_fg.Checked
      btn_iconcolour_fg.BackColor = color_fg
      Overlayicon(Nothing, Nothing)
   End Sub

   Private Sub btn_iconcolour_bg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_iconcolour_bg.Click
      ' The dialog opens on every click. An accepted colour is used only while transparency is
      ' off. With transparency on, the field stays Transparent whatever was picked, but the dialog
      ' keeps the pick for a later uncheck. A cancelled dialog with transparency off leaves the
      ' field unchanged.
      If cd_icon_bg.ShowDialog = Windows.Forms.DialogResult.OK And chb_trans_bg.Checked = False Then
         color_bg = cd_icon_bg.Color
      ElseIf chb_trans_bg.Checked = True Then
         color_bg = Color.Transparent
      End If
      My.Settings.color_bg = color_bg
      btn_iconcolour_bg.BackColor = color_bg
      Overlayicon(Nothing, Nothing)
   End Sub

   Private Sub btn_iconcolour_fg_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btn_iconcolour_fg.Click
      ' Same selection rule as the background button, for the text colour.
      If cd_icon_fg.ShowDialog = Windows.Forms.DialogResult.OK And chb_trans_fg.Checked = False Then
         color_fg = cd_icon_fg.Color
      ElseIf chb_trans_fg.Checked = True Then
         color_fg = Color.Transparent
      End If
      My.Settings.color_fg = color_fg
      btn_iconcolour_fg.BackColor = color_fg
      Overlayicon(Nothing, Nothing)
   End Sub

   'Overlayicon
   Public Sub Overlayicon(ByVal sender As System.Object, ByVal e As System.EventArgs)
      ' Picks the overlay style for the current source: the battery combo on battery, the AC combo
      ' on any other source, including an unknown one. Indexes 0 to 7 map to the renderers below.
      ' Any other index, such as -1 with nothing selected, draws nothing and leaves the previous
      ' overlay in place.
      Dim activeindex As Integer
      If Microsoft.WindowsAPICodePack.ApplicationServices.PowerManager.PowerSource = Microsoft.WindowsAPICodePack.ApplicationServices.PowerSource.Battery Then
         activeindex = cbo_overlayicon_ba.SelectedIndex
      Else
         activeindex = cbo_overlayicon_ac.SelectedIndex
      End If
      If activeindex = 0 Then
         icon_No_overlay_icon()
      ElseIf activeindex = 1 Then
         Icon_PowerSource()
      ElseIf activeindex = 2 Then
         icon_percent()
      ElseIf activeindex = 3 Then
         icon_time()
      ElseIf activeindex = 4 Then
         icon_charge()
      ElseIf activeindex = 5 Then
         icon_percent_time()
      ElseIf activeindex = 6 Then
         icon_percent_charge()
      ElseIf activeindex = 7 Then
         icon_charge_time()
      End If
   End Sub

   '***** Iconmanagement *****
   Private Sub Icon_PowerSource()
      ' Online shows the AC image (without a battery the plain AC one) and Offline the battery
      ' image. Status Unknown is reached only when the line status is neither.
      If power.PowerLineStatus = PowerLineStatus.Online And power.BatteryChargeStatus <> BatteryChargeStatus.NoSystemBattery Then
         ' The same resource goes to the notification area icon. This is the only style that
         ' updates the tray icon.
         TBM.SetOverlayIcon(Me.Handle, My.Resources.battac, "battac")
         NotifyIcon1.Icon = My.Resources.battac
      ElseIf power.PowerLineStatus = PowerLineStatus.Offline Then
         TBM.SetOverlayIcon(Me.Handle, My.Resources.batt100, "batt100")
         NotifyIcon1.Icon = My.Resources.batt100
      ElseIf power.PowerLineStatus = PowerLineStatus.Online And power.BatteryChargeStatus = BatteryChargeStatus.NoSystemBattery Then
         TBM.SetOverlayIcon(Me.Handle, My.Resources.ac, "ac")
         NotifyIcon1.Icon = My.Resources.ac
      ElseIf power.BatteryChargeStatus = BatteryChargeStatus.Unknown Then
         TBM.SetOverlayIcon(Me.Handle, My.Resources.unbekannt, "Unbekannt")
         NotifyIcon1.Icon = My.Resources.unbekannt
      End If
      ' When Explorer uses small taskbar icons (TaskbarSmallIcons is 1), the form's own icon takes
      ' the status image; otherwise it shows the program icon. A missing value reads as Nothing,
      ' which does not equal 1.
      Dim value As Object = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "TaskbarSmallIcons", Nothing)
      If value = 1 Then
         Me.ShowIcon = True
         Me.Icon = NotifyIcon1.Icon
      Else
         Me.ShowIcon = True
         Me.Icon = My.Resources.programm
      End If
   End Sub
   Private Sub icon_No_overlay_icon()
      ' Builds a fully transparent 16-by-16 icon and sets it as the overlay, so the taskbar button
      ' shows no visible badge. With small taskbar icons, the form icon becomes this blank image.
      Dim BM As New Bitmap(16, 16)
      Dim G As Graphics = Graphics.FromImage(BM)
      G.FillRectangle(System.Drawing.Brushes.Transparent, New Rectangle(0, 0, 16, 16))
      Dim myIcon As Icon = Nothing
      ' GetHicon creates a native handle that Icon.FromHandle does not own. Clone makes an icon
      ' the program owns, so the handle can be destroyed immediately without invalidating the
      ' overlay image.
      Dim MyIconHandle As IntPtr = BM.GetHicon
      myIcon = Icon.FromHandle(MyIconHandle).Clone
      DestroyIcon(MyIconHandle)
      TBM.SetOverlayIcon(Me.Handle, myIcon, "OverlayText")
      Dim value As Object = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "TaskbarSmallIcons", Nothing)
      If value = 1 Then
         Me.ShowIcon = True
         Me.Icon = myIcon
      Else
         Me.ShowIcon = True
         Me.Icon = My.Resources.programm
      End If
   End Sub
   Private Sub icon_percent()
      Dim BM As New Bitmap(16, 16)
      Dim Graphic As Graphics = Graphics.FromImage(BM)
      ' Single-bit rendering draws each text pixel fully in the foreground colour with no
      ' anti-aliased blend. This keeps 9-pixel glyphs legible in 16 pixels and avoids blended edge
      ' pixels over a transparent background.
      Graphic.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SingleBitPerPixelGridFit
      Dim SBg As New SolidBrush(color_bg)
      ' Background first, text on top. With color_bg set to Transparent, the pixels behind the
      ' text stay transparent.
      Graphic.FillRectangle(SBg, New Rectangle(0, 0, 16, 16))
      Dim SBf As New SolidBrush(color_fg)
      If Microsoft.WindowsAPICodePack.ApplicationServices.PowerManager.IsBatteryPresent Then
         ' Two digits start at x 1, while the three digits of 100 start at x -1 so the string fits
         ' in 16 pixels. The digits come from the progress bar, so they show the value
         ' BatteryEvents last wrote.
         If Microsoft.WindowsAPICodePack.ApplicationServices.PowerManager.BatteryLifePercent < 100 Then
            Graphic.DrawString(Me.pgbBatteryLifePercent.Value.ToString(), New Font("Courier", 9, FontStyle.Regular, GraphicsUnit.Pixel), SBf, 1, -3)
         Else
            Graphic.DrawString(Me.pgbBatteryLifePercent.Value.ToString(), New Font("Courier", 9, FontStyle.Regular, GraphicsUnit.Pixel), SBf, -1, -3)
         End If
         ' The percent sign goes on the second row. Every renderer uses y -3 for the top row and y
         ' 6 for the bottom row of two 9-pixel text lines.
         Graphic.DrawString("%", New Font("Courier", 9, FontStyle.Regular, GraphicsUnit.Pixel), SBf, 2, 6)
      Else
         ' Without a battery the icon shows "AC" on the top row.
         Graphic.DrawString("AC", New Font("Courier", 9, FontStyle.Regular, GraphicsUnit.Pixel), SBf, 0, -3)
      End If
      Dim myIcon As Icon = Nothing
      Dim MyIconHandle As IntPtr = BM.GetHicon
      myIcon = Icon.FromHandle(MyIconHandle).Clone
      DestroyIcon(MyIconHandle)
      TBM.SetOverlayIcon(Me.Handle, myIcon, "OverlayText")
      Dim value As Object = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "TaskbarSmallIcons", Nothing)
      If value = 1 Then
         Me.ShowIcon = True
         Me.Icon = myIcon
      Else
         Me.ShowIcon = True
         Me.Icon = My.Resources.programm
      End If
   End Sub
   Private Sub icon_time()
      Dim BM As New Bitmap(16, 16)
      Dim Graphic As Graphics = Graphics.FromImage(BM)
      Graphic.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SingleBitPerPixelGridFit
      Dim SBg As New SolidBrush(color_bg)
      Graphic.FillRectangle(SBg, New Rectangle(0, 0, 16, 16))
      Dim SBf As New SolidBrush(color_fg)
      Dim strremain As String = CStr(calctime())
      ' Only a battery-powered time text longer than four characters is split. "01:23" passes;
      ' "calculating" (11 characters) also passes but is caught by the check below and drawn as
      ' "na". Every other case draws "AC".
      If Microsoft.WindowsAPICodePack.ApplicationServices.PowerManager.PowerSource = Microsoft.WindowsAPICodePack.ApplicationServices.PowerSource.Battery And Microsoft.WindowsAPICodePack.ApplicationServices.PowerManager.IsBatteryPresent And strremain.Length > 4 Then
         ' Takes the character at index 1 and the two characters from index 3, so "01:23" yields
         ' "1" and "23", drawn as 1:23 on the top row with an "h" below.
         Dim strremhrs As String = strremain.Substring(1, 1)
         Dim strremmins As String = strremain.Substring(3, 2)
         If strremain.Length < 3 Or strremain = "calculating" Then
            Graphic.DrawString("na", New Font("Courier", 9, FontStyle.Regular, GraphicsUnit.Pixel), New SolidBrush(color_fg), 0, -3)
         Else
            Dim strremhrstring As String = "h"
            Dim strremminsstring As String = ":"
            Graphic.DrawString(strremhrs, New Font("Courier", 9, FontStyle.Regular, GraphicsUnit.Pixel), SBf, -2, -3)
            Graphic.DrawString(strremminsstring, New Font("Courier", 9, FontStyle.Regular, GraphicsUnit.Pixel), SBf, 2, -3)
            Graphic.DrawString(strremmins, New Font("Courier", 9, FontStyle.Regular, GraphicsUnit.Pixel), SBf, 5, -3)
            Graphic.DrawString(strremhrstring, New Font("Courier", 9, FontStyle.Regular, GraphicsUnit.Pixel), SBf, 4, 6)
         End If
      Else
         Graphic.DrawString("AC", New Font("Courier", 9, FontStyle.Regular, GraphicsUnit.Pixel), SBf, 0, -3)
      End If
      Dim myIcon As Icon = Nothing

      Dim MyIconHandle As IntPtr = BM.GetHicon
      myIcon = Icon.FromHandle(MyIconHandle).Clone
      DestroyIcon(MyIconHandle)
      TBM.SetOverlayIcon(Me.Handle, myIcon, "OverlayText")
      Dim value As Object = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "TaskbarSmallIcons", Nothing)
      If value = 1 Then
         Me.ShowIcon = True
         Me.Icon = myIcon
      Else
         Me.ShowIcon = True
         Me.Icon = My.Resources.programm
      End If
   End Sub
   Private Sub icon_charge()
      Dim BM As New Bitmap(16, 16)
      Dim Graphic As Graphics = Graphics.FromImage(BM)
      Graphic.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SingleBitPerPixelGridFit
      Dim SBg As New SolidBrush(color_bg)
      Graphic.FillRectangle(SBg, New Rectangle(0, 0, 16, 16))
      Dim SBf As New SolidBrush(color_fg)
      Dim strdischargerate As String
      If Microsoft.WindowsAPICodePack.ApplicationServices.PowerManager.IsBatteryPresent Then
         Dim currentBatteryState As Microsoft.WindowsAPICodePack.ApplicationServices.BatteryState = Microsoft.WindowsAPICodePack.ApplicationServices.PowerManager.GetCurrentBatteryState()
         ' GetCurrentBatteryState is queried only when a battery is present.
         strdischargerate = currentBatteryState.DischargeRate.ToString()
      Else
         ' Without a battery the text is "AC", whose length matches neither branch below, so the
         ' fallback draws it.
         strdischargerate = "AC"
      End If
      ' The rate text is parsed by length with index 0 skipped. A six-character text such as
      ' "-12345" gives "12" and "3", drawn as 12.3 over "W/h". A five-character "-8765" gives "8"
      ' and "7", drawn as 8.7. Any other length, or a non-battery source, draws "AC".
      If Microsoft.WindowsAPICodePack.ApplicationServices.PowerManager.PowerSource = Microsoft.WindowsAPICodePack.ApplicationServices.PowerSource.Battery And strdischargerate.Length = 6 Then
         Dim strdischargewatts As String = strdischargerate.Substring(1, 2)
         Dim strdecimalpoint As String = "."
         Dim strdischargetenths As String = strdischargerate.Substring(3, 1)
         ' x positions -2, 7 and 10 fit two digits, the point and the tenth digit into 16 pixels.
         ' The five-character branch uses its own tighter positions for the single digit.
         Graphic.DrawString(strdischargewatts, New Font("Courier", 9, FontStyle.Regular, GraphicsUnit.Pixel), SBf, -2, -3)
         Graphic.DrawString(strdecimalpoint, New Font("Courier", 9, FontStyle.Regular, GraphicsUnit.Pixel), SBf, 7, -3)
         Graphic.DrawString(strdischargetenths, New Font("Courier", 9, FontStyle.Regular, GraphicsUnit.Pixel), SBf, 10, -3)
         Graphic.DrawString("W/h", New Font("Courier", 9, FontStyle.Regular, GraphicsUnit.Pixel), SBf, -2, 6)
      ElseIf Microsoft.WindowsAPICodePack.ApplicationServices.PowerManager.PowerSource = Microsoft.WindowsAPICodePack.ApplicationServices.PowerSource.Battery And strdischargerate.Length = 5 Then
         Dim strdischargewatts As String = strdischargerate.Substring(1, 1)
         Dim strdecimalpoint As String = "."
         Dim strdischargetenths As String = strdischargerate.Substring(2, 1)
         Graphic.DrawString(strdischargewatts, New Font("Courier", 9, FontStyle.Regular, GraphicsUnit.Pixel), SBf, 0, -3)
         Graphic.DrawString(strdecimalpoint, New Font("Courier", 9, FontStyle.Regular, GraphicsUnit.Pixel), SBf, 4, -3)
         Graphic.DrawString(strdischargetenths, New Font("Courier", 9, FontStyle.Regular, GraphicsUnit.Pixel), SBf, 7, -3)
         Graphic.DrawString("W/h", New Font("Courier", 9, FontStyle.Regular, GraphicsUnit.Pixel), SBf, -2, 6)
      Else
         Graphic.DrawString("AC", New Font("Courier", 9, FontStyle.Regular, GraphicsUnit.Pixel), SBf, 0, -3)
      End If
      Dim myIcon As Icon = Nothing
      Dim MyIconHandle As IntPtr = BM.GetHicon
      myIcon = Icon.FromHandle(MyIconHandle).Clone
      DestroyIcon(MyIconHandle)
      TBM.SetOverlayIcon(Me.Handle, myIcon, "OverlayText")
      Dim value As Object = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "TaskbarSmallIcons", Nothing)
      If value = 1 Then
         Me.ShowIcon = True
         Me.Icon = myIcon
      Else
         Me.ShowIcon = True
         Me.Icon = My.Resources.programm
      End If
   End Sub
   Private Sub icon_percent_time()
      Dim BM As New Bitmap(16, 16)
      Dim Graphic As Graphics = Graphics.FromImage(BM)
      Graphic.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SingleBitPerPixelGridFit
      Dim SBg As New SolidBrush(color_bg)
      Graphic.FillRectangle(SBg, New Rectangle(0, 0, 16, 16))
      Dim SBf As New SolidBrush(color_fg)
      ' Combines two styles: the percentage on the top row and the remaining time on the bottom
      ' row, without the percent sign or hour suffix. Each row falls back to "AC" on its own, so a
      ' machine with a battery running on AC shows the percentage above "AC".
      If Microsoft.WindowsAPICodePack.ApplicationServices.PowerManager.IsBatteryPresent Then
         If Microsoft.WindowsAPICodePack.ApplicationServices.PowerManager.BatteryLifePercent < 100 Then
            Graphic.DrawString(Me.pgbBatteryLifePercent.Value.ToString(), New Font("Courier", 9, FontStyle.Regular, GraphicsUnit.Pixel), SBf, 1, -3)
         Else
            Graphic.DrawString(Me.pgbBatteryLifePercent.Value.ToString(), New Font("Courier", 9, FontStyle.Regular, GraphicsUnit.Pixel), SBf, -1, -3)
         End If
      Else
         Graphic.DrawString("AC", New Font("Courier", 9, FontStyle.Regular, GraphicsUnit.Pixel), SBf, 0, -3)
      End If
      Dim strremain As String = CStr(calctime())
      If Microsoft.WindowsAPICodePack.ApplicationServices.PowerManager.PowerSource = Microsoft.WindowsAPICodePack.ApplicationServices.PowerSource.Battery And Microsoft.WindowsAPICodePack.ApplicationServices.PowerManager.IsBatteryPresent And strremain.Length > 4 Then
         Dim strremhrs As String = strremain.Substring(1, 1)
         Dim strremmins As String = strremain.Substring(3, 2)
         If strremain.Length < 3 Or strremain = "calculating" Then
            Graphic.DrawString("na", New Font("Courier", 9, FontStyle.Regular, GraphicsUnit.Pixel), New SolidBrush(color_fg), 0, 6)
         Else
            Dim strremminsstring As String = ":"
            Graphic.DrawString(strremhrs, New Font("Courier", 9, FontStyle.Regular, GraphicsUnit.Pixel), SBf, -2, 6)
            Graphic.DrawString(strremminsstring, New Font("Courier", 9, FontStyle.Regular, GraphicsUnit.Pixel), SBf, 2, 6)
            Graphic.DrawString(strremmins, New Font("Courier", 9, FontStyle.Regular, GraphicsUnit.Pixel), SBf, 5, 6)
         End If
      Else
         Graphic.DrawString("AC", New Font("Courier", 9, FontStyle.Regular, GraphicsUnit.Pixel), SBf, 0, 6)
      End If
      Dim myIcon As Icon = Nothing
      Dim MyIconHandle As IntPtr = BM.GetHicon
      myIcon = Icon.FromHandle(MyIconHandle).Clone
      DestroyIcon(MyIconHandle)
      TBM.SetOverlayIcon(Me.Handle, myIcon, "OverlayText")
      Dim value As Object = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "TaskbarSmallIcons", Nothing)
      If value = 1 Then
         Me.ShowIcon = True
         Me.Icon = myIcon
      Else
         Me.ShowIcon = True
         Me.Icon = My.Resources.programm
      End If
   End Sub
   Private Sub icon_percent_charge()
      Dim BM As New Bitmap(16, 16)
      Dim Graphic As Graphics = Graphics.FromImage(BM)
      Graphic.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SingleBitPerPixelGridFit
      Dim SBg As New SolidBrush(color_bg)
      Graphic.FillRectangle(SBg, New Rectangle(0, 0, 16, 16))
      Dim SBf As New SolidBrush(color_fg)
      Dim strdischargerate As String
      ' Percentage on the top row, discharge rate on the bottom row. Each is parsed and placed
      ' like the single-value styles, but the "W/h" unit is left out because there is no room.
      If Microsoft.WindowsAPICodePack.ApplicationServices.PowerManager.IsBatteryPresent Then
         If Microsoft.WindowsAPICodePack.ApplicationServices.PowerManager.BatteryLifePercent < 100 Then
            Graphic.DrawString(Me.pgbBatteryLifePercent.Value.ToString(), New Font("Courier", 9, FontStyle.Regular, GraphicsUnit.Pixel), SBf, 1, -3)
         Else
            Graphic.DrawString(Me.pgbBatteryLifePercent.Value.ToString(), New Font("Courier", 9, FontStyle.Regular, GraphicsUnit.Pixel), SBf, -1, -3)
         End If
      Else
         Graphic.DrawString("AC", New Font("Courier", 9, FontStyle.Regular, GraphicsUnit.Pixel), SBf, 0, -3)
      End If
      ' The rate is queried only with a battery present; otherwise the text is "AC" and the
      ' bottom-row fallback draws it.
      If Microsoft.WindowsAPICodePack.ApplicationServices.PowerManager.IsBatteryPresent Then
         Dim currentBatteryState As Microsoft.WindowsAPICodePack.ApplicationServices.BatteryState = Microsoft.WindowsAPICodePack.ApplicationServices.PowerManager.GetCurrentBatteryState()
         strdischargerate = currentBatteryState.DischargeRate.ToString()
      Else
         strdischargerate = "AC"
      End If
      If Microsoft.WindowsAPICodePack.ApplicationServices.PowerManager.PowerSource = Microsoft.WindowsAPICodePack.ApplicationServices.PowerSource.Battery And strdischargerate.Length = 6 Then
         Dim strdischargewatts As String = strdischargerate.Substring(1, 2)
         Dim strdecimalpoint As String = "."
         Dim strdischargetenths As String = strdischargerate.Substring(3, 1)
         Graphic.DrawString(strdischargewatts, New Font("Courier", 9, FontStyle.Regular, GraphicsUnit.Pixel), SBf, -2, 6)
         Graphic.DrawString(strdecimalpoint, New Font("Courier", 9, FontStyle.Regular, GraphicsUnit.Pixel), SBf, 7, 6)
         Graphic.DrawString(strdischargetenths, New Font("Courier", 9, FontStyle.Regular, GraphicsUnit.Pixel), SBf, 10, 6)
      ElseIf Microsoft.WindowsAPICodePack.ApplicationServices.PowerManager.PowerSource = Microsoft.WindowsAPICodePack.ApplicationServices.PowerSource.Battery And strdischargerate.Length = 5 Then
         Dim strdischargewatts As String = strdischargerate.Substring(1, 1)
         Dim strdecimalpoint As String = "."
         Dim strdischargetenths As String = strdischargerate.Substring(2, 1)
         Graphic.DrawString(strdischargewatts, New Font("Courier", 9, FontStyle.Regular, GraphicsUnit.Pixel), SBf, 0, 6)
         Graphic.DrawString(strdecimalpoint, New Font("Courier", 9, FontStyle.Regular, GraphicsUnit.Pixel), SBf, 4, 6)
         Graphic.DrawString(strdischargetenths, New Font("Courier", 9, FontStyle.Regular, GraphicsUnit.Pixel), SBf, 7, 6)
      Else
         Graphic.DrawString("AC", New Font("Courier", 9, FontStyle.Regular, GraphicsUnit.Pixel), SBf, 0, 6)
      End If
      Dim myIcon As Icon = Nothing
      Dim MyIconHandle As IntPtr = BM.GetHicon
      myIcon = Icon.FromHandle(MyIconHandle).Clone
      DestroyIcon(MyIconHandle)
      TBM.SetOverlayIcon(Me.Handle, myIcon, "OverlayText")

      Dim value As Object = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "TaskbarSmallIcons", Nothing)
      If value = 1 Then
         Me.ShowIcon = True
         Me.Icon = myIcon
      Else
         Me.ShowIcon = True
         Me.Icon = My.Resources.programm
      End If
   End Sub
   Private Sub icon_charge_time()
      Dim BM As New Bitmap(16, 16)
      Dim Graphic As Graphics = Graphics.FromImage(BM)
      Graphic.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SingleBitPerPixelGridFit
      Dim SBg As New SolidBrush(color_bg)
      Graphic.FillRectangle(SBg, New Rectangle(0, 0, 16, 16))
      Dim SBf As New SolidBrush(color_fg)
      Dim strremain As String = CStr(calctime())
      ' Time goes on the top row here and the discharge rate on the bottom row, using the same
      ' length-based parsing as the single styles.
      If Microsoft.WindowsAPICodePack.ApplicationServices.PowerManager.PowerSource = Microsoft.WindowsAPICodePack.ApplicationServices.PowerSource.Battery And Microsoft.WindowsAPICodePack.ApplicationServices.PowerManager.IsBatteryPresent And strremain.Length > 4 Then
         Dim strremhrs As String = strremain.Substring(1, 1)
         Dim strremmins As String = strremain.Substring(3, 2)
         If strremain.Length < 3 Or strremain = "calculating" Then
            Graphic.DrawString("na", New Font("Courier", 9, FontStyle.Regular, GraphicsUnit.Pixel), New SolidBrush(color_fg), 0, -3)
         Else
            Dim strremminsstring As String = ":"
            Graphic.DrawString(strremhrs, New Font("Courier", 9, FontStyle.Regular, GraphicsUnit.Pixel), SBf, -2, -3)
            Graphic.DrawString(strremminsstring, New Font("Courier", 9, FontStyle.Regular, GraphicsUnit.Pixel), SBf, 2, -3)
            Graphic.DrawString(strremmins, New Font("Courier", 9, FontStyle.Regular, GraphicsUnit.Pixel), SBf, 5, -3)
         End If
      Else
         Graphic.DrawString("AC", New Font("Courier", 9, FontStyle.Regular, GraphicsUnit.Pixel), SBf, 0, -3)
      End If
      Dim strdischargerate As String
      If Microsoft.WindowsAPICodePack.ApplicationServices.PowerManager.IsBatteryPresent Then
         Dim currentBatteryState As Microsoft.WindowsAPICodePack.ApplicationServices.BatteryState = Microsoft.WindowsAPICodePack.ApplicationServices.PowerManager.GetCurrentBatteryState()
         strdischargerate = currentBatteryState.DischargeRate.ToString()
      Else
         strdischargerate = "AC"
      End If
      ' Unlike the other combined styles, a rate text of neither five nor six characters draws
      ' nothing on the bottom row.
      If Microsoft.WindowsAPICodePack.ApplicationServices.PowerManager.PowerSource = Microsoft.WindowsAPICodePack.ApplicationServices.PowerSource.Battery And strdischargerate.Length = 6 Then
         Dim strdischargewatts As String = strdischargerate.Substring(1, 2)
         Dim strdecimalpoint As String = "."
         Dim strdischargetenths As String = strdischargerate.Substring(3, 1)
         Graphic.DrawString(strdischargewatts, New Font("Courier", 9, FontStyle.Regular, GraphicsUnit.Pixel), SBf, -2, 6)
         Graphic.DrawString(strdecimalpoint, New Font("Courier", 9, FontStyle.Regular, GraphicsUnit.Pixel), SBf, 7, 6)
         Graphic.DrawString(strdischargetenths, New Font("Courier", 9, FontStyle.Regular, GraphicsUnit.Pixel), SBf, 10, 6)
      ElseIf Microsoft.WindowsAPICodePack.ApplicationServices.PowerManager.PowerSource = Microsoft.WindowsAPICodePack.ApplicationServices.PowerSource.Battery And strdischargerate.Length = 5 Then
         Dim strdischargewatts As String = strdischargerate.Substring(1, 1)
         Dim strdecimalpoint As String = "."
         Dim strdischargetenths As String = strdischargerate.Substring(2, 1)
         Graphic.DrawString(strdischargewatts, New Font("Courier", 9, FontStyle.Regular, GraphicsUnit.Pixel), SBf, 0, 6)
         Graphic.DrawString(strdecimalpoint, New Font("Courier", 9, FontStyle.Regular, GraphicsUnit.Pixel), SBf, 4, 6)
         Graphic.DrawString(strdischargetenths, New Font("Courier", 9, FontStyle.Regular, GraphicsUnit.Pixel), SBf, 7, 6)
      End If
      Dim myIcon As Icon = Nothing

      Dim MyIconHandle As IntPtr = BM.GetHicon
      myIcon = Icon.FromHandle(MyIconHandle).Clone
      DestroyIcon(MyIconHandle)
      TBM.SetOverlayIcon(Me.Handle, myIcon, "OverlayText")

      Dim value As Object = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Explorer\Advanced", "TaskbarSmallIcons", Nothing)
      If value = 1 Then
         Me.ShowIcon = True
         Me.Icon = myIcon
      Else
         Me.ShowIcon = True
         Me.Icon = My.Resources.programm
      End If
   End Sub
   ''' <summary>
   ''' Wraps the clone-then-destroy sequence the renderers use inline. The returned icon is an owned
   ''' copy, and the native handle from GetHicon is freed before returning.
   ''' </summary>
   Private Function ConvertBitmap2Icon(ByVal Bitmap As Bitmap) As Icon
      Dim myIcon As Icon = Nothing
      Dim MyIconHandle As IntPtr = Bitmap.GetHicon
      myIcon = Icon.FromHandle(MyIconHandle).Clone
      DestroyIcon(MyIconHandle)
      Return myIcon
   End Function

   'Batterylevel
   Private Sub rbDefaultbatterylevels_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbDefaultbatterylevels.CheckedChanged
      ' Each level option is saved as soon as it changes. TaskBarIcon also saves all four after
      ' every evaluation.
      My.Settings.rbDefaultbatterylevels = rbDefaultbatterylevels.Checked
   End Sub
   Private Sub rbCustombatterylevels_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbCustombatterylevels.CheckedChanged
      My.Settings.rbCustombatterylevels = rbCustombatterylevels.Checked
   End Sub
   Private Sub udbLowbatterylevel_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles udbLowbatterylevel.Click
      My.Settings.udbLowbatterylevel = udbLowbatterylevel.Value
   End Sub
   Private Sub udbCriticalbatterylevel_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles udbCriticalbatterylevel.Click
      My.Settings.udbCriticalbatterylevel = udbCriticalbatterylevel.Value
   End Sub


   '**************************
   'Form-Procedures
   '**************************
   Public Function FormIsLoaded(ByVal sName As String) As Boolean
      ' Compares each open form's Name, not its caption, without regard to case. It stops at the
      ' first match and returns False when nothing matches or no forms are open.
      FormIsLoaded = False
      For Each frmOpen As Form In Application.OpenForms
         If frmOpen.Name.ToLower = sName.ToLower Then
            FormIsLoaded = True
            Exit For
         End If
      Next
   End Function


   'Taskbar
   Public Sub TaskBarIcon(ByVal sender As System.Object, ByVal e As System.EventArgs)
      ' Runs only while the form has a taskbar button. The thumbnail preview is clipped to a fixed
      ' client rectangle at (11, 44), 200 by 110 pixels, so the preview shows that region instead
      ' of the whole window.
      If Me.ShowInTaskbar = True Then
         TBM.TabbedThumbnail.SetThumbnailClip(Me.Handle, New Rectangle(11, 44, 200, 110))
         'progress bar management
         If TaskbarManager.IsPlatformSupported And Microsoft.WindowsAPICodePack.ApplicationServices.PowerManager.IsBatteryPresent = False Then
            Me.pgbBatteryLifePercent.Value = 0
            Me.TBM.SetProgressValue(100, 100)
            Me.TBM.SetProgressState(TaskbarProgressBarState.Error)
         ElseIf TaskbarManager.IsPlatformSupported And Microsoft.WindowsAPICodePack.ApplicationServices.PowerManager.IsBatteryPresent = True Then
            ' The taskbar bar mirrors the form's progress bar on a 0 to 100 scale.
            Me.TBM.SetProgressValue(Me.pgbBatteryLifePercent.Value, 100)
            ' Custom thresholds: the radio button, spin boxes and their labels are enabled, and
            ' the colour comes from comparing the percentage with the two levels.
            If Me.rbDefaultbatterylevels.Checked = False Then
               Me.rbCustombatterylevels.Checked = True
               Me.udbLowbatterylevel.Enabled = True
               Me.lblLowbatterylevel.Enabled = True
               Me.udbCriticalbatterylevel.Enabled = True
               Me.lblCriticalbatterylevel.Enabled = True
               ' Keeps critical below low: with low 20 and critical 25, critical becomes 19, and
               ' with low 0 it becomes 0. Equal values are left alone. Setting the value raises
               ' ValueChanged, which runs this method once more with the corrected level.
               If Me.udbCriticalbatterylevel.Value > Me.udbLowbatterylevel.Value Then
                  If Me.udbLowbatterylevel.Value = 0 Then
                     Me.udbCriticalbatterylevel.Value = Me.udbLowbatterylevel.Value
                  Else
                     Me.udbCriticalbatterylevel.Value = Me.udbLowbatterylevel.Value - 1
                  End If
               End If
               ' Above both levels the state is Normal (green); at or below low but above critical
               ' it is Paused (yellow); at or below critical and below low it is Error (red). With
               ' low 20 and critical 10, 45 is Normal, 15 Paused and 8 Error. If both levels are
               ' 10, a value of 10 matches no branch and the previous state remains.
               If Me.pgbBatteryLifePercent.Value > Me.udbLowbatterylevel.Value And Me.pgbBatteryLifePercent.Value > Me.udbCriticalbatterylevel.Value Then
                  Me.TBM.SetProgressState(TaskbarProgressBarState.Normal)
               ElseIf Me.pgbBatteryLifePercent.Value <= Me.udbLowbatterylevel.Value And Me.pgbBatteryLifePercent.Value > Me.udbCriticalbatterylevel.Value Then
                  Me.TBM.SetProgressState(TaskbarProgressBarState.Paused)
               ElseIf Me.pgbBatteryLifePercent.Value <= Me.udbCriticalbatterylevel.Value And Me.pgbBatteryLifePercent.Value < Me.udbLowbatterylevel.Value Then
                  Me.TBM.SetProgressState(TaskbarProgressBarState.Error)
               End If
            ElseIf Me.rbDefaultbatterylevels.Checked = True Then
               ' Default levels: the custom controls are disabled and the colour follows the
               ' charge classification that Windows reports.
               Me.rbCustombatterylevels.Checked = False
               Me.udbLowbatterylevel.Enabled = False
               Me.lblLowbatterylevel.Enabled = False
               Me.udbCriticalbatterylevel.Enabled = False
               Me.lblCriticalbatterylevel.Enabled = False
               ' BatteryChargeStatus is a flags value and each test is an exact match. A combined
               ' status such as High with Charging matches none of them, and the previous state
               ' remains.
               If power.BatteryChargeStatus = BatteryChargeStatus.High Then
                  Me.TBM.SetProgressState(TaskbarProgressBarState.Normal)
               ElseIf power.BatteryChargeStatus = BatteryChargeStatus.Low Then
                  Me.TBM.SetProgressState(TaskbarProgressBarState.Paused)
               ElseIf power.BatteryChargeStatus = BatteryChargeStatus.Critical Then
                  Me.TBM.SetProgressState(TaskbarProgressBarState.Error)
               ElseIf power.BatteryChargeStatus = BatteryChargeStatus.Charging Then
                  Me.TBM.SetProgressState(TaskbarProgressBarState.Normal)
               ElseIf power.BatteryChargeStatus = BatteryChargeStatus.NoSystemBattery Then
                  Me.TBM.SetProgressState(TaskbarProgressBarState.Error)
               ElseIf power.BatteryChargeStatus = BatteryChargeStatus.Unknown Then
                  Me.TBM.SetProgressState(TaskbarProgressBarState.Paused)
               End If
            End If
         End If
      End If
      ' The level options are saved on every call, even when the form has no taskbar button.
      My.Settings.rbDefaultbatterylevels = rbDefaultbatterylevels.Checked
      My.Settings.rbCustombatterylevels = rbCustombatterylevels.Checked
      My.Settings.udbLowbatterylevel = udbLowbatterylevel.Value
      My.Settings.udbCriticalbatterylevel = udbCriticalbatterylevel.Value
   End Sub

   ''' <summary>
   ''' Subscribes to the system-wide power-mode event right after the designer controls exist and
   ''' before Load runs. This subscription does not depend on the taskbar support check in Load.
   ''' </summary>
   Sub New()
      ' This call is required by the designer.
      InitializeComponent()

      ' Add any initialization after the InitializeComponent() call.
      AddHandler Microsoft.Win32.SystemEvents.PowerModeChanged, New Microsoft.Win32.PowerModeChangedEventHandler(AddressOf Me.PowerModeChanged)
   End Sub
   Private Sub PowerModeChanged(ByVal sender As System.Object, ByVal e As Microsoft.Win32.PowerModeChangedEventArgs)
      ' The event also fires for suspend and resume, and the same evaluation runs then. On AC
      ' composition is always switched on, whatever chbDisableAero says; on battery it follows the
      ' checkbox. A line status that is neither online nor offline changes nothing.
      If power.PowerLineStatus = PowerLineStatus.Online Then
         DwmEnableComposition(True)
      ElseIf power.PowerLineStatus = PowerLineStatus.Offline And chbDisableAero.Checked = True Then
         DwmEnableComposition(False)
      ElseIf power.PowerLineStatus = PowerLineStatus.Offline And chbDisableAero.Checked = False Then
         DwmEnableComposition(True)
      End If
      ' The sidebar follows the same rule. On AC, or on battery with the box cleared, it is
      ' started when no sidebar process is running; on battery with the box checked, every such
      ' process is killed.
      If power.PowerLineStatus = PowerLineStatus.Online Then
         ' GetProcessesByName matches the process name without the .exe extension.
         Dim MyProcessesList() As Process = Process.GetProcessesByName("sidebar")
         If MyProcessesList.Length = 0 Then
            Process.Start("sidebar.exe")
         End If
      ElseIf power.PowerLineStatus = PowerLineStatus.Offline And chbDisableSidebar.Checked = True Then
         Dim AllProcesses() As Process = Process.GetProcessesByName("sidebar")
         Dim Pro As Process
         For Each Pro In AllProcesses
            Pro.Kill()
         Next
      ElseIf power.PowerLineStatus = PowerLineStatus.Offline And chbDisableSidebar.Checked = False Then
         Dim MyProcessesList() As Process = Process.GetProcessesByName("sidebar")
         If MyProcessesList.Length = 0 Then
            Process.Start("sidebar.exe")
         End If
      End If
   End Sub

   'Aero
   Private Sub chbDisableAero_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbDisableAero.CheckedChanged
      ' Saves the choice and applies it at once, reading the current line status. Composition is
      ' turned off only on battery with the box checked; on AC or an unknown line status it is
      ' turned on.
      My.Settings.chbDisableAero = chbDisableAero.Checked
      If power.PowerLineStatus = PowerLineStatus.Offline Then
         If chbDisableAero.Checked = True Then
            DwmEnableComposition(False)
         Else
            DwmEnableComposition(True)
         End If
      Else
         DwmEnableComposition(True)
      End If
   End Sub

   'Sidebar
   Private Sub chbDisableSidebar_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chbDisableSidebar.CheckedChanged
      My.Settings.chbDisableSidebar = chbDisableSidebar.Checked
      ' A local status object shadows the field here. The rule matches PowerModeChanged, except
      ' that an unknown line status starts the sidebar as AC does.
      Dim power As PowerStatus = SystemInformation.PowerStatus
      If power.PowerLineStatus = PowerLineStatus.Offline Then
         If chbDisableSidebar.Checked = True Then
            Dim AllProcesses() As Process = Process.GetProcessesByName("sidebar")
            Dim Pro As Process
            For Each Pro In AllProcesses
               Pro.Kill()
            Next
         Else
            Dim MyProcessesList() As Process = Process.GetProcessesByName("sidebar")
            If MyProcessesList.Length = 0 Then
               Process.Start("sidebar.exe")
            End If
         End If
      Else
         Dim MyProcessesList() As Process = Process.GetProcessesByName("sidebar")
         If MyProcessesList.Length = 0 Then
            Process.Start("sidebar.exe")
         End If
      End If
   End Sub

   'license
   Private Sub License()
      Dim v As String = My.Application.Info.Version.ToString
      Dim vs As String = v.Substring(0, 3)
      Me.lblVersion.Text = "SuperbarMonitor.Battery " & vs

   End Sub

   Private Sub cclizenzlink_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles cclizenzlink.LinkClicked
      ' Opens the license page with the shell's default handler for the address.
      System.Diagnostics.Process.Start("http://creativecommons.org/licenses/by-nc-nd/3.0/")
   End Sub

   Private Sub PictureBoxCCLizenz_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBoxCCLizenz.Click
      ' The license image opens the same page as the link beside it.
      System.Diagnostics.Process.Start("http://creativecommons.org/licenses/by-nc-nd/3.0/")
   End Sub

   Private Sub LinkContact_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkContact.LinkClicked
      ' Opens the contact page with the shell's default handler for the address.
      System.Diagnostics.Process.Start("http://product-site.example")
   End Sub

   Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
      ' Labels are refreshed first, then the taskbar bar and the overlay, so those two read the
      ' progress bar value that BatteryEvents has just written.
      BatteryEvents(Nothing, Nothing)
      TaskBarIcon(Nothing, Nothing)
      Overlayicon(Nothing, Nothing)
   End Sub

   ''' <summary>
   ''' Convert.ToInt32 rounds the decimal spin value. Timer.Interval rejects values below 1 with an
   ''' exception.
   ''' </summary>
   Private Sub nud_refreshrate_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles nud_refreshrate.ValueChanged
      ' The interval is in milliseconds; the control allows 10 to 300000 in steps of 10.
      Timer1.Interval = Convert.ToInt32(nud_refreshrate.Value)
   End Sub
End Class
