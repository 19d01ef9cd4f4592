/*
 * Runs the main form until it closes, then saves the user settings.
 */
using System;
using System.Windows.Forms;

namespace SuperbarMonitor.CPU
{
	static class Program
	{
		[STAThread]
		static void Main()
		{
			Application.Run(new Form1());
			My.MySettingsProperty.Settings.Save();
		}
	}
}
