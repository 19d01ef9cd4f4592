<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
      Me.components = New System.ComponentModel.Container()
      Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
      Me.RadioButton1 = New System.Windows.Forms.RadioButton()
      Me.RadioButton2 = New System.Windows.Forms.RadioButton()
      Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown()
      Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown()
      Me.Label2 = New System.Windows.Forms.Label()
      Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
      Me.TabAbout = New System.Windows.Forms.TabPage()
      Me.grpContact = New System.Windows.Forms.GroupBox()
      Me.LinkContact = New System.Windows.Forms.LinkLabel()
      Me.grpCopyright = New System.Windows.Forms.GroupBox()
      Me.lblCopyright2 = New System.Windows.Forms.Label()
      Me.lblCopyright1 = New System.Windows.Forms.Label()
      Me.lblVersion = New System.Windows.Forms.Label()
      Me.PictureBoxCCLizenz = New System.Windows.Forms.PictureBox()
      Me.cclizenzlink = New System.Windows.Forms.LinkLabel()
      Me.TabOptions = New System.Windows.Forms.TabPage()
      Me.gb_general = New System.Windows.Forms.GroupBox()
      Me.cbo_autostart = New System.Windows.Forms.CheckBox()
      Me.gbOnbatteryactions = New System.Windows.Forms.GroupBox()
      Me.nud_refreshrate = New System.Windows.Forms.NumericUpDown()
      Me.chbDisableAero = New System.Windows.Forms.CheckBox()
      Me.chbDisableSidebar = New System.Windows.Forms.CheckBox()
      Me.gpbBatterylevels = New System.Windows.Forms.GroupBox()
      Me.rbCustombatterylevels = New System.Windows.Forms.RadioButton()
      Me.rbDefaultbatterylevels = New System.Windows.Forms.RadioButton()
      Me.lblLowbatterylevel = New System.Windows.Forms.Label()
      Me.udbCriticalbatterylevel = New System.Windows.Forms.NumericUpDown()
      Me.udbLowbatterylevel = New System.Windows.Forms.NumericUpDown()
      Me.lblCriticalbatterylevel = New System.Windows.Forms.Label()
      Me.TabBatteryInfo = New System.Windows.Forms.TabPage()
      Me.lbltest = New System.Windows.Forms.Label()
      Me.gb_status = New System.Windows.Forms.GroupBox()
      Me.lblBatteryLifePercent1 = New System.Windows.Forms.Label()
      Me.pgbBatteryLifePercent = New System.Windows.Forms.ProgressBar()
      Me.lblPowerSource2 = New System.Windows.Forms.Label()
      Me.lblBatteryLifePercent2 = New System.Windows.Forms.Label()
      Me.lblPowerSource1 = New System.Windows.Forms.Label()
      Me.lblEstimatedTimeRemaining1 = New System.Windows.Forms.Label()
      Me.lblMaxCharge2 = New System.Windows.Forms.Label()
      Me.lblEstimatedTimeRemaining2 = New System.Windows.Forms.Label()
      Me.lblDischargeRate1 = New System.Windows.Forms.Label()
      Me.lblMaxCharge1 = New System.Windows.Forms.Label()
      Me.lblCurrentCharge2 = New System.Windows.Forms.Label()
      Me.lblDischargeRate2 = New System.Windows.Forms.Label()
      Me.lblCurrentCharge1 = New System.Windows.Forms.Label()
      Me.lblPowerPersonality2 = New System.Windows.Forms.Label()
      Me.lblPowerPersonality1 = New System.Windows.Forms.Label()
      Me.lblCriticalCharge1 = New System.Windows.Forms.Label()
      Me.lblCriticalCharge2 = New System.Windows.Forms.Label()
      Me.lblWarningCharge2 = New System.Windows.Forms.Label()
      Me.lblWarningCharge1 = New System.Windows.Forms.Label()
      Me.Tabs = New System.Windows.Forms.TabControl()
      Me.TabAppearance = New System.Windows.Forms.TabPage()
      Me.GroupBox2 = New System.Windows.Forms.GroupBox()
      Me.chb_trans_bg = New System.Windows.Forms.CheckBox()
      Me.chb_trans_fg = New System.Windows.Forms.CheckBox()
      Me.lbl_color_bg = New System.Windows.Forms.Label()
      Me.lbl_color_fg = New System.Windows.Forms.Label()
      Me.btn_iconcolour_bg = New System.Windows.Forms.Button()
      Me.btn_iconcolour_fg = New System.Windows.Forms.Button()
      Me.lbl_icon_ba = New System.Windows.Forms.Label()
      Me.cbo_overlayicon_ba = New System.Windows.Forms.ComboBox()
      Me.lbl_icon_ac = New System.Windows.Forms.Label()
      Me.cbo_overlayicon_ac = New System.Windows.Forms.ComboBox()
      Me.grb_Overlayicon = New System.Windows.Forms.GroupBox()
      Me.rdb_Overlaytext = New System.Windows.Forms.RadioButton()
      Me.rdb_Overlayicon = New System.Windows.Forms.RadioButton()
      Me.cd_icon_bg = New System.Windows.Forms.ColorDialog()
      Me.cd_icon_fg = New System.Windows.Forms.ColorDialog()
      CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.TabAbout.SuspendLayout()
      Me.grpContact.SuspendLayout()
      Me.grpCopyright.SuspendLayout()
      CType(Me.PictureBoxCCLizenz, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.TabOptions.SuspendLayout()
      Me.gb_general.SuspendLayout()
      Me.gbOnbatteryactions.SuspendLayout()
      CType(Me.nud_refreshrate, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.gpbBatterylevels.SuspendLayout()
      CType(Me.udbCriticalbatterylevel, System.ComponentModel.ISupportInitialize).BeginInit()
      CType(Me.udbLowbatterylevel, System.ComponentModel.ISupportInitialize).BeginInit()
      Me.TabBatteryInfo.SuspendLayout()
      Me.gb_status.SuspendLayout()
      Me.Tabs.SuspendLayout()
      Me.TabAppearance.SuspendLayout()
      Me.GroupBox2.SuspendLayout()
      Me.grb_Overlayicon.SuspendLayout()
      Me.SuspendLayout()
      '
      'Timer1
      '
      Me.Timer1.Enabled = True
      Me.Timer1.Interval = 1000
      '
      'RadioButton1
      '
      Me.RadioButton1.AutoSize = True
      Me.RadioButton1.Location = New System.Drawing.Point(9, 38)
      Me.RadioButton1.Name = "RadioButton1"
      Me.RadioButton1.Size = New System.Drawing.Size(125, 17)
      Me.RadioButton1.TabIndex = 12
      Me.RadioButton1.TabStop = True
      Me.RadioButton1.Text = "Custom battery levels"
      Me.RadioButton1.UseVisualStyleBackColor = True
      '
      'RadioButton2
      '
      Me.RadioButton2.AutoSize = True
      Me.RadioButton2.Checked = True
      Me.RadioButton2.Location = New System.Drawing.Point(9, 15)
      Me.RadioButton2.Name = "RadioButton2"
      Me.RadioButton2.Size = New System.Drawing.Size(124, 17)
      Me.RadioButton2.TabIndex = 11
      Me.RadioButton2.TabStop = True
      Me.RadioButton2.Text = "Default battery levels"
      Me.RadioButton2.UseVisualStyleBackColor = True
      '
      'NumericUpDown1
      '
      Me.NumericUpDown1.Location = New System.Drawing.Point(127, 87)
      Me.NumericUpDown1.Name = "NumericUpDown1"
      Me.NumericUpDown1.Size = New System.Drawing.Size(44, 20)
      Me.NumericUpDown1.TabIndex = 10
      Me.NumericUpDown1.Value = New Decimal(New Integer() {10, 0, 0, 0})
      '
      'NumericUpDown2
      '
      Me.NumericUpDown2.Location = New System.Drawing.Point(127, 61)
      Me.NumericUpDown2.Name = "NumericUpDown2"
      Me.NumericUpDown2.Size = New System.Drawing.Size(44, 20)
      Me.NumericUpDown2.TabIndex = 9
      Me.NumericUpDown2.Value = New Decimal(New Integer() {30, 0, 0, 0})
      '
      'Label2
      '
      Me.Label2.AutoSize = True
      Me.Label2.Location = New System.Drawing.Point(6, 89)
      Me.Label2.Name = "Label2"
      Me.Label2.Size = New System.Drawing.Size(115, 13)
      Me.Label2.TabIndex = 8
      Me.Label2.Text = "Critical battery level (%)"
      '
      'NotifyIcon1
      '
      Me.NotifyIcon1.Text = "NotifyIcon1"
      '
      'TabAbout
      '
      Me.TabAbout.Controls.Add(Me.grpContact)
      Me.TabAbout.Controls.Add(Me.grpCopyright)
      Me.TabAbout.Location = New System.Drawing.Point(4, 22)
      Me.TabAbout.Name = "TabAbout"
      Me.TabAbout.Padding = New System.Windows.Forms.Padding(3)
      Me.TabAbout.Size = New System.Drawing.Size(210, 271)
      Me.TabAbout.TabIndex = 2
      Me.TabAbout.Text = "About"
      Me.TabAbout.UseVisualStyleBackColor = True
      '
      'grpContact
      '
      Me.grpContact.Controls.Add(Me.LinkContact)
      Me.grpContact.Location = New System.Drawing.Point(6, 208)
      Me.grpContact.Name = "grpContact"
      Me.grpContact.Size = New System.Drawing.Size(198, 56)
      Me.grpContact.TabIndex = 9
      Me.grpContact.TabStop = False
      Me.grpContact.Text = "Contact"
      '
      'LinkContact
      '
      Me.LinkContact.AutoSize = True
      Me.LinkContact.Location = New System.Drawing.Point(6, 25)
      Me.LinkContact.Name = "LinkContact"
      Me.LinkContact.Size = New System.Drawing.Size(100, 13)
      Me.LinkContact.TabIndex = 0
      Me.LinkContact.TabStop = True
      Me.LinkContact.Text = "product-site.example"
      '
      'grpCopyright
      '
      Me.grpCopyright.Controls.Add(Me.lblCopyright2)
      Me.grpCopyright.Controls.Add(Me.lblCopyright1)
      Me.grpCopyright.Controls.Add(Me.lblVersion)
      Me.grpCopyright.Controls.Add(Me.PictureBoxCCLizenz)
      Me.grpCopyright.Controls.Add(Me.cclizenzlink)
      Me.grpCopyright.Location = New System.Drawing.Point(6, 6)
      Me.grpCopyright.Name = "grpCopyright"
      Me.grpCopyright.Size = New System.Drawing.Size(198, 196)
      Me.grpCopyright.TabIndex = 8
      Me.grpCopyright.TabStop = False
      Me.grpCopyright.Text = "Copyright"
      '
      'lblCopyright2
      '
      Me.lblCopyright2.AutoSize = True
      Me.lblCopyright2.Location = New System.Drawing.Point(6, 60)
      Me.lblCopyright2.Name = "lblCopyright2"
      Me.lblCopyright2.Size = New System.Drawing.Size(167, 13)
      Me.lblCopyright2.TabIndex = 7
      Me.lblCopyright2.Text = "This software is published under a"
      '
      'lblCopyright1
      '
      Me.lblCopyright1.AutoSize = True
      Me.lblCopyright1.Location = New System.Drawing.Point(6, 38)
      Me.lblCopyright1.Name = "lblCopyright1"
      Me.lblCopyright1.Size = New System.Drawing.Size(181, 13)
      Me.lblCopyright1.TabIndex = 6
      Me.lblCopyright1.Text = "All rights reserved to CalleRia"
      '
      'lblVersion
      '
      Me.lblVersion.AutoSize = True
      Me.lblVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.lblVersion.Location = New System.Drawing.Point(6, 16)
      Me.lblVersion.Name = "lblVersion"
      Me.lblVersion.Size = New System.Drawing.Size(73, 13)
      Me.lblVersion.TabIndex = 5
      Me.lblVersion.Text = "sbm.Battery"
      Me.lblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
      '
      'PictureBoxCCLizenz
      '
      Me.PictureBoxCCLizenz.ErrorImage = My.Resources.Resources.cclizenz
      Me.PictureBoxCCLizenz.Image = My.Resources.Resources.cclizenz
      Me.PictureBoxCCLizenz.InitialImage = My.Resources.Resources.cclizenz
      Me.PictureBoxCCLizenz.Location = New System.Drawing.Point(53, 126)
      Me.PictureBoxCCLizenz.Name = "PictureBoxCCLizenz"
      Me.PictureBoxCCLizenz.Size = New System.Drawing.Size(88, 31)
      Me.PictureBoxCCLizenz.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
      Me.PictureBoxCCLizenz.TabIndex = 4
      Me.PictureBoxCCLizenz.TabStop = False
      '
      'cclizenzlink
      '
      Me.cclizenzlink.AutoSize = True
      Me.cclizenzlink.Location = New System.Drawing.Point(6, 78)
      Me.cclizenzlink.Name = "cclizenzlink"
      Me.cclizenzlink.Size = New System.Drawing.Size(135, 13)
      Me.cclizenzlink.TabIndex = 3
      Me.cclizenzlink.TabStop = True
      Me.cclizenzlink.Text = "Creative Commons License"
      '
      'TabOptions
      '
      Me.TabOptions.Controls.Add(Me.gb_general)
      Me.TabOptions.Controls.Add(Me.gbOnbatteryactions)
      Me.TabOptions.Controls.Add(Me.gpbBatterylevels)
      Me.TabOptions.Location = New System.Drawing.Point(4, 22)
      Me.TabOptions.Name = "TabOptions"
      Me.TabOptions.Padding = New System.Windows.Forms.Padding(3)
      Me.TabOptions.Size = New System.Drawing.Size(210, 271)
      Me.TabOptions.TabIndex = 1
      Me.TabOptions.Text = "Options"
      Me.TabOptions.UseVisualStyleBackColor = True
      '
      'gb_general
      '
      Me.gb_general.Controls.Add(Me.cbo_autostart)
      Me.gb_general.Location = New System.Drawing.Point(6, 197)
      Me.gb_general.Name = "gb_general"
      Me.gb_general.Size = New System.Drawing.Size(198, 51)
      Me.gb_general.TabIndex = 14
      Me.gb_general.TabStop = False
      Me.gb_general.Text = "General"
      '
      'cbo_autostart
      '
      Me.cbo_autostart.AutoSize = True
      Me.cbo_autostart.FlatStyle = System.Windows.Forms.FlatStyle.System
      Me.cbo_autostart.Location = New System.Drawing.Point(6, 19)
      Me.cbo_autostart.Name = "cbo_autostart"
      Me.cbo_autostart.Size = New System.Drawing.Size(146, 18)
      Me.cbo_autostart.TabIndex = 0
      Me.cbo_autostart.Text = " Autostart with Windows"
      Me.cbo_autostart.UseVisualStyleBackColor = True
      '
      'gbOnbatteryactions
      '
      Me.gbOnbatteryactions.Controls.Add(Me.nud_refreshrate)
      Me.gbOnbatteryactions.Controls.Add(Me.chbDisableAero)
      Me.gbOnbatteryactions.Controls.Add(Me.chbDisableSidebar)
      Me.gbOnbatteryactions.Location = New System.Drawing.Point(6, 127)
      Me.gbOnbatteryactions.Name = "gbOnbatteryactions"
      Me.gbOnbatteryactions.Size = New System.Drawing.Size(198, 64)
      Me.gbOnbatteryactions.TabIndex = 4
      Me.gbOnbatteryactions.TabStop = False
      Me.gbOnbatteryactions.Text = "On battery actions"
      '
      'nud_refreshrate
      '
      Me.nud_refreshrate.Increment = New Decimal(New Integer() {10, 0, 0, 0})
      Me.nud_refreshrate.Location = New System.Drawing.Point(127, 19)
      Me.nud_refreshrate.Maximum = New Decimal(New Integer() {300000, 0, 0, 0})
      Me.nud_refreshrate.Minimum = New Decimal(New Integer() {10, 0, 0, 0})
      Me.nud_refreshrate.Name = "nud_refreshrate"
      Me.nud_refreshrate.Size = New System.Drawing.Size(44, 20)
      Me.nud_refreshrate.TabIndex = 13
      Me.nud_refreshrate.Value = New Decimal(New Integer() {1000, 0, 0, 0})
      Me.nud_refreshrate.Visible = False
      '
      'chbDisableAero
      '
      Me.chbDisableAero.AutoSize = True
      Me.chbDisableAero.FlatStyle = System.Windows.Forms.FlatStyle.System
      Me.chbDisableAero.Location = New System.Drawing.Point(6, 19)
      Me.chbDisableAero.Name = "chbDisableAero"
      Me.chbDisableAero.Size = New System.Drawing.Size(92, 18)
      Me.chbDisableAero.TabIndex = 0
      Me.chbDisableAero.Text = "Disable Aero"
      Me.chbDisableAero.UseVisualStyleBackColor = True
      '
      'chbDisableSidebar
      '
      Me.chbDisableSidebar.AutoSize = True
      Me.chbDisableSidebar.FlatStyle = System.Windows.Forms.FlatStyle.System
      Me.chbDisableSidebar.Location = New System.Drawing.Point(6, 42)
      Me.chbDisableSidebar.Name = "chbDisableSidebar"
      Me.chbDisableSidebar.Size = New System.Drawing.Size(106, 18)
      Me.chbDisableSidebar.TabIndex = 1
      Me.chbDisableSidebar.Text = "Disable Sidebar"
      Me.chbDisableSidebar.UseVisualStyleBackColor = True
      '
      'gpbBatterylevels
      '
      Me.gpbBatterylevels.Controls.Add(Me.rbCustombatterylevels)
      Me.gpbBatterylevels.Controls.Add(Me.rbDefaultbatterylevels)
      Me.gpbBatterylevels.Controls.Add(Me.lblLowbatterylevel)
      Me.gpbBatterylevels.Controls.Add(Me.udbCriticalbatterylevel)
      Me.gpbBatterylevels.Controls.Add(Me.udbLowbatterylevel)
      Me.gpbBatterylevels.Controls.Add(Me.lblCriticalbatterylevel)
      Me.gpbBatterylevels.Location = New System.Drawing.Point(6, 6)
      Me.gpbBatterylevels.Name = "gpbBatterylevels"
      Me.gpbBatterylevels.Size = New System.Drawing.Size(198, 115)
      Me.gpbBatterylevels.TabIndex = 7
      Me.gpbBatterylevels.TabStop = False
      Me.gpbBatterylevels.Text = "Battery levels"
      '
      'rbCustombatterylevels
      '
      Me.rbCustombatterylevels.AutoSize = True
      Me.rbCustombatterylevels.FlatStyle = System.Windows.Forms.FlatStyle.System
      Me.rbCustombatterylevels.Location = New System.Drawing.Point(9, 38)
      Me.rbCustombatterylevels.Name = "rbCustombatterylevels"
      Me.rbCustombatterylevels.Size = New System.Drawing.Size(131, 18)
      Me.rbCustombatterylevels.TabIndex = 12
      Me.rbCustombatterylevels.TabStop = True
      Me.rbCustombatterylevels.Text = "Custom battery levels"
      Me.rbCustombatterylevels.UseVisualStyleBackColor = True
      '
      'rbDefaultbatterylevels
      '
      Me.rbDefaultbatterylevels.AutoSize = True
      Me.rbDefaultbatterylevels.Checked = True
      Me.rbDefaultbatterylevels.FlatStyle = System.Windows.Forms.FlatStyle.System
      Me.rbDefaultbatterylevels.Location = New System.Drawing.Point(9, 15)
      Me.rbDefaultbatterylevels.Name = "rbDefaultbatterylevels"
      Me.rbDefaultbatterylevels.Size = New System.Drawing.Size(130, 18)
      Me.rbDefaultbatterylevels.TabIndex = 11
      Me.rbDefaultbatterylevels.TabStop = True
      Me.rbDefaultbatterylevels.Text = "Default battery levels"
      Me.rbDefaultbatterylevels.UseVisualStyleBackColor = True
      '
      'lblLowbatterylevel
      '
      Me.lblLowbatterylevel.AutoSize = True
      Me.lblLowbatterylevel.Enabled = False
      Me.lblLowbatterylevel.Location = New System.Drawing.Point(6, 63)
      Me.lblLowbatterylevel.Name = "lblLowbatterylevel"
      Me.lblLowbatterylevel.Size = New System.Drawing.Size(104, 13)
      Me.lblLowbatterylevel.TabIndex = 7
      Me.lblLowbatterylevel.Text = "Low battery level (%)"
      '
      'udbCriticalbatterylevel
      '
      Me.udbCriticalbatterylevel.Enabled = False
      Me.udbCriticalbatterylevel.Location = New System.Drawing.Point(127, 87)
      Me.udbCriticalbatterylevel.Name = "udbCriticalbatterylevel"
      Me.udbCriticalbatterylevel.Size = New System.Drawing.Size(44, 20)
      Me.udbCriticalbatterylevel.TabIndex = 10
      Me.udbCriticalbatterylevel.Value = New Decimal(New Integer() {10, 0, 0, 0})
      '
      'udbLowbatterylevel
      '
      Me.udbLowbatterylevel.Enabled = False
      Me.udbLowbatterylevel.Location = New System.Drawing.Point(127, 61)
      Me.udbLowbatterylevel.Name = "udbLowbatterylevel"
      Me.udbLowbatterylevel.Size = New System.Drawing.Size(44, 20)
      Me.udbLowbatterylevel.TabIndex = 9
      Me.udbLowbatterylevel.Value = New Decimal(New Integer() {30, 0, 0, 0})
      '
      'lblCriticalbatterylevel
      '
      Me.lblCriticalbatterylevel.AutoSize = True
      Me.lblCriticalbatterylevel.Enabled = False
      Me.lblCriticalbatterylevel.Location = New System.Drawing.Point(6, 89)
      Me.lblCriticalbatterylevel.Name = "lblCriticalbatterylevel"
      Me.lblCriticalbatterylevel.Size = New System.Drawing.Size(115, 13)
      Me.lblCriticalbatterylevel.TabIndex = 8
      Me.lblCriticalbatterylevel.Text = "Critical battery level (%)"
      '
      'TabBatteryInfo
      '
      Me.TabBatteryInfo.Controls.Add(Me.lbltest)
      Me.TabBatteryInfo.Controls.Add(Me.gb_status)
      Me.TabBatteryInfo.Controls.Add(Me.lblPowerPersonality2)
      Me.TabBatteryInfo.Controls.Add(Me.lblPowerPersonality1)
      Me.TabBatteryInfo.Controls.Add(Me.lblCriticalCharge1)
      Me.TabBatteryInfo.Controls.Add(Me.lblCriticalCharge2)
      Me.TabBatteryInfo.Controls.Add(Me.lblWarningCharge2)
      Me.TabBatteryInfo.Controls.Add(Me.lblWarningCharge1)
      Me.TabBatteryInfo.Location = New System.Drawing.Point(4, 22)
      Me.TabBatteryInfo.Name = "TabBatteryInfo"
      Me.TabBatteryInfo.Padding = New System.Windows.Forms.Padding(3)
      Me.TabBatteryInfo.Size = New System.Drawing.Size(210, 271)
      Me.TabBatteryInfo.TabIndex = 0
      Me.TabBatteryInfo.Text = "Status"
      Me.TabBatteryInfo.UseVisualStyleBackColor = True
      '
      'lbltest
      '
      Me.lbltest.AutoSize = True
      Me.lbltest.Location = New System.Drawing.Point(12, 320)
      Me.lbltest.Name = "lbltest"
      Me.lbltest.Size = New System.Drawing.Size(24, 13)
      Me.lbltest.TabIndex = 23
      Me.lbltest.Text = "test"
      '
      'gb_status
      '
      Me.gb_status.Controls.Add(Me.lblBatteryLifePercent1)
      Me.gb_status.Controls.Add(Me.pgbBatteryLifePercent)
      Me.gb_status.Controls.Add(Me.lblPowerSource2)
      Me.gb_status.Controls.Add(Me.lblBatteryLifePercent2)
      Me.gb_status.Controls.Add(Me.lblPowerSource1)
      Me.gb_status.Controls.Add(Me.lblEstimatedTimeRemaining1)
      Me.gb_status.Controls.Add(Me.lblMaxCharge2)
      Me.gb_status.Controls.Add(Me.lblEstimatedTimeRemaining2)
      Me.gb_status.Controls.Add(Me.lblDischargeRate1)
      Me.gb_status.Controls.Add(Me.lblMaxCharge1)
      Me.gb_status.Controls.Add(Me.lblCurrentCharge2)
      Me.gb_status.Controls.Add(Me.lblDischargeRate2)
      Me.gb_status.Controls.Add(Me.lblCurrentCharge1)
      Me.gb_status.Location = New System.Drawing.Point(6, 6)
      Me.gb_status.Name = "gb_status"
      Me.gb_status.Size = New System.Drawing.Size(198, 258)
      Me.gb_status.TabIndex = 8
      Me.gb_status.TabStop = False
      Me.gb_status.Text = "Battery informations"
      '
      'lblBatteryLifePercent1
      '
      Me.lblBatteryLifePercent1.AutoSize = True
      Me.lblBatteryLifePercent1.BackColor = System.Drawing.Color.Transparent
      Me.lblBatteryLifePercent1.Location = New System.Drawing.Point(6, 38)
      Me.lblBatteryLifePercent1.Name = "lblBatteryLifePercent1"
      Me.lblBatteryLifePercent1.Size = New System.Drawing.Size(59, 13)
      Me.lblBatteryLifePercent1.TabIndex = 4
      Me.lblBatteryLifePercent1.Text = "Battery life:"
      '
      'pgbBatteryLifePercent
      '
      Me.pgbBatteryLifePercent.Location = New System.Drawing.Point(9, 104)
      Me.pgbBatteryLifePercent.Name = "pgbBatteryLifePercent"
      Me.pgbBatteryLifePercent.Size = New System.Drawing.Size(181, 16)
      Me.pgbBatteryLifePercent.Style = System.Windows.Forms.ProgressBarStyle.Continuous
      Me.pgbBatteryLifePercent.TabIndex = 1
      '
      'lblPowerSource2
      '
      Me.lblPowerSource2.AutoSize = True
      Me.lblPowerSource2.Location = New System.Drawing.Point(109, 16)
      Me.lblPowerSource2.Name = "lblPowerSource2"
      Me.lblPowerSource2.Size = New System.Drawing.Size(71, 13)
      Me.lblPowerSource2.TabIndex = 30
      Me.lblPowerSource2.Text = "PowerSource"
      '
      'lblBatteryLifePercent2
      '
      Me.lblBatteryLifePercent2.AutoSize = True
      Me.lblBatteryLifePercent2.BackColor = System.Drawing.Color.Transparent
      Me.lblBatteryLifePercent2.Location = New System.Drawing.Point(109, 38)
      Me.lblBatteryLifePercent2.Name = "lblBatteryLifePercent2"
      Me.lblBatteryLifePercent2.Size = New System.Drawing.Size(94, 13)
      Me.lblBatteryLifePercent2.TabIndex = 2
      Me.lblBatteryLifePercent2.Text = "BatteryLifePercent"
      '
      'lblPowerSource1
      '
      Me.lblPowerSource1.AutoSize = True
      Me.lblPowerSource1.Location = New System.Drawing.Point(6, 16)
      Me.lblPowerSource1.Name = "lblPowerSource1"
      Me.lblPowerSource1.Size = New System.Drawing.Size(75, 13)
      Me.lblPowerSource1.TabIndex = 26
      Me.lblPowerSource1.Text = "Power source:"
      '
      'lblEstimatedTimeRemaining1
      '
      Me.lblEstimatedTimeRemaining1.AutoSize = True
      Me.lblEstimatedTimeRemaining1.Location = New System.Drawing.Point(6, 60)
      Me.lblEstimatedTimeRemaining1.Name = "lblEstimatedTimeRemaining1"
      Me.lblEstimatedTimeRemaining1.Size = New System.Drawing.Size(81, 13)
      Me.lblEstimatedTimeRemaining1.TabIndex = 11
      Me.lblEstimatedTimeRemaining1.Text = "Time remaining:"
      '
      'lblMaxCharge2
      '
      Me.lblMaxCharge2.AutoSize = True
      Me.lblMaxCharge2.Location = New System.Drawing.Point(109, 149)
      Me.lblMaxCharge2.Name = "lblMaxCharge2"
      Me.lblMaxCharge2.Size = New System.Drawing.Size(61, 13)
      Me.lblMaxCharge2.TabIndex = 16
      Me.lblMaxCharge2.Text = "MaxCharge"
      '
      'lblEstimatedTimeRemaining2
      '
      Me.lblEstimatedTimeRemaining2.AutoSize = True
      Me.lblEstimatedTimeRemaining2.Location = New System.Drawing.Point(109, 60)
      Me.lblEstimatedTimeRemaining2.Name = "lblEstimatedTimeRemaining2"
      Me.lblEstimatedTimeRemaining2.Size = New System.Drawing.Size(126, 13)
      Me.lblEstimatedTimeRemaining2.TabIndex = 18
      Me.lblEstimatedTimeRemaining2.Text = "EstimatedTimeRemaining"
      '
      'lblDischargeRate1
      '
      Me.lblDischargeRate1.AutoSize = True
      Me.lblDischargeRate1.Location = New System.Drawing.Point(6, 82)
      Me.lblDischargeRate1.Name = "lblDischargeRate1"
      Me.lblDischargeRate1.Size = New System.Drawing.Size(79, 13)
      Me.lblDischargeRate1.TabIndex = 12
      Me.lblDischargeRate1.Text = "Discharge rate:"
      '
      'lblMaxCharge1
      '
      Me.lblMaxCharge1.AutoSize = True
      Me.lblMaxCharge1.Location = New System.Drawing.Point(6, 149)
      Me.lblMaxCharge1.Name = "lblMaxCharge1"
      Me.lblMaxCharge1.Size = New System.Drawing.Size(66, 13)
      Me.lblMaxCharge1.TabIndex = 9
      Me.lblMaxCharge1.Text = "Max charge:"
      '
      'lblCurrentCharge2
      '
      Me.lblCurrentCharge2.AutoSize = True
      Me.lblCurrentCharge2.Location = New System.Drawing.Point(109, 127)
      Me.lblCurrentCharge2.Name = "lblCurrentCharge2"
      Me.lblCurrentCharge2.Size = New System.Drawing.Size(75, 13)
      Me.lblCurrentCharge2.TabIndex = 20
      Me.lblCurrentCharge2.Text = "CurrentCharge"
      '
      'lblDischargeRate2
      '
      Me.lblDischargeRate2.AutoSize = True
      Me.lblDischargeRate2.Location = New System.Drawing.Point(109, 82)
      Me.lblDischargeRate2.Name = "lblDischargeRate2"
      Me.lblDischargeRate2.Size = New System.Drawing.Size(78, 13)
      Me.lblDischargeRate2.TabIndex = 19
      Me.lblDischargeRate2.Text = "DischargeRate"
      '
      'lblCurrentCharge1
      '
      Me.lblCurrentCharge1.AutoSize = True
      Me.lblCurrentCharge1.Location = New System.Drawing.Point(6, 127)
      Me.lblCurrentCharge1.Name = "lblCurrentCharge1"
      Me.lblCurrentCharge1.Size = New System.Drawing.Size(80, 13)
      Me.lblCurrentCharge1.TabIndex = 13
      Me.lblCurrentCharge1.Text = "Current charge:"
      '
      'lblPowerPersonality2
      '
      Me.lblPowerPersonality2.AutoSize = True
      Me.lblPowerPersonality2.Location = New System.Drawing.Point(9, 307)
      Me.lblPowerPersonality2.Name = "lblPowerPersonality2"
      Me.lblPowerPersonality2.Size = New System.Drawing.Size(88, 13)
      Me.lblPowerPersonality2.TabIndex = 22
      Me.lblPowerPersonality2.Text = "PowerPersonality"
      '
      'lblPowerPersonality1
      '
      Me.lblPowerPersonality1.AutoSize = True
      Me.lblPowerPersonality1.Location = New System.Drawing.Point(9, 285)
      Me.lblPowerPersonality1.Name = "lblPowerPersonality1"
      Me.lblPowerPersonality1.Size = New System.Drawing.Size(91, 13)
      Me.lblPowerPersonality1.TabIndex = 21
      Me.lblPowerPersonality1.Text = "PowerPersonality:"
      '
      'lblCriticalCharge1
      '
      Me.lblCriticalCharge1.AutoSize = True
      Me.lblCriticalCharge1.Enabled = False
      Me.lblCriticalCharge1.Location = New System.Drawing.Point(9, 196)
      Me.lblCriticalCharge1.Name = "lblCriticalCharge1"
      Me.lblCriticalCharge1.Size = New System.Drawing.Size(159, 13)
      Me.lblCriticalCharge1.TabIndex = 8
      Me.lblCriticalCharge1.Text = "SuggestedCriticalBatteryCharge:"
      '
      'lblCriticalCharge2
      '
      Me.lblCriticalCharge2.AutoSize = True
      Me.lblCriticalCharge2.Location = New System.Drawing.Point(9, 218)
      Me.lblCriticalCharge2.Name = "lblCriticalCharge2"
      Me.lblCriticalCharge2.Size = New System.Drawing.Size(72, 13)
      Me.lblCriticalCharge2.TabIndex = 15
      Me.lblCriticalCharge2.Text = "CriticalCharge"
      '
      'lblWarningCharge2
      '
      Me.lblWarningCharge2.AutoSize = True
      Me.lblWarningCharge2.Location = New System.Drawing.Point(12, 227)
      Me.lblWarningCharge2.Name = "lblWarningCharge2"
      Me.lblWarningCharge2.Size = New System.Drawing.Size(81, 13)
      Me.lblWarningCharge2.TabIndex = 17
      Me.lblWarningCharge2.Text = "WarningCharge"
      '
      'lblWarningCharge1
      '
      Me.lblWarningCharge1.AutoSize = True
      Me.lblWarningCharge1.Location = New System.Drawing.Point(9, 240)
      Me.lblWarningCharge1.Name = "lblWarningCharge1"
      Me.lblWarningCharge1.Size = New System.Drawing.Size(173, 13)
      Me.lblWarningCharge1.TabIndex = 10
      Me.lblWarningCharge1.Text = "SuggestedBatteryWarningCharges:"
      '
      'Tabs
      '
      Me.Tabs.Controls.Add(Me.TabBatteryInfo)
      Me.Tabs.Controls.Add(Me.TabOptions)
      Me.Tabs.Controls.Add(Me.TabAppearance)
      Me.Tabs.Controls.Add(Me.TabAbout)
      Me.Tabs.Location = New System.Drawing.Point(2, 3)
      Me.Tabs.Name = "Tabs"
      Me.Tabs.SelectedIndex = 0
      Me.Tabs.Size = New System.Drawing.Size(218, 297)
      Me.Tabs.TabIndex = 9
      '
      'TabAppearance
      '
      Me.TabAppearance.Controls.Add(Me.GroupBox2)
      Me.TabAppearance.Location = New System.Drawing.Point(4, 22)
      Me.TabAppearance.Name = "TabAppearance"
      Me.TabAppearance.Padding = New System.Windows.Forms.Padding(3)
      Me.TabAppearance.Size = New System.Drawing.Size(210, 271)
      Me.TabAppearance.TabIndex = 4
      Me.TabAppearance.Text = "Appearance"
      Me.TabAppearance.UseVisualStyleBackColor = True
      '
      'GroupBox2
      '
      Me.GroupBox2.Controls.Add(Me.chb_trans_bg)
      Me.GroupBox2.Controls.Add(Me.chb_trans_fg)
      Me.GroupBox2.Controls.Add(Me.lbl_color_bg)
      Me.GroupBox2.Controls.Add(Me.lbl_color_fg)
      Me.GroupBox2.Controls.Add(Me.btn_iconcolour_bg)
      Me.GroupBox2.Controls.Add(Me.btn_iconcolour_fg)
      Me.GroupBox2.Controls.Add(Me.lbl_icon_ba)
      Me.GroupBox2.Controls.Add(Me.cbo_overlayicon_ba)
      Me.GroupBox2.Controls.Add(Me.lbl_icon_ac)
      Me.GroupBox2.Controls.Add(Me.cbo_overlayicon_ac)
      Me.GroupBox2.Location = New System.Drawing.Point(6, 6)
      Me.GroupBox2.Name = "GroupBox2"
      Me.GroupBox2.Size = New System.Drawing.Size(198, 258)
      Me.GroupBox2.TabIndex = 5
      Me.GroupBox2.TabStop = False
      Me.GroupBox2.Text = "Overlay icon"
      '
      'chb_trans_bg
      '
      Me.chb_trans_bg.AutoSize = True
      Me.chb_trans_bg.FlatStyle = System.Windows.Forms.FlatStyle.System
      Me.chb_trans_bg.Location = New System.Drawing.Point(128, 125)
      Me.chb_trans_bg.Name = "chb_trans_bg"
      Me.chb_trans_bg.Size = New System.Drawing.Size(70, 18)
      Me.chb_trans_bg.TabIndex = 24
      Me.chb_trans_bg.Text = "no color"
      Me.chb_trans_bg.UseVisualStyleBackColor = True
      '
      'chb_trans_fg
      '
      Me.chb_trans_fg.AutoSize = True
      Me.chb_trans_fg.FlatStyle = System.Windows.Forms.FlatStyle.System
      Me.chb_trans_fg.Location = New System.Drawing.Point(128, 103)
      Me.chb_trans_fg.Name = "chb_trans_fg"
      Me.chb_trans_fg.Size = New System.Drawing.Size(70, 18)
      Me.chb_trans_fg.TabIndex = 23
      Me.chb_trans_fg.Text = "no color"
      Me.chb_trans_fg.UseVisualStyleBackColor = True
      '
      'lbl_color_bg
      '
      Me.lbl_color_bg.AutoSize = True
      Me.lbl_color_bg.Location = New System.Drawing.Point(6, 127)
      Me.lbl_color_bg.Name = "lbl_color_bg"
      Me.lbl_color_bg.Size = New System.Drawing.Size(91, 13)
      Me.lbl_color_bg.TabIndex = 22
      Me.lbl_color_bg.Text = "Background color"
      '
      'lbl_color_fg
      '
      Me.lbl_color_fg.AutoSize = True
      Me.lbl_color_fg.Location = New System.Drawing.Point(6, 105)
      Me.lbl_color_fg.Name = "lbl_color_fg"
      Me.lbl_color_fg.Size = New System.Drawing.Size(54, 13)
      Me.lbl_color_fg.TabIndex = 6
      Me.lbl_color_fg.Text = "Text color"
      '
      'btn_iconcolour_bg
      '
      Me.btn_iconcolour_bg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
      Me.btn_iconcolour_bg.FlatStyle = System.Windows.Forms.FlatStyle.Flat
      Me.btn_iconcolour_bg.Location = New System.Drawing.Point(103, 125)
      Me.btn_iconcolour_bg.Name = "btn_iconcolour_bg"
      Me.btn_iconcolour_bg.Size = New System.Drawing.Size(16, 16)
      Me.btn_iconcolour_bg.TabIndex = 21
      Me.btn_iconcolour_bg.UseVisualStyleBackColor = True
      '
      'btn_iconcolour_fg
      '
      Me.btn_iconcolour_fg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
      Me.btn_iconcolour_fg.FlatStyle = System.Windows.Forms.FlatStyle.Flat
      Me.btn_iconcolour_fg.Font = New System.Drawing.Font("Courier New", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
      Me.btn_iconcolour_fg.Location = New System.Drawing.Point(103, 102)
      Me.btn_iconcolour_fg.Name = "btn_iconcolour_fg"
      Me.btn_iconcolour_fg.Size = New System.Drawing.Size(16, 16)
      Me.btn_iconcolour_fg.TabIndex = 20
      Me.btn_iconcolour_fg.UseVisualStyleBackColor = True
      '
      'lbl_icon_ba
      '
      Me.lbl_icon_ba.AutoSize = True
      Me.lbl_icon_ba.Location = New System.Drawing.Point(6, 56)
      Me.lbl_icon_ba.Name = "lbl_icon_ba"
      Me.lbl_icon_ba.Size = New System.Drawing.Size(56, 13)
      Me.lbl_icon_ba.TabIndex = 19
      Me.lbl_icon_ba.Text = "On battery"
      '
      'cbo_overlayicon_ba
      '
      Me.cbo_overlayicon_ba.FormattingEnabled = True
      Me.cbo_overlayicon_ba.Items.AddRange(New Object() {"No overlay icon", "Icon: Powersource", "Text: Percent", "Text: Time", "Text: Dischargerate", "Text: Percent + Time", "Text: Percent + Dischargerate", "Text: Time + Dischargerate"})
      Me.cbo_overlayicon_ba.Location = New System.Drawing.Point(9, 72)
      Me.cbo_overlayicon_ba.Name = "cbo_overlayicon_ba"
      Me.cbo_overlayicon_ba.Size = New System.Drawing.Size(183, 21)
      Me.cbo_overlayicon_ba.TabIndex = 17
      '
      'lbl_icon_ac
      '
      Me.lbl_icon_ac.AutoSize = True
      Me.lbl_icon_ac.Location = New System.Drawing.Point(6, 16)
      Me.lbl_icon_ac.Name = "lbl_icon_ac"
      Me.lbl_icon_ac.Size = New System.Drawing.Size(38, 13)
      Me.lbl_icon_ac.TabIndex = 18
      Me.lbl_icon_ac.Text = "On AC"
      '
      'cbo_overlayicon_ac
      '
      Me.cbo_overlayicon_ac.FormattingEnabled = True
      Me.cbo_overlayicon_ac.Items.AddRange(New Object() {"No overlay icon", "Icon: Powersource", "Text: Percent", "Text: Time", "Text: Dischargerate", "Text: Percent + Time", "Text: Percent + Dischargerate", "Text: Time + Dischargerate"})
      Me.cbo_overlayicon_ac.Location = New System.Drawing.Point(9, 32)
      Me.cbo_overlayicon_ac.Name = "cbo_overlayicon_ac"
      Me.cbo_overlayicon_ac.Size = New System.Drawing.Size(183, 21)
      Me.cbo_overlayicon_ac.TabIndex = 16
      '
      'grb_Overlayicon
      '
      Me.grb_Overlayicon.Controls.Add(Me.rdb_Overlaytext)
      Me.grb_Overlayicon.Controls.Add(Me.rdb_Overlayicon)
      Me.grb_Overlayicon.Location = New System.Drawing.Point(6, 6)
      Me.grb_Overlayicon.Name = "grb_Overlayicon"
      Me.grb_Overlayicon.Size = New System.Drawing.Size(198, 64)
      Me.grb_Overlayicon.TabIndex = 5
      Me.grb_Overlayicon.TabStop = False
      Me.grb_Overlayicon.Text = "Overlay icon"
      '
      'rdb_Overlaytext
      '
      Me.rdb_Overlaytext.AutoSize = True
      Me.rdb_Overlaytext.Checked = True
      Me.rdb_Overlaytext.Location = New System.Drawing.Point(6, 19)
      Me.rdb_Overlaytext.Name = "rdb_Overlaytext"
      Me.rdb_Overlaytext.Size = New System.Drawing.Size(123, 17)
      Me.rdb_Overlaytext.TabIndex = 8
      Me.rdb_Overlaytext.TabStop = True
      Me.rdb_Overlaytext.Text = "Dynamic overlayicon"
      Me.rdb_Overlaytext.UseVisualStyleBackColor = True
      '
      'rdb_Overlayicon
      '
      Me.rdb_Overlayicon.AutoSize = True
      Me.rdb_Overlayicon.Location = New System.Drawing.Point(6, 41)
      Me.rdb_Overlayicon.Name = "rdb_Overlayicon"
      Me.rdb_Overlayicon.Size = New System.Drawing.Size(109, 17)
      Me.rdb_Overlayicon.TabIndex = 9
      Me.rdb_Overlayicon.Text = "Static overlayicon"
      Me.rdb_Overlayicon.UseVisualStyleBackColor = True
      '
      'cd_icon_bg
      '
      Me.cd_icon_bg.AnyColor = True
      Me.cd_icon_bg.Color = System.Drawing.Color.Transparent
      Me.cd_icon_bg.FullOpen = True
      '
      'cd_icon_fg
      '
      Me.cd_icon_fg.AnyColor = True
      Me.cd_icon_fg.Color = System.Drawing.Color.Transparent
      Me.cd_icon_fg.FullOpen = True
      '
      'Main
      '
      Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
      Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
      Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
      Me.ClientSize = New System.Drawing.Size(220, 301)
      Me.Controls.Add(Me.Tabs)
      Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
      Me.MaximizeBox = False
      Me.Name = "Main"
      Me.ShowIcon = False
      Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
      Me.Text = "SuperbarMonitor.Battery"
      Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
      CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
      Me.TabAbout.ResumeLayout(False)
      Me.grpContact.ResumeLayout(False)
      Me.grpContact.PerformLayout()
      Me.grpCopyright.ResumeLayout(False)
      Me.grpCopyright.PerformLayout()
      CType(Me.PictureBoxCCLizenz, System.ComponentModel.ISupportInitialize).EndInit()
      Me.TabOptions.ResumeLayout(False)
      Me.gb_general.ResumeLayout(False)
      Me.gb_general.PerformLayout()
      Me.gbOnbatteryactions.ResumeLayout(False)
      Me.gbOnbatteryactions.PerformLayout()
      CType(Me.nud_refreshrate, System.ComponentModel.ISupportInitialize).EndInit()
      Me.gpbBatterylevels.ResumeLayout(False)
      Me.gpbBatterylevels.PerformLayout()
      CType(Me.udbCriticalbatterylevel, System.ComponentModel.ISupportInitialize).EndInit()
      CType(Me.udbLowbatterylevel, System.ComponentModel.ISupportInitialize).EndInit()
      Me.TabBatteryInfo.ResumeLayout(False)
      Me.TabBatteryInfo.PerformLayout()
      Me.gb_status.ResumeLayout(False)
      Me.gb_status.PerformLayout()
      Me.Tabs.ResumeLayout(False)
      Me.TabAppearance.ResumeLayout(False)
      Me.GroupBox2.ResumeLayout(False)
      Me.GroupBox2.PerformLayout()
      Me.grb_Overlayicon.ResumeLayout(False)
      Me.grb_Overlayicon.PerformLayout()
      Me.ResumeLayout(False)

   End Sub
   Friend WithEvents Timer1 As System.Windows.Forms.Timer
   Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
   Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
   Friend WithEvents Label1 As System.Windows.Forms.Label
   Public WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
   Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
   Friend WithEvents Label2 As System.Windows.Forms.Label
   Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
   Friend WithEvents TabAbout As System.Windows.Forms.TabPage
   Friend WithEvents grpContact As System.Windows.Forms.GroupBox
   Friend WithEvents LinkContact As System.Windows.Forms.LinkLabel
   Friend WithEvents grpCopyright As System.Windows.Forms.GroupBox
   Friend WithEvents lblCopyright2 As System.Windows.Forms.Label
   Friend WithEvents lblCopyright1 As System.Windows.Forms.Label
   Friend WithEvents lblVersion As System.Windows.Forms.Label
   Friend WithEvents PictureBoxCCLizenz As System.Windows.Forms.PictureBox
   Friend WithEvents cclizenzlink As System.Windows.Forms.LinkLabel
   Friend WithEvents TabOptions As System.Windows.Forms.TabPage
   Friend WithEvents gbOnbatteryactions As System.Windows.Forms.GroupBox
   Friend WithEvents chbDisableAero As System.Windows.Forms.CheckBox
   Friend WithEvents chbDisableSidebar As System.Windows.Forms.CheckBox
   Friend WithEvents gpbBatterylevels As System.Windows.Forms.GroupBox
   Friend WithEvents rbCustombatterylevels As System.Windows.Forms.RadioButton
   Friend WithEvents rbDefaultbatterylevels As System.Windows.Forms.RadioButton
   Friend WithEvents lblLowbatterylevel As System.Windows.Forms.Label
   Public WithEvents udbCriticalbatterylevel As System.Windows.Forms.NumericUpDown
   Friend WithEvents udbLowbatterylevel As System.Windows.Forms.NumericUpDown
   Friend WithEvents lblCriticalbatterylevel As System.Windows.Forms.Label
   Friend WithEvents TabBatteryInfo As System.Windows.Forms.TabPage
   Friend WithEvents lbltest As System.Windows.Forms.Label
   Friend WithEvents gb_status As System.Windows.Forms.GroupBox
   Friend WithEvents lblBatteryLifePercent1 As System.Windows.Forms.Label
   Friend WithEvents pgbBatteryLifePercent As System.Windows.Forms.ProgressBar
   Friend WithEvents lblPowerSource2 As System.Windows.Forms.Label
   Friend WithEvents lblBatteryLifePercent2 As System.Windows.Forms.Label
   Friend WithEvents lblPowerSource1 As System.Windows.Forms.Label
   Friend WithEvents lblEstimatedTimeRemaining1 As System.Windows.Forms.Label
   Friend WithEvents lblMaxCharge2 As System.Windows.Forms.Label
   Friend WithEvents lblEstimatedTimeRemaining2 As System.Windows.Forms.Label
   Friend WithEvents lblDischargeRate1 As System.Windows.Forms.Label
   Friend WithEvents lblMaxCharge1 As System.Windows.Forms.Label
   Friend WithEvents lblCurrentCharge2 As System.Windows.Forms.Label
   Friend WithEvents lblDischargeRate2 As System.Windows.Forms.Label
   Friend WithEvents lblCurrentCharge1 As System.Windows.Forms.Label
   Friend WithEvents lblPowerPersonality2 As System.Windows.Forms.Label
   Friend WithEvents lblPowerPersonality1 As System.Windows.Forms.Label
   Friend WithEvents lblCriticalCharge1 As System.Windows.Forms.Label
   Friend WithEvents lblCriticalCharge2 As System.Windows.Forms.Label
   Friend WithEvents lblWarningCharge2 As System.Windows.Forms.Label
   Friend WithEvents lblWarningCharge1 As System.Windows.Forms.Label
   Friend WithEvents Tabs As System.Windows.Forms.TabControl
   Friend WithEvents TabAppearance As System.Windows.Forms.TabPage
   Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
   Friend WithEvents grb_Overlayicon As System.Windows.Forms.GroupBox
   Friend WithEvents rdb_Overlaytext As System.Windows.Forms.RadioButton
   Friend WithEvents rdb_Overlayicon As System.Windows.Forms.RadioButton
   Friend WithEvents cbo_overlayicon_ac As System.Windows.Forms.ComboBox
   Friend WithEvents cbo_overlayicon_ba As System.Windows.Forms.ComboBox
   Friend WithEvents lbl_icon_ba As System.Windows.Forms.Label
   Friend WithEvents lbl_icon_ac As System.Windows.Forms.Label
   Friend WithEvents cd_icon_bg As System.Windows.Forms.ColorDialog
   Friend WithEvents btn_iconcolour_bg As System.Windows.Forms.Button
   Friend WithEvents btn_iconcolour_fg As System.Windows.Forms.Button
   Friend WithEvents lbl_color_fg As System.Windows.Forms.Label
   Friend WithEvents lbl_color_bg As System.Windows.Forms.Label
   Friend WithEvents chb_trans_fg As System.Windows.Forms.CheckBox
   Friend WithEvents chb_trans_bg As System.Windows.Forms.CheckBox
   Friend WithEvents cd_icon_fg As System.Windows.Forms.ColorDialog
   Friend WithEvents nud_refreshrate As System.Windows.Forms.NumericUpDown
   Friend WithEvents gb_general As System.Windows.Forms.GroupBox
   Friend WithEvents cbo_autostart As System.Windows.Forms.CheckBox

End Class
