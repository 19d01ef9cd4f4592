using System;
using System.Drawing;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Windows.Forms;

namespace SuperbarMonitor.CPU
{
	[global::Microsoft.VisualBasic.CompilerServices.DesignerGenerated()]
	public class Form1 : global::System.Windows.Forms.Form
	{

        public Form1()
        {
            Load += Form1_Load;
            TBM = Microsoft.WindowsAPICodePack.Taskbar.TaskbarManager.Instance;
            InitializeComponent();
        }

        //Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
        [global::System.Diagnostics.DebuggerNonUserCode()]
		protected override void Dispose(bool disposing)
		{
			try {
				if (disposing && components != null) {
					components.Dispose();
				}
			} finally {
				base.Dispose(disposing);
			}
		}
		//Wird vom Windows Form-Designer benötigt.
		private System.ComponentModel.IContainer components;

		private System.Windows.Forms.Timer _Timer1;
		private System.Windows.Forms.Label _Label1;
		private System.Windows.Forms.TabControl _Tabs;
		private System.Windows.Forms.TabPage _TabBatteryInfo;
		private System.Windows.Forms.Label _lbltest;
		private System.Windows.Forms.GroupBox _gb_status;
		private System.Windows.Forms.ProgressBar _pbmaster;
		private System.Windows.Forms.Label _lblcpu;
		private System.Windows.Forms.TrackBar _tbinterval;
		private System.Windows.Forms.Label _lblCPUload;
		private System.Windows.Forms.Label _lblPowerPersonality2;
		private System.Windows.Forms.Label _lblPowerPersonality1;
		private System.Windows.Forms.TabPage _TabOptions;
		private System.Windows.Forms.GroupBox _GroupBox2;
		private System.Windows.Forms.CheckBox _chb_trans_bg;
		private System.Windows.Forms.CheckBox _chb_trans_fg;
		private System.Windows.Forms.Label _lbl_color_bg;
		private System.Windows.Forms.Label _lbl_color_fg;
		private System.Windows.Forms.Button _btn_iconcolour_bg;
		private System.Windows.Forms.Button _btn_iconcolour_fg;
		private System.Windows.Forms.ComboBox _cbo_overlayicon;
		private System.Windows.Forms.GroupBox _gb_general;
		private System.Windows.Forms.CheckBox _cbo_autostart;
		private System.Windows.Forms.TabPage _TabAbout;
		private System.Windows.Forms.GroupBox _grpContact;
		private System.Windows.Forms.LinkLabel _LinkContact;
		private System.Windows.Forms.GroupBox _grpCopyright;
		private System.Windows.Forms.PictureBox _PictureBoxCCLizenz;
		private System.Windows.Forms.Label _lblCopyright1;
		private System.Windows.Forms.Label _lblVersion;
		private System.Windows.Forms.ColorDialog _cd_icon_bg;
		private System.Windows.Forms.ColorDialog _cd_icon_fg;
		private System.Windows.Forms.Label _Label2;
		private System.Windows.Forms.GroupBox _gpbBatterylevels;
		private System.Windows.Forms.Label _lblLowbatterylevel;
		private System.Windows.Forms.NumericUpDown _udbcriticalcpu;
		private System.Windows.Forms.NumericUpDown _udbhighcpu;
		private System.Windows.Forms.Label _lblCriticalbatterylevel;

