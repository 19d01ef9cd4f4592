/*
 * Checks the CPU form's behaviour through its controls: the settings restored at start, the load
 * shown on each timer tick, the taskbar progress state chosen from the load, the high level kept
 * under the critical one, and the timer interval set by the track bar. Each test sets any settings
 * it needs before Start, then reads controls, settings and the taskbar's printed lines.
 */
using System.Drawing;
using System.Linq;
using System.Text.RegularExpressions;
using System.Windows.Forms;
using Xunit;

namespace CPUTests
{
	public class Form1Tests : Form1Test
	{
		[Fact]
		public void StartShowsTheTabsAndVersionAndRestoresTheSettings()
		{
			// These are set before Start so the new form loads them; tbinterval is stored as a
			// string, yet the track bar must show the number 8.
			My.MySettingsProperty.Settings.cbo_overlayicon = 2;
			My.MySettingsProperty.Settings.udbhighcpu = 60;
			My.MySettingsProperty.Settings.tbinterval = "8";
			Start();
			Assert.Equal(new[] { "Status", "Options", "About" }, Form.Tabs.TabPages.Cast<TabPage>().Select(page => page.Text));
			Assert.Equal("SuperbarMonitor.CPU 1.0", Form.lblVersion.Text);
			Assert.Equal(2, Form.cbo_overlayicon.SelectedIndex);
			Assert.Equal(60, Form.udbhighcpu.Value);
			Assert.Equal(8, Find<TrackBar>("tbinterval").Value);
		}

		[Fact]
		public void EachTickShowsTheCpuLoad()
		{
			Start();
			// Calling the protected OnTick runs one refresh at once, without waiting for the
			// timer's interval.
			Raise(Form.Timer1, "OnTick");
			Match load = Regex.Match(Find<Label>("lblcpu").Text, "^([0-9]+) %$");
			Assert.True(load.Success, Find<Label>("lblcpu").Text);
			// The label's percentage must equal the progress bar's value, and the taskbar must get
			// that same value out of 100.
			Assert.Equal(int.Parse(load.Groups[1].Value), Form.pbmaster.Value);
			Assert.Equal("Taskbar: progress " + Form.pbmaster.Value + " of 100", Shown("Taskbar: progress " + Form.pbmaster.Value));
		}

		[Theory]
		[InlineData(50, "Normal")]
		[InlineData(80, "Paused")]
		[InlineData(95, "Error")]
		public void HighAndCriticalLevelsDecideTheProgressState(int load, string state)
		{
			Start();
			Form.pbmaster.Value = load;
			// The handler is called directly with null sender and arguments, so it must not depend
			// on either.
			Form.TaskBarIcon(null, null);
			Assert.Equal("Taskbar: progress " + load + " of 100", Shown("Taskbar: progress " + load));
			Assert.Equal("Taskbar: progress state " + state, Shown("Taskbar: progress state"));
		}

		[Fact]
		public void HighLevelIsKeptBelowTheCriticalLevelAndBothAreSaved()
		{
			Start();
			// Setting 95 must leave 89, and the setting must change at once, with no save.
			Form.udbhighcpu.Value = 95;
			Assert.Equal(89, Form.udbhighcpu.Value);
			Assert.Equal(89, My.MySettingsProperty.Settings.udbhighcpu);
			// Lowering the critical level to 0 must pull the high level down to 0 as well.
			Form.udbcriticalcpu.Value = 0;
			Assert.Equal(0, Form.udbhighcpu.Value);
			Assert.Equal(0, My.MySettingsProperty.Settings.udbhighcpu);
			Assert.Equal(0, My.MySettingsProperty.Settings.udbcriticalcpu);
		}

		[Fact]
		public void UpdateIntervalFollowsTheTrackBar()
		{
			Start();
			Assert.Equal("1 sec", Form.Label1.Text);
			TrackBar interval = Find<TrackBar>("tbinterval");
			// Setting Value does not raise Scroll, so OnScroll is raised by hand: position 6 must
			// give 1500 ms, shown as "1.5 sec", and store "6".
			interval.Value = 6;
			Raise(interval, "OnScroll");
			Assert.Equal(1500, Form.Timer1.Interval);
			Assert.Equal("1.5 sec", Form.Label1.Text);
			Assert.Equal("6", My.MySettingsProperty.Settings.tbinterval);
		}
	}
}
