using System;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Windows.Forms;
using SuperbarMonitor.CPU;
using Xunit;

[assembly: CollectionBehavior(DisableTestParallelization = true)]

namespace CPUTests
{
	/// <summary>
	/// Shows the CPU monitor's form as the program does, with the registry and the settings in the
	/// home that tests.runsettings gives the tests.
	/// </summary>
	public abstract class Form1Test : IDisposable
	{
		protected const string Advanced = "HKEY_CURRENT_USER\\Software\\Microsoft\\Windows\\CurrentVersion\\Explorer\\Advanced";
		readonly StringWriter taskbar = new StringWriter();
		readonly TextWriter output = Console.Out;
		protected Form1 Form;

		protected Form1Test()
		{
			My.MySettingsProperty.Settings.Reload();
			Console.SetOut(taskbar);
		}

		protected void Start()
		{
			Form = new Form1();
			Form.Show();
			Application.DoEvents();
		}

		/// <summary>Raises a control's or component's event as a user or the timer would.</summary>
		protected static void Raise(object source, string onEvent)
		{
			source.GetType().GetMethod(onEvent, BindingFlags.Instance | BindingFlags.NonPublic, null, new[] { typeof(EventArgs) }, null).Invoke(source, new object[] { EventArgs.Empty });
		}

		protected T Find<T>(string name) where T : Control
		{
			return (T)Form.Controls.Find(name, true).Single();
		}

		/// <summary>The last line that the taskbar stand-in printed with this start.</summary>
		protected string Shown(string start)
		{
			return taskbar.ToString().Split(new[] { Environment.NewLine }, StringSplitOptions.RemoveEmptyEntries).LastOrDefault(line => line.StartsWith(start));
		}

		public virtual void Dispose()
		{
			Form?.Close();
			Console.SetOut(output);
		}
	}
}