		//Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
		//Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
		//Das Bearbeiten mit dem Code-Editor ist nicht möglich.
		[global::System.Diagnostics.DebuggerStepThrough()]
		private void InitializeComponent()
		{
            components = new System.ComponentModel.Container();
            System.ComponentModel.ComponentResourceManager resources = new System.ComponentModel.ComponentResourceManager(typeof(Form1));
            Timer1 = new System.Windows.Forms.Timer(components);
            Label1 = new System.Windows.Forms.Label();
            Tabs = new System.Windows.Forms.TabControl();
            TabBatteryInfo = new System.Windows.Forms.TabPage();
            lbltest = new System.Windows.Forms.Label();
            gb_status = new System.Windows.Forms.GroupBox();
            Label2 = new System.Windows.Forms.Label();
            pbmaster = new System.Windows.Forms.ProgressBar();
            lblcpu = new System.Windows.Forms.Label();
            tbinterval = new System.Windows.Forms.TrackBar();
            lblCPUload = new System.Windows.Forms.Label();
            lblPowerPersonality2 = new System.Windows.Forms.Label();
            lblPowerPersonality1 = new System.Windows.Forms.Label();
            TabOptions = new System.Windows.Forms.TabPage();
            gpbBatterylevels = new System.Windows.Forms.GroupBox();
            lblLowbatterylevel = new System.Windows.Forms.Label();
            udbcriticalcpu = new System.Windows.Forms.NumericUpDown();
            udbhighcpu = new System.Windows.Forms.NumericUpDown();
            lblCriticalbatterylevel = new System.Windows.Forms.Label();
            GroupBox2 = new System.Windows.Forms.GroupBox();
            chb_trans_bg = new System.Windows.Forms.CheckBox();
            chb_trans_fg = new System.Windows.Forms.CheckBox();
            lbl_color_bg = new System.Windows.Forms.Label();
            lbl_color_fg = new System.Windows.Forms.Label();
            btn_iconcolour_bg = new System.Windows.Forms.Button();
            btn_iconcolour_fg = new System.Windows.Forms.Button();
            cbo_overlayicon = new System.Windows.Forms.ComboBox();
            gb_general = new System.Windows.Forms.GroupBox();
            cbo_autostart = new System.Windows.Forms.CheckBox();
            TabAbout = new System.Windows.Forms.TabPage();
            grpContact = new System.Windows.Forms.GroupBox();
            LinkContact = new System.Windows.Forms.LinkLabel();
            grpCopyright = new System.Windows.Forms.GroupBox();
            PictureBoxCCLizenz = new System.Windows.Forms.PictureBox();
            lblCopyright1 = new System.Windows.Forms.Label();
            lblVersion = new System.Windows.Forms.Label();
            cd_icon_bg = new System.Windows.Forms.ColorDialog();
            cd_icon_fg = new System.Windows.Forms.ColorDialog();
            Tabs.SuspendLayout();
            TabBatteryInfo.SuspendLayout();
            gb_status.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)tbinterval).BeginInit();
            TabOptions.SuspendLayout();
            gpbBatterylevels.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)udbcriticalcpu).BeginInit();
            ((System.ComponentModel.ISupportInitialize)udbhighcpu).BeginInit();
            GroupBox2.SuspendLayout();
            gb_general.SuspendLayout();
            TabAbout.SuspendLayout();
            grpContact.SuspendLayout();
            grpCopyright.SuspendLayout();
            ((System.ComponentModel.ISupportInitialize)PictureBoxCCLizenz).BeginInit();
            SuspendLayout();
            // 
            // Timer1
            // 
            Timer1.Enabled = true;
            // 
            // Label1
            // 
            Label1.AutoSize = true;
            Label1.Location = new System.Drawing.Point(113, 81);
            Label1.Name = "Label1";
            Label1.Size = new System.Drawing.Size(39, 13);
            Label1.TabIndex = 0;
            Label1.Text = "Label1";
            // 
            // Tabs
            // 
            Tabs.Controls.Add(TabBatteryInfo);
            Tabs.Controls.Add(TabOptions);
            Tabs.Controls.Add(TabAbout);
            Tabs.Location = new System.Drawing.Point(1, 2);
            Tabs.Name = "Tabs";
            Tabs.SelectedIndex = 0;
            Tabs.Size = new System.Drawing.Size(218, 260);
            Tabs.TabIndex = 10;
            // 
            // TabBatteryInfo
            // 
            TabBatteryInfo.BackColor = System.Drawing.Color.White;
            TabBatteryInfo.Controls.Add(lbltest);
            TabBatteryInfo.Controls.Add(gb_status);
            TabBatteryInfo.Controls.Add(lblPowerPersonality2);
            TabBatteryInfo.Controls.Add(lblPowerPersonality1);
            TabBatteryInfo.Location = new System.Drawing.Point(4, 22);
            TabBatteryInfo.Name = "TabBatteryInfo";
            TabBatteryInfo.Padding = new System.Windows.Forms.Padding(3);
            TabBatteryInfo.Size = new System.Drawing.Size(210, 234);
            TabBatteryInfo.TabIndex = 0;
            TabBatteryInfo.Text = "Status";
            TabBatteryInfo.UseVisualStyleBackColor = true;
            // 
            // lbltest
            // 
            lbltest.AutoSize = true;
            lbltest.Location = new System.Drawing.Point(12, 320);
            lbltest.Name = "lbltest";
            lbltest.Size = new System.Drawing.Size(24, 13);
            lbltest.TabIndex = 23;
            lbltest.Text = "test";
            // 
            // gb_status
            // 
            gb_status.Controls.Add(Label2);
            gb_status.Controls.Add(pbmaster);
            gb_status.Controls.Add(Label1);
            gb_status.Controls.Add(lblcpu);
            gb_status.Controls.Add(tbinterval);
            gb_status.Controls.Add(lblCPUload);
            gb_status.Location = new System.Drawing.Point(6, 6);
            gb_status.Name = "gb_status";
            gb_status.Size = new System.Drawing.Size(198, 148);
            gb_status.TabIndex = 8;
            gb_status.TabStop = false;
            gb_status.Text = "CPU Monitor";
            // 
            // Label2
            // 
            Label2.AutoSize = true;
            Label2.Location = new System.Drawing.Point(6, 81);
            Label2.Name = "Label2";
            Label2.Size = new System.Drawing.Size(82, 13);
            Label2.TabIndex = 27;
            Label2.Text = "Update interval:";
            // 
            // pbmaster
            // 
            pbmaster.Location = new System.Drawing.Point(6, 43);
            pbmaster.Name = "pbmaster";
            pbmaster.Size = new System.Drawing.Size(181, 16);
            pbmaster.Style = System.Windows.Forms.ProgressBarStyle.Continuous;
            pbmaster.TabIndex = 1;
            // 
            // lblcpu
            // 
            lblcpu.AutoSize = true;
            lblcpu.Location = new System.Drawing.Point(113, 27);
            lblcpu.Name = "lblcpu";
            lblcpu.Size = new System.Drawing.Size(52, 13);
            lblcpu.TabIndex = 11;
            lblcpu.Text = "CPU load";
            // 
            // tbinterval
            // 
            tbinterval.BackColor = System.Drawing.SystemColors.ButtonHighlight;
            tbinterval.LargeChange = 1;
            tbinterval.Location = new System.Drawing.Point(6, 97);
            tbinterval.Maximum = 20;
            tbinterval.Minimum = 1;
            tbinterval.Name = "tbinterval";
            tbinterval.Size = new System.Drawing.Size(181, 45);
            tbinterval.TabIndex = 10;
            tbinterval.TickStyle = System.Windows.Forms.TickStyle.Both;
            tbinterval.Value = 4;
            // 
            // lblCPUload
            // 
            lblCPUload.AutoSize = true;
            lblCPUload.Location = new System.Drawing.Point(3, 27);
            lblCPUload.Name = "lblCPUload";
            lblCPUload.Size = new System.Drawing.Size(55, 13);
            lblCPUload.TabIndex = 26;
            lblCPUload.Text = "CPU load:";
            // 
            // lblPowerPersonality2
            // 
            lblPowerPersonality2.AutoSize = true;
            lblPowerPersonality2.Location = new System.Drawing.Point(9, 307);
            lblPowerPersonality2.Name = "lblPowerPersonality2";
            lblPowerPersonality2.Size = new System.Drawing.Size(88, 13);
            lblPowerPersonality2.TabIndex = 22;
            lblPowerPersonality2.Text = "PowerPersonality";
            // 
            // lblPowerPersonality1
            // 
            lblPowerPersonality1.AutoSize = true;
            lblPowerPersonality1.Location = new System.Drawing.Point(9, 285);
            lblPowerPersonality1.Name = "lblPowerPersonality1";
            lblPowerPersonality1.Size = new System.Drawing.Size(91, 13);
            lblPowerPersonality1.TabIndex = 21;
            lblPowerPersonality1.Text = "PowerPersonality:";
            // 
            // TabOptions
            // 
            TabOptions.BackColor = System.Drawing.Color.White;
            TabOptions.Controls.Add(gpbBatterylevels);
            TabOptions.Controls.Add(GroupBox2);
            TabOptions.Controls.Add(gb_general);
            TabOptions.Location = new System.Drawing.Point(4, 22);
            TabOptions.Name = "TabOptions";
            TabOptions.Padding = new System.Windows.Forms.Padding(3);
            TabOptions.Size = new System.Drawing.Size(210, 234);
            TabOptions.TabIndex = 1;
            TabOptions.Text = "Options";
            TabOptions.UseVisualStyleBackColor = true;
            // 
            // gpbBatterylevels
            // 
            gpbBatterylevels.Controls.Add(lblLowbatterylevel);
            gpbBatterylevels.Controls.Add(udbcriticalcpu);
            gpbBatterylevels.Controls.Add(udbhighcpu);
            gpbBatterylevels.Controls.Add(lblCriticalbatterylevel);
            gpbBatterylevels.Location = new System.Drawing.Point(6, 160);
            gpbBatterylevels.Name = "gpbBatterylevels";
            gpbBatterylevels.Size = new System.Drawing.Size(198, 69);
            gpbBatterylevels.TabIndex = 16;
            gpbBatterylevels.TabStop = false;
            gpbBatterylevels.Text = "CPU levels";
            // 
            // lblLowbatterylevel
            // 
            lblLowbatterylevel.AutoSize = true;
            lblLowbatterylevel.Location = new System.Drawing.Point(5, 16);
            lblLowbatterylevel.Name = "lblLowbatterylevel";
            lblLowbatterylevel.Size = new System.Drawing.Size(96, 13);
            lblLowbatterylevel.TabIndex = 7;
            lblLowbatterylevel.Text = "High CPU level (%)";
            // 
            // udbcriticalcpu
            // 
            udbcriticalcpu.Location = new System.Drawing.Point(126, 40);
            udbcriticalcpu.Name = "udbcriticalcpu";
            udbcriticalcpu.Size = new System.Drawing.Size(44, 20);
            udbcriticalcpu.TabIndex = 10;
            udbcriticalcpu.Value = new decimal(new int[] { 90, 0, 0, 0 });
            // 
            // udbhighcpu
            // 
            udbhighcpu.Location = new System.Drawing.Point(126, 14);
            udbhighcpu.Name = "udbhighcpu";
            udbhighcpu.Size = new System.Drawing.Size(44, 20);
            udbhighcpu.TabIndex = 9;
            udbhighcpu.Value = new decimal(new int[] { 75, 0, 0, 0 });
            // 
            // lblCriticalbatterylevel
            // 
            lblCriticalbatterylevel.AutoSize = true;
            lblCriticalbatterylevel.Location = new System.Drawing.Point(5, 42);
            lblCriticalbatterylevel.Name = "lblCriticalbatterylevel";
            lblCriticalbatterylevel.Size = new System.Drawing.Size(105, 13);
            lblCriticalbatterylevel.TabIndex = 8;
            lblCriticalbatterylevel.Text = "Critical CPU level (%)";
            // 
            // GroupBox2
            // 
            GroupBox2.Controls.Add(chb_trans_bg);
            GroupBox2.Controls.Add(chb_trans_fg);
            GroupBox2.Controls.Add(lbl_color_bg);
            GroupBox2.Controls.Add(lbl_color_fg);
            GroupBox2.Controls.Add(btn_iconcolour_bg);
            GroupBox2.Controls.Add(btn_iconcolour_fg);
            GroupBox2.Controls.Add(cbo_overlayicon);
            GroupBox2.Location = new System.Drawing.Point(6, 60);
            GroupBox2.Name = "GroupBox2";
            GroupBox2.Size = new System.Drawing.Size(198, 94);
            GroupBox2.TabIndex = 15;
            GroupBox2.TabStop = false;
            GroupBox2.Text = "Overlay icon";
            // 
            // chb_trans_bg
            // 
            chb_trans_bg.AutoSize = true;
            chb_trans_bg.FlatStyle = System.Windows.Forms.FlatStyle.System;
            chb_trans_bg.Location = new System.Drawing.Point(125, 72);
            chb_trans_bg.Name = "chb_trans_bg";
            chb_trans_bg.Size = new System.Drawing.Size(70, 18);
            chb_trans_bg.TabIndex = 24;
            chb_trans_bg.Text = "no color";
            chb_trans_bg.UseVisualStyleBackColor = true;
            // 
            // chb_trans_fg
            // 
            chb_trans_fg.AutoSize = true;
            chb_trans_fg.FlatStyle = System.Windows.Forms.FlatStyle.System;
            chb_trans_fg.Location = new System.Drawing.Point(125, 55);
            chb_trans_fg.Name = "chb_trans_fg";
            chb_trans_fg.Size = new System.Drawing.Size(70, 18);
            chb_trans_fg.TabIndex = 23;
            chb_trans_fg.Text = "no color";
            chb_trans_fg.UseVisualStyleBackColor = true;
            // 
            // lbl_color_bg
            // 
            lbl_color_bg.AutoSize = true;
            lbl_color_bg.Location = new System.Drawing.Point(6, 74);
            lbl_color_bg.Name = "lbl_color_bg";
            lbl_color_bg.Size = new System.Drawing.Size(91, 13);
            lbl_color_bg.TabIndex = 22;
            lbl_color_bg.Text = "Background color";
            // 
            // lbl_color_fg
            // 
            lbl_color_fg.AutoSize = true;
            lbl_color_fg.Location = new System.Drawing.Point(6, 55);
            lbl_color_fg.Name = "lbl_color_fg";
            lbl_color_fg.Size = new System.Drawing.Size(54, 13);
            lbl_color_fg.TabIndex = 6;
            lbl_color_fg.Text = "Text color";
            // 
            // btn_iconcolour_bg
            // 
            btn_iconcolour_bg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None;
            btn_iconcolour_bg.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            btn_iconcolour_bg.Location = new System.Drawing.Point(103, 72);
            btn_iconcolour_bg.Name = "btn_iconcolour_bg";
            btn_iconcolour_bg.Size = new System.Drawing.Size(16, 16);
            btn_iconcolour_bg.TabIndex = 21;
            btn_iconcolour_bg.UseVisualStyleBackColor = true;
            // 
            // btn_iconcolour_fg
            // 
            btn_iconcolour_fg.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None;
            btn_iconcolour_fg.FlatStyle = System.Windows.Forms.FlatStyle.Flat;
            btn_iconcolour_fg.Font = new System.Drawing.Font("Courier New", 6F, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            btn_iconcolour_fg.Location = new System.Drawing.Point(103, 55);
            btn_iconcolour_fg.Name = "btn_iconcolour_fg";
            btn_iconcolour_fg.Size = new System.Drawing.Size(16, 16);
            btn_iconcolour_fg.TabIndex = 20;
            btn_iconcolour_fg.UseVisualStyleBackColor = true;
            // 
            // cbo_overlayicon
            // 
            cbo_overlayicon.FormattingEnabled = true;
            cbo_overlayicon.Items.AddRange(new object[] { "No overlay icon", "Icon: CPU", "Text: Percent" });
            cbo_overlayicon.Location = new System.Drawing.Point(6, 19);
            cbo_overlayicon.Name = "cbo_overlayicon";
            cbo_overlayicon.Size = new System.Drawing.Size(183, 21);
            cbo_overlayicon.TabIndex = 16;
            // 
            // gb_general
            // 
            gb_general.Controls.Add(cbo_autostart);
            gb_general.Location = new System.Drawing.Point(6, 6);
            gb_general.Name = "gb_general";
            gb_general.Size = new System.Drawing.Size(198, 48);
            gb_general.TabIndex = 14;
            gb_general.TabStop = false;
            gb_general.Text = "General";
            // 
            // cbo_autostart
            // 
            cbo_autostart.AutoSize = true;
            cbo_autostart.FlatStyle = System.Windows.Forms.FlatStyle.System;
            cbo_autostart.Location = new System.Drawing.Point(6, 19);
            cbo_autostart.Name = "cbo_autostart";
            cbo_autostart.Size = new System.Drawing.Size(146, 18);
            cbo_autostart.TabIndex = 0;
            cbo_autostart.Text = " Autostart with Windows";
            cbo_autostart.UseVisualStyleBackColor = true;
            // 
            // TabAbout
            // 
            TabAbout.BackColor = System.Drawing.Color.White;
            TabAbout.Controls.Add(grpContact);
            TabAbout.Controls.Add(grpCopyright);
            TabAbout.Location = new System.Drawing.Point(4, 22);
            TabAbout.Name = "TabAbout";
            TabAbout.Padding = new System.Windows.Forms.Padding(3);
            TabAbout.Size = new System.Drawing.Size(210, 234);
            TabAbout.TabIndex = 2;
            TabAbout.Text = "About";
            TabAbout.UseVisualStyleBackColor = true;
            // 
            // grpContact
            // 
            grpContact.Controls.Add(LinkContact);
            grpContact.Location = new System.Drawing.Point(6, 114);
            grpContact.Name = "grpContact";
            grpContact.Size = new System.Drawing.Size(198, 40);
            grpContact.TabIndex = 9;
            grpContact.TabStop = false;
            grpContact.Text = "Contact";
            // 
            // LinkContact
            // 
            LinkContact.AutoSize = true;
            LinkContact.Location = new System.Drawing.Point(6, 16);
            LinkContact.Name = "LinkContact";
            LinkContact.Size = new System.Drawing.Size(100, 13);
            LinkContact.TabIndex = 0;
            LinkContact.TabStop = true;
            LinkContact.Text = "monitor-tools.example";
            // 
            // grpCopyright
            // 
            grpCopyright.Controls.Add(PictureBoxCCLizenz);
            grpCopyright.Controls.Add(lblCopyright1);
            grpCopyright.Controls.Add(lblVersion);
            grpCopyright.Location = new System.Drawing.Point(6, 6);
            grpCopyright.Name = "grpCopyright";
            grpCopyright.Size = new System.Drawing.Size(198, 102);
            grpCopyright.TabIndex = 8;
            grpCopyright.TabStop = false;
            grpCopyright.Text = "Copyright";
            // 
            // PictureBoxCCLizenz
            // 
            PictureBoxCCLizenz.Image = (System.Drawing.Image)resources.GetObject("PictureBoxCCLizenz.Image");
            PictureBoxCCLizenz.Location = new System.Drawing.Point(53, 65);
            PictureBoxCCLizenz.Name = "PictureBoxCCLizenz";
            PictureBoxCCLizenz.Size = new System.Drawing.Size(88, 31);
            PictureBoxCCLizenz.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize;
            PictureBoxCCLizenz.TabIndex = 7;
            PictureBoxCCLizenz.TabStop = false;
            // 
            // lblCopyright1
            // 
            lblCopyright1.AutoSize = true;
            lblCopyright1.Location = new System.Drawing.Point(6, 38);
            lblCopyright1.Name = "lblCopyright1";
            lblCopyright1.Size = new System.Drawing.Size(181, 13);
            lblCopyright1.TabIndex = 6;
            lblCopyright1.Text = "All rights reserved to Jonas Keller";
            // 
            // lblVersion
            // 
            lblVersion.AutoSize = true;
            lblVersion.Font = new System.Drawing.Font("Microsoft Sans Serif", 8.25F, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, ((byte)(0)));
            lblVersion.Location = new System.Drawing.Point(6, 16);
            lblVersion.Name = "lblVersion";
            lblVersion.Size = new System.Drawing.Size(58, 13);
            lblVersion.TabIndex = 5;
            lblVersion.Text = "sbm.CPU";
            lblVersion.TextAlign = System.Drawing.ContentAlignment.MiddleCenter;
            // 
            // cd_icon_bg
            // 
            cd_icon_bg.AnyColor = true;
            cd_icon_bg.Color = System.Drawing.Color.White;
            cd_icon_bg.FullOpen = true;
            // 
            // cd_icon_fg
            // 
            cd_icon_fg.AnyColor = true;
            cd_icon_fg.FullOpen = true;
            // 
            // Form1
            // 
            AutoScaleDimensions = new System.Drawing.SizeF(6F, 13F);
            AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font;
            BackgroundImageLayout = System.Windows.Forms.ImageLayout.None;
            ClientSize = new System.Drawing.Size(220, 264);
            Controls.Add(Tabs);
            FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog;
            Icon = (System.Drawing.Icon)resources.GetObject("$this.Icon");
            MaximizeBox = false;
            Name = "Form1";
            ShowIcon = false;
            StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen;
            Text = "SuperbarMonitor.CPU";
            WindowState = System.Windows.Forms.FormWindowState.Minimized;
            Tabs.ResumeLayout(false);
            TabBatteryInfo.ResumeLayout(false);
            TabBatteryInfo.PerformLayout();
            gb_status.ResumeLayout(false);
            gb_status.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)tbinterval).EndInit();
            TabOptions.ResumeLayout(false);
            gpbBatterylevels.ResumeLayout(false);
            gpbBatterylevels.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)udbcriticalcpu).EndInit();
            ((System.ComponentModel.ISupportInitialize)udbhighcpu).EndInit();
            GroupBox2.ResumeLayout(false);
            GroupBox2.PerformLayout();
            gb_general.ResumeLayout(false);
            gb_general.PerformLayout();
            TabAbout.ResumeLayout(false);
            grpContact.ResumeLayout(false);
            grpContact.PerformLayout();
            grpCopyright.ResumeLayout(false);
            grpCopyright.PerformLayout();
            ((System.ComponentModel.ISupportInitialize)PictureBoxCCLizenz).EndInit();
            ResumeLayout(false);

        }
        internal virtual System.Windows.Forms.Timer Timer1
		{
			[global::System.Diagnostics.DebuggerNonUserCode()]
			get { return _Timer1; }
			[global::System.Diagnostics.DebuggerNonUserCode()]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler eventHandler = Timer1_Tick;
				if (_Timer1 != null) {
					_Timer1.Tick -= eventHandler;
				}
				_Timer1 = value;
				if (_Timer1 != null) {
					_Timer1.Tick += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.Label Label1
		{
			[global::System.Diagnostics.DebuggerNonUserCode()]
			get { return _Label1; }
			[global::System.Diagnostics.DebuggerNonUserCode()]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label1 = value; }
		}

		internal virtual System.Windows.Forms.TabControl Tabs
		{
			[global::System.Diagnostics.DebuggerNonUserCode()]
			get { return _Tabs; }
			[global::System.Diagnostics.DebuggerNonUserCode()]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Tabs = value; }
		}

		internal virtual System.Windows.Forms.TabPage TabBatteryInfo
		{
			[global::System.Diagnostics.DebuggerNonUserCode()]
			get { return _TabBatteryInfo; }
			[global::System.Diagnostics.DebuggerNonUserCode()]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _TabBatteryInfo = value; }
		}

		internal virtual System.Windows.Forms.Label lbltest
		{
			[global::System.Diagnostics.DebuggerNonUserCode()]
			get { return _lbltest; }
			[global::System.Diagnostics.DebuggerNonUserCode()]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _lbltest = value; }
		}

		internal virtual System.Windows.Forms.GroupBox gb_status
		{
			[global::System.Diagnostics.DebuggerNonUserCode()]
			get { return _gb_status; }
			[global::System.Diagnostics.DebuggerNonUserCode()]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _gb_status = value; }
		}

		internal virtual System.Windows.Forms.ProgressBar pbmaster
		{
			[global::System.Diagnostics.DebuggerNonUserCode()]
			get { return _pbmaster; }
			[global::System.Diagnostics.DebuggerNonUserCode()]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _pbmaster = value; }
		}

		private System.Windows.Forms.Label lblcpu
		{
			[global::System.Diagnostics.DebuggerNonUserCode()]
			get { return _lblcpu; }
			[global::System.Diagnostics.DebuggerNonUserCode()]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _lblcpu = value; }
		}

		private System.Windows.Forms.TrackBar tbinterval
		{
			[global::System.Diagnostics.DebuggerNonUserCode()]
			get { return _tbinterval; }
			[global::System.Diagnostics.DebuggerNonUserCode()]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler eventHandler = tbinterval_Scroll;
				if (_tbinterval != null) {
					_tbinterval.Scroll -= eventHandler;
				}
				_tbinterval = value;
				if (_tbinterval != null) {
					_tbinterval.Scroll += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.Label lblCPUload
		{
			[global::System.Diagnostics.DebuggerNonUserCode()]
			get { return _lblCPUload; }
			[global::System.Diagnostics.DebuggerNonUserCode()]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _lblCPUload = value; }
		}

		internal virtual System.Windows.Forms.Label lblPowerPersonality2
		{
			[global::System.Diagnostics.DebuggerNonUserCode()]
			get { return _lblPowerPersonality2; }
			[global::System.Diagnostics.DebuggerNonUserCode()]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _lblPowerPersonality2 = value; }
		}

		internal virtual System.Windows.Forms.Label lblPowerPersonality1
		{
			[global::System.Diagnostics.DebuggerNonUserCode()]
			get { return _lblPowerPersonality1; }
			[global::System.Diagnostics.DebuggerNonUserCode()]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _lblPowerPersonality1 = value; }
		}

		internal virtual System.Windows.Forms.TabPage TabOptions
		{
			[global::System.Diagnostics.DebuggerNonUserCode()]
			get { return _TabOptions; }
			[global::System.Diagnostics.DebuggerNonUserCode()]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _TabOptions = value; }
		}

		internal virtual System.Windows.Forms.GroupBox GroupBox2
		{
			[global::System.Diagnostics.DebuggerNonUserCode()]
			get { return _GroupBox2; }
			[global::System.Diagnostics.DebuggerNonUserCode()]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _GroupBox2 = value; }
		}

		internal virtual System.Windows.Forms.CheckBox chb_trans_bg
		{
			[global::System.Diagnostics.DebuggerNonUserCode()]
			get { return _chb_trans_bg; }
			[global::System.Diagnostics.DebuggerNonUserCode()]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler eventHandler = chb_trans_bg_CheckedChanged;
				if (_chb_trans_bg != null) {
					_chb_trans_bg.CheckedChanged -= eventHandler;
				}
				_chb_trans_bg = value;
				if (_chb_trans_bg != null) {
					_chb_trans_bg.CheckedChanged += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.CheckBox chb_trans_fg
		{
			[global::System.Diagnostics.DebuggerNonUserCode()]
			get { return _chb_trans_fg; }
			[global::System.Diagnostics.DebuggerNonUserCode()]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler eventHandler = chb_trans_fg_CheckedChanged;
				if (_chb_trans_fg != null) {
					_chb_trans_fg.CheckedChanged -= eventHandler;
				}
				_chb_trans_fg = value;
				if (_chb_trans_fg != null) {
					_chb_trans_fg.CheckedChanged += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.Label lbl_color_bg
		{
			[global::System.Diagnostics.DebuggerNonUserCode()]
			get { return _lbl_color_bg; }
			[global::System.Diagnostics.DebuggerNonUserCode()]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _lbl_color_bg = value; }
		}

		internal virtual System.Windows.Forms.Label lbl_color_fg
		{
			[global::System.Diagnostics.DebuggerNonUserCode()]
			get { return _lbl_color_fg; }
			[global::System.Diagnostics.DebuggerNonUserCode()]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _lbl_color_fg = value; }
		}

		internal virtual System.Windows.Forms.Button btn_iconcolour_bg
		{
			[global::System.Diagnostics.DebuggerNonUserCode()]
			get { return _btn_iconcolour_bg; }
			[global::System.Diagnostics.DebuggerNonUserCode()]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler eventHandler = btn_iconcolour_bg_Click;
				if (_btn_iconcolour_bg != null) {
					_btn_iconcolour_bg.Click -= eventHandler;
				}
				_btn_iconcolour_bg = value;
				if (_btn_iconcolour_bg != null) {
					_btn_iconcolour_bg.Click += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.Button btn_iconcolour_fg
		{
			[global::System.Diagnostics.DebuggerNonUserCode()]
			get { return _btn_iconcolour_fg; }
			[global::System.Diagnostics.DebuggerNonUserCode()]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler eventHandler = btn_iconcolour_fg_Click;
				if (_btn_iconcolour_fg != null) {
					_btn_iconcolour_fg.Click -= eventHandler;
				}
				_btn_iconcolour_fg = value;
				if (_btn_iconcolour_fg != null) {
					_btn_iconcolour_fg.Click += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.ComboBox cbo_overlayicon
		{
			[global::System.Diagnostics.DebuggerNonUserCode()]
			get { return _cbo_overlayicon; }
			[global::System.Diagnostics.DebuggerNonUserCode()]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler eventHandler = cbo_overlayicon_SelectedIndexChanged;
				if (_cbo_overlayicon != null) {
					_cbo_overlayicon.SelectedIndexChanged -= eventHandler;
				}
				_cbo_overlayicon = value;
				if (_cbo_overlayicon != null) {
					_cbo_overlayicon.SelectedIndexChanged += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.GroupBox gb_general
		{
			[global::System.Diagnostics.DebuggerNonUserCode()]
			get { return _gb_general; }
			[global::System.Diagnostics.DebuggerNonUserCode()]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _gb_general = value; }
		}

		internal virtual System.Windows.Forms.CheckBox cbo_autostart
		{
			[global::System.Diagnostics.DebuggerNonUserCode()]
			get { return _cbo_autostart; }
			[global::System.Diagnostics.DebuggerNonUserCode()]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler eventHandler = cbo_autostart_CheckedChanged;
				if (_cbo_autostart != null) {
					_cbo_autostart.CheckedChanged -= eventHandler;
				}
				_cbo_autostart = value;
				if (_cbo_autostart != null) {
					_cbo_autostart.CheckedChanged += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.TabPage TabAbout
		{
			[global::System.Diagnostics.DebuggerNonUserCode()]
			get { return _TabAbout; }
			[global::System.Diagnostics.DebuggerNonUserCode()]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _TabAbout = value; }
		}

		internal virtual System.Windows.Forms.GroupBox grpContact
		{
			[global::System.Diagnostics.DebuggerNonUserCode()]
			get { return _grpContact; }
			[global::System.Diagnostics.DebuggerNonUserCode()]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _grpContact = value; }
		}

		internal virtual System.Windows.Forms.LinkLabel LinkContact
		{
			[global::System.Diagnostics.DebuggerNonUserCode()]
			get { return _LinkContact; }
			[global::System.Diagnostics.DebuggerNonUserCode()]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				LinkLabelLinkClickedEventHandler linkLabelLinkClickedEventHandler = LinkContact_LinkClicked;
				if (_LinkContact != null) {
					_LinkContact.LinkClicked -= linkLabelLinkClickedEventHandler;
				}
				_LinkContact = value;
				if (_LinkContact != null) {
					_LinkContact.LinkClicked += linkLabelLinkClickedEventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.GroupBox grpCopyright
		{
			[global::System.Diagnostics.DebuggerNonUserCode()]
			get { return _grpCopyright; }
			[global::System.Diagnostics.DebuggerNonUserCode()]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _grpCopyright = value; }
		}

		internal virtual System.Windows.Forms.PictureBox PictureBoxCCLizenz
		{
			[global::System.Diagnostics.DebuggerNonUserCode()]
			get { return _PictureBoxCCLizenz; }
			[global::System.Diagnostics.DebuggerNonUserCode()]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler eventHandler = PictureBoxCCLizenz_Click;
				if (_PictureBoxCCLizenz != null) {
					_PictureBoxCCLizenz.Click -= eventHandler;
				}
				_PictureBoxCCLizenz = value;
				if (_PictureBoxCCLizenz != null) {
					_PictureBoxCCLizenz.Click += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.Label lblCopyright1
		{
			[global::System.Diagnostics.DebuggerNonUserCode()]
			get { return _lblCopyright1; }
			[global::System.Diagnostics.DebuggerNonUserCode()]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _lblCopyright1 = value; }
		}

		internal virtual System.Windows.Forms.Label lblVersion
		{
			[global::System.Diagnostics.DebuggerNonUserCode()]
			get { return _lblVersion; }
			[global::System.Diagnostics.DebuggerNonUserCode()]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _lblVersion = value; }
		}

		internal virtual System.Windows.Forms.ColorDialog cd_icon_bg
		{
			[global::System.Diagnostics.DebuggerNonUserCode()]
			get { return _cd_icon_bg; }
			[global::System.Diagnostics.DebuggerNonUserCode()]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _cd_icon_bg = value; }
		}

		internal virtual System.Windows.Forms.ColorDialog cd_icon_fg
		{
			[global::System.Diagnostics.DebuggerNonUserCode()]
			get { return _cd_icon_fg; }
			[global::System.Diagnostics.DebuggerNonUserCode()]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _cd_icon_fg = value; }
		}

		internal virtual System.Windows.Forms.Label Label2
		{
			[global::System.Diagnostics.DebuggerNonUserCode()]
			get { return _Label2; }
			[global::System.Diagnostics.DebuggerNonUserCode()]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _Label2 = value; }
		}

		internal virtual System.Windows.Forms.GroupBox gpbBatterylevels
		{
			[global::System.Diagnostics.DebuggerNonUserCode()]
			get { return _gpbBatterylevels; }
			[global::System.Diagnostics.DebuggerNonUserCode()]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _gpbBatterylevels = value; }
		}

		internal virtual System.Windows.Forms.Label lblLowbatterylevel
		{
			[global::System.Diagnostics.DebuggerNonUserCode()]
			get { return _lblLowbatterylevel; }
			[global::System.Diagnostics.DebuggerNonUserCode()]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _lblLowbatterylevel = value; }
		}

		public virtual System.Windows.Forms.NumericUpDown udbcriticalcpu
		{
			[global::System.Diagnostics.DebuggerNonUserCode()]
			get { return _udbcriticalcpu; }
			[global::System.Diagnostics.DebuggerNonUserCode()]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler eventHandler = udbcriticalcpu_ValueChanged;
				if (_udbcriticalcpu != null) {
					_udbcriticalcpu.Click -= eventHandler;
				}
				_udbcriticalcpu = value;
				if (_udbcriticalcpu != null) {
					_udbcriticalcpu.Click += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.NumericUpDown udbhighcpu
		{
			[global::System.Diagnostics.DebuggerNonUserCode()]
			get { return _udbhighcpu; }
			[global::System.Diagnostics.DebuggerNonUserCode()]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set {
				EventHandler eventHandler = udbhighcpu_ValueChanged;
				if (_udbhighcpu != null) {
					_udbhighcpu.Click -= eventHandler;
				}
				_udbhighcpu = value;
				if (_udbhighcpu != null) {
					_udbhighcpu.Click += eventHandler;
				}
			}
		}

		internal virtual System.Windows.Forms.Label lblCriticalbatterylevel
		{
			[global::System.Diagnostics.DebuggerNonUserCode()]
			get { return _lblCriticalbatterylevel; }
			[global::System.Diagnostics.DebuggerNonUserCode()]
			[MethodImpl(MethodImplOptions.Synchronized)]
			set { _lblCriticalbatterylevel = value; }
		}

		#region weitere Methoden

		private void GetCpuLoad()
		{
			float cpuload = perfCounter.NextValue();
			int loadInt;
			if (cpuload >= 0)
			{
				loadInt = (int) Math.Round(cpuload);
				lblcpu.Text = Convert.ToString(loadInt) + " %";
			}
			else
			{
				loadInt = 0;
				lblcpu.Text = "n/a";
			}
			pbmaster.Value = loadInt;
		}

		private System.Drawing.Color color_bg;
		private System.Drawing.Color color_fg;
		private Microsoft.WindowsAPICodePack.Taskbar.TaskbarManager TBM;
		private System.Diagnostics.PerformanceCounter perfCounter;

		private void Form1_Load(object sender, EventArgs e)
		{
			perfCounter = new System.Diagnostics.PerformanceCounter();
			perfCounter.CategoryName = "Processor";
			perfCounter.CounterName = "% Processor Time";
			perfCounter.InstanceName = "_Total";
			GetSettings();
			tbMaster_Scroll();
			License();
			TaskBarIcon(null, null);
			Overlayicon(null, null);
			udbhighcpu.Click += TaskBarIcon;
			udbcriticalcpu.Click += TaskBarIcon;
			udbhighcpu.ValueChanged += udbhighcpu_ValueChanged;
			udbcriticalcpu.ValueChanged += udbcriticalcpu_ValueChanged;
		}

		private void GetSettings()
		{
			cbo_autostart.Checked = My.MySettingsProperty.Settings.cbo_autostart;
			cbo_overlayicon.SelectedIndex = My.MySettingsProperty.Settings.cbo_overlayicon;
			cd_icon_bg.Color = My.MySettingsProperty.Settings.color_bg;
			cd_icon_fg.Color = My.MySettingsProperty.Settings.color_fg;
			color_bg = My.MySettingsProperty.Settings.color_bg;
			color_fg = My.MySettingsProperty.Settings.color_fg;
			btn_iconcolour_bg.BackColor = My.MySettingsProperty.Settings.color_bg;
			btn_iconcolour_fg.BackColor = My.MySettingsProperty.Settings.color_fg;
			chb_trans_bg.Checked = My.MySettingsProperty.Settings.chb_trans_bg;
			chb_trans_fg.Checked = My.MySettingsProperty.Settings.chb_trans_fg;
			udbhighcpu.Value = My.MySettingsProperty.Settings.udbhighcpu;
			udbcriticalcpu.Value = My.MySettingsProperty.Settings.udbcriticalcpu;
			tbinterval.Value = Convert.ToInt32(My.MySettingsProperty.Settings.tbinterval);
			Label1.Text = Convert.ToString(tbinterval.Value);
		}

		#endregion

		private void Timer1_Tick(object sender, EventArgs e)
		{
			GetCpuLoad();
			TaskBarIcon(null, null);
			Overlayicon(null, null);
		}

		private void tbMaster_Scroll()
		{
			Timer1.Interval = tbinterval.Value * 250;
			Label1.Text = Convert.ToString(Timer1.Interval / 1000d) + " sec";
			My.MySettingsProperty.Settings.tbinterval = Convert.ToString(tbinterval.Value);
		}

		public void TaskBarIcon(object sender, EventArgs e)
		{
			if (Microsoft.WindowsAPICodePack.Taskbar.TaskbarManager.IsPlatformSupported) {
				TBM.TabbedThumbnail.SetThumbnailClip(this.Handle, new System.Drawing.Rectangle(10, 54, 200, 110));
				TBM.SetProgressValue(pbmaster.Value, 100);
				if (this.pbmaster.Value < this.udbhighcpu.Value && this.pbmaster.Value < this.udbcriticalcpu.Value) {
					TBM.SetProgressState(Microsoft.WindowsAPICodePack.Taskbar.TaskbarProgressBarState.Normal);
				} else if (this.pbmaster.Value >= this.udbhighcpu.Value && this.pbmaster.Value <= this.udbcriticalcpu.Value) {
					TBM.SetProgressState(Microsoft.WindowsAPICodePack.Taskbar.TaskbarProgressBarState.Paused);
				} else if (this.pbmaster.Value >= this.udbcriticalcpu.Value && this.pbmaster.Value >= this.udbhighcpu.Value) {
					TBM.SetProgressState(Microsoft.WindowsAPICodePack.Taskbar.TaskbarProgressBarState.Error);
				}
			}
		}

		private void cbo_overlayicon_SelectedIndexChanged(object sender, EventArgs e)
		{
			My.MySettingsProperty.Settings.cbo_overlayicon = cbo_overlayicon.SelectedIndex;
			Overlayicon(null, null);
		}

		private void chb_trans_bg_CheckedChanged(object sender, EventArgs e)
		{
			if (!chb_trans_bg.Checked) {
				color_bg = cd_icon_bg.Color;
			} else if (chb_trans_bg.Checked) {
				color_bg = System.Drawing.Color.Transparent;
			}
			My.MySettingsProperty.Settings.color_bg = color_bg;
			My.MySettingsProperty.Settings.chb_trans_bg = chb_trans_bg.Checked;
			btn_iconcolour_bg.BackColor = color_bg;
			Overlayicon(null, null);
		}

		private void chb_trans_fg_CheckedChanged(object sender, EventArgs e)
		{
			if (!chb_trans_fg.Checked) {
				color_fg = cd_icon_fg.Color;
			} else if (chb_trans_fg.Checked) {
				color_fg = System.Drawing.Color.Transparent;
			}
			My.MySettingsProperty.Settings.color_fg = color_fg;
			My.MySettingsProperty.Settings.chb_trans_fg = chb_trans_fg.Checked;
			btn_iconcolour_fg.BackColor = color_fg;
			Overlayicon(null, null);
		}

		private void btn_iconcolour_bg_Click(object sender, EventArgs e)
		{
			if (cd_icon_bg.ShowDialog() == System.Windows.Forms.DialogResult.OK & !chb_trans_bg.Checked) {
				color_bg = cd_icon_bg.Color;
			} else if (chb_trans_bg.Checked) {
				color_bg = System.Drawing.Color.Transparent;
			}
			My.MySettingsProperty.Settings.color_bg = color_bg;
			btn_iconcolour_bg.BackColor = color_bg;
			Overlayicon(null, null);
		}

		private void btn_iconcolour_fg_Click(object sender, EventArgs e)
		{
			if (cd_icon_fg.ShowDialog() == System.Windows.Forms.DialogResult.OK & !chb_trans_fg.Checked) {
				color_fg = cd_icon_fg.Color;
			} else if (chb_trans_fg.Checked) {
				color_fg = System.Drawing.Color.Transparent;
			}
			My.MySettingsProperty.Settings.color_fg = color_fg;
			btn_iconcolour_fg.BackColor = color_fg;
			Overlayicon(null, null);
		}

		[DllImport("user32", CharSet = CharSet.Ansi, SetLastError = true, ExactSpelling = true)]
		private static extern bool DestroyIcon(IntPtr hIcon);

		public void Overlayicon(object sender, EventArgs e)
		{
			switch (cbo_overlayicon.SelectedIndex) {
				case 0:
					icon_No_overlay_icon();
					break;
				case 1:
					Icon_cpu();
					break;
				case 2:
					icon_percent();
					break;
			}
		}

		private void Icon_cpu()
		{
			TBM.SetOverlayIcon(this.Handle, My.Resources.Resources.cpu5, "cpu");
			object IconSize = My.MyProject.Computer.Registry.GetValue("HKEY_CURRENT_USER\\Software\\Microsoft\\Windows\\CurrentVersion\\Explorer\\Advanced", "TaskbarSmallIcons", null);
			if (global::Microsoft.VisualBasic.CompilerServices.Operators.ConditionalCompareObjectEqual(IconSize, 1, false)) {
				ShowIcon = true;
				Icon = My.Resources.Resources.cpu5;
			} else {
				ShowIcon = true;
				Icon = My.Resources.Resources.programm;
			}
		}

		private void icon_No_overlay_icon()
		{
			Bitmap bitmap = new Bitmap(16, 16);
			Graphics graphics = Graphics.FromImage(bitmap);
			graphics.FillRectangle(Brushes.Transparent, new Rectangle(0, 0, 16, 16));
			IntPtr thumbIconHandle = bitmap.GetHicon();
			Icon overlayIcon = (Icon)Icon.FromHandle(thumbIconHandle).Clone();
			DestroyIcon(thumbIconHandle);
			graphics.Dispose();
			bitmap.Dispose();
			TBM.SetOverlayIcon(this.Handle, overlayIcon, "OverlayText");
			object IconSize = My.MyProject.Computer.Registry.GetValue("HKEY_CURRENT_USER\\Software\\Microsoft\\Windows\\CurrentVersion\\Explorer\\Advanced", "TaskbarSmallIcons", null);
			if (global::Microsoft.VisualBasic.CompilerServices.Operators.ConditionalCompareObjectEqual(IconSize, 1, false)) {
				ShowIcon = true;
				Icon = overlayIcon;
			} else {
				ShowIcon = true;
				Icon = My.Resources.Resources.programm;
				overlayIcon.Dispose();
			}
		}

		private void icon_percent()
		{
			Bitmap bitmap = new Bitmap(16, 16);
			Graphics graphics = Graphics.FromImage(bitmap);
			graphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.SingleBitPerPixelGridFit;
			SolidBrush myBrush = new SolidBrush(color_bg);
			graphics.FillRectangle(myBrush, new Rectangle(0, 0, 16, 16));
			SolidBrush fgBrush = new SolidBrush(color_fg);
			System.Drawing.Font font = new System.Drawing.Font("Courier", 9, FontStyle.Regular, GraphicsUnit.Pixel);
			if (pbmaster.Value < 100) {
				graphics.DrawString(pbmaster.Value.ToString(), font, fgBrush, 1f, -3f);
			} else {
				graphics.DrawString(pbmaster.Value.ToString(), font, fgBrush, -1f, -3f);
			}
			graphics.DrawString("%", font, fgBrush, 2f, 6f);
			IntPtr thumbIconHandle = bitmap.GetHicon();
			Icon overlayIcon = (Icon)Icon.FromHandle(thumbIconHandle).Clone();
			DestroyIcon(thumbIconHandle);
			font.Dispose();
			fgBrush.Dispose();
			myBrush.Dispose();
			graphics.Dispose();
			bitmap.Dispose();
			TBM.SetOverlayIcon(this.Handle, overlayIcon, "OverlayText");
			object IconSize = My.MyProject.Computer.Registry.GetValue("HKEY_CURRENT_USER\\Software\\Microsoft\\Windows\\CurrentVersion\\Explorer\\Advanced", "TaskbarSmallIcons", null);
			if (global::Microsoft.VisualBasic.CompilerServices.Operators.ConditionalCompareObjectEqual(IconSize, 1, false)) {
				ShowIcon = true;
				Icon = overlayIcon;
			} else {
				ShowIcon = true;
				Icon = My.Resources.Resources.programm;
				overlayIcon.Dispose();
			}
		}

		private Icon ConvertBitmap2Icon(Bitmap Bitmap)
		{
			IntPtr thumbIconHandle = Bitmap.GetHicon();
			Icon bitmapIcon = (Icon)Icon.FromHandle(thumbIconHandle).Clone();
			DestroyIcon(thumbIconHandle);
			return bitmapIcon;
		}

		private void AddCurrentKey(string name, string path)
		{
			Microsoft.Win32.RegistryKey rk = My.MyProject.Computer.Registry.CurrentUser.CreateSubKey("Software\\Microsoft\\Windows\\CurrentVersion\\Run");
			rk.SetValue(My.MyProject.Application.Info.ProductName, "\"" + System.Reflection.Assembly.GetEntryAssembly().Location + "\"");
			rk.Close();
		}

		private void RemoveCurrentKey(string name)
		{
			Microsoft.Win32.RegistryKey rk = My.MyProject.Computer.Registry.CurrentUser.CreateSubKey("Software\\Microsoft\\Windows\\CurrentVersion\\Run");
			rk.DeleteValue(My.MyProject.Application.Info.ProductName, false);
			rk.Close();
		}

		private void cbo_autostart_CheckedChanged(object sender, EventArgs e)
		{
			if (cbo_autostart.Checked) {
				AddCurrentKey(My.MyProject.Application.Info.AssemblyName, System.Reflection.Assembly.GetEntryAssembly().Location);
				My.MySettingsProperty.Settings.cbo_autostart = true;
			} else {
				RemoveCurrentKey(My.MyProject.Application.Info.AssemblyName);
				My.MySettingsProperty.Settings.cbo_autostart = false;
			}
		}

		private void License()
		{
			string version = My.MyProject.Application.Info.Version.ToString();
			string shortverion = version.Substring(0, 3);
			lblVersion.Text = "SuperbarMonitor.CPU " + shortverion;
		}

		private void PictureBoxCCLizenz_Click(object sender, EventArgs e)
		{
			System.Diagnostics.Process.Start("http://creativecommons.org/licenses/by-nc-nd/3.0/");
		}

		private void LinkContact_LinkClicked(object sender, LinkLabelLinkClickedEventArgs e)
		{
			System.Diagnostics.Process.Start("http://monitor-tools.example");
		}

		private void udbhighcpu_ValueChanged(object sender, EventArgs e)
		{
			if (udbhighcpu.Value > udbcriticalcpu.Value) {
				if (udbcriticalcpu.Value == 0) {
					udbhighcpu.Value = udbcriticalcpu.Value;
				} else {
					udbhighcpu.Value = udbcriticalcpu.Value - 1;
				}
			}
			My.MySettingsProperty.Settings.udbhighcpu = udbhighcpu.Value;
		}

		private void udbcriticalcpu_ValueChanged(object sender, EventArgs e)
		{
			My.MySettingsProperty.Settings.udbcriticalcpu = udbcriticalcpu.Value;
			if (udbhighcpu.Value > udbcriticalcpu.Value) {
				if (udbcriticalcpu.Value == 0) {
					udbhighcpu.Value = udbcriticalcpu.Value;
				} else {
					udbhighcpu.Value = udbcriticalcpu.Value - 1;
				}
			}
			My.MySettingsProperty.Settings.udbhighcpu = udbhighcpu.Value;
		}

		private void tbinterval_Scroll(object sender, EventArgs e)
		{
			tbMaster_Scroll();
		}
	}
}
