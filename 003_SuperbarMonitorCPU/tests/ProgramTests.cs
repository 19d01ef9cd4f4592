/*
 * Starts the built executable through its Main in a new application domain, on a thread of its
 * own, and runs a test's callback inside that domain once a form is open. The callbacks pass their
 * results back as AppDomain data, which the test reads from the returned domain. Each callback
 * closes the form, which lets Main save the settings and return, so that the thread can be joined.
 */
using System;
using System.IO;
using System.Threading;
using System.Windows.Forms;
using Microsoft.Win32;
using SuperbarMonitor.CPU;
using Xunit;

namespace CPUTests
{
	/// <summary>
	/// Runs the program as a user starts it, through its Main, each run in an application domain of
	/// its own, and works its open form from there.
	/// </summary>
	public class ProgramTests
	{
		const string RunKey = "HKEY_CURRENT_USER\\Software\\Microsoft\\Windows\\CurrentVersion\\Run";
		/// <summary>
		/// The executable is expected beside the test assembly.
		/// </summary>
		static readonly string Program = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "SuperbarMonitorCPU.exe");

		static AppDomain RunProgram(CrossAppDomainDelegate work)
		{
			AppDomainSetup setup = AppDomain.CurrentDomain.SetupInformation;
			// The program's own config file is used, so its settings are read and written as in a
			// real run.
			setup.ConfigurationFile = Program + ".config";
			AppDomain domain = AppDomain.CreateDomain("SuperbarMonitorCPU", null, setup);
			var program = new Thread(() => domain.ExecuteAssembly(Program));
			program.Start();
			// Polls up to 100 times at 100 ms, about 10 seconds, for the form count that
			// CountForms stores; before the first count the data is null, which is taken as 0.
			for (int attempt = 0; attempt < 100 && (int)(domain.GetData("forms") ?? 0) == 0; attempt++)
			{
				Thread.Sleep(100);
				domain.DoCallBack(CountForms);
			}
			domain.DoCallBack(work);
			// Main must return within 10 seconds of the callback.
			Assert.True(program.Join(10000));
			return domain;
		}

		static void CountForms()
		{
			AppDomain.CurrentDomain.SetData("forms", Application.OpenForms.Count);
		}

		static void OnForm(Action<Form1> work)
		{
			var form = (Form1)Application.OpenForms[0];
			// The form belongs to the program's thread, so the work and the Close run there
			// through Invoke.
			form.Invoke((MethodInvoker)delegate
			{
				work(form);
				form.Close();
			});
		}

		static void ToggleAutostart()
		{
			OnForm(form =>
			{
				form.cbo_autostart.Checked = true;
				// The Run value must hold the quoted path of the executable; the default "absent"
				// shows whether the value was deleted on uncheck.
				AppDomain.CurrentDomain.SetData("checked", Registry.GetValue(RunKey, "SuperbarMonitorCPU", null));
				form.cbo_autostart.Checked = false;
				AppDomain.CurrentDomain.SetData("unchecked", Registry.GetValue(RunKey, "SuperbarMonitorCPU", "absent"));
			});
		}

		[Fact]
		public void AutostartWritesAndDeletesTheRunValue()
		{
			AppDomain program = RunProgram(ToggleAutostart);
			Assert.Equal("\"" + Program + "\"", program.GetData("checked"));
			Assert.Equal("absent", program.GetData("unchecked"));
		}

		static void ChangeSettings()
		{
			OnForm(form =>
			{
				form.cbo_overlayicon.SelectedIndex = 2;
				form.chb_trans_bg.Checked = false;
			});
		}

		static void ReadSettings()
		{
			OnForm(form =>
			{
				AppDomain.CurrentDomain.SetData("shown", form.cbo_overlayicon.SelectedIndex + " " + form.chb_trans_bg.Checked + " " + form.btn_iconcolour_fg.BackColor.Name);
				// Reset restores the default settings and saves them, so later runs start from the
				// defaults.
				My.MySettingsProperty.Settings.Reset();
			});
		}

		[Fact]
		public void SettingsAreKeptAcrossARestart()
		{
			RunProgram(ChangeSettings);
			// The second run must show what the first one changed: choice 2, the transparent
			// background off, and the foreground button still Black.
			Assert.Equal("2 False Black", RunProgram(ReadSettings).GetData("shown"));
		}
	}
}
