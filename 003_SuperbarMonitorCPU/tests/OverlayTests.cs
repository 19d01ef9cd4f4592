/*
 * Checks the overlay icon drawn for each overlay choice and for the colour settings, by comparing
 * the form's icon pixel by pixel with a 16x16 bitmap drawn here with the same text, font and
 * positions. The constructor sets TaskbarSmallIcons to 1 before any form starts, and Dispose
 * deletes that value again before the base class closes the form.
 */
using System.Drawing;
using System.Drawing.Text;
using System.Linq;
using System.Windows.Forms;
using Microsoft.Win32;
using Xunit;

namespace CPUTests
{
	/// <summary>
	/// With small taskbar buttons (TaskbarSmallIcons = 1) the drawn overlay icon also becomes the
	/// form's icon, where the test compares it with the text drawn where the icon should show it.
	/// </summary>
	public class OverlayTests : Form1Test
	{
		public OverlayTests()
		{
			// The constructor runs before each test, so every form here starts with small taskbar
			// buttons.
			Registry.SetValue(Advanced, "TaskbarSmallIcons", 1);
		}

		public override void Dispose()
		{
			// The key is opened writable so that the value can be deleted.
			Registry.CurrentUser.OpenSubKey("Software\\Microsoft\\Windows\\CurrentVersion\\Explorer\\Advanced", true).DeleteValue("TaskbarSmallIcons");
			base.Dispose();
		}

		/// <summary>
		/// The texts come in threes (text, x, y): "45", 1, -3, "%", 2, 6 draws 45 at (1, -3) and %
		/// under it at (2, 6). Single-bit grid-fit text has no anti-aliasing, so the pixels can
		/// match exactly.
		/// </summary>
		static Bitmap Drawn(Color background, params object[] texts)
		{
			var icon = new Bitmap(16, 16);
			using (Graphics graphic = Graphics.FromImage(icon))
			{
				graphic.TextRenderingHint = TextRenderingHint.SingleBitPerPixelGridFit;
				graphic.FillRectangle(new SolidBrush(background), new Rectangle(0, 0, 16, 16));
				for (int i = 0; i < texts.Length; i += 3)
					graphic.DrawString((string)texts[i], new Font("Courier", 9, FontStyle.Regular, GraphicsUnit.Pixel), Brushes.Black, (int)texts[i + 1], (int)texts[i + 2]);
			}
			return icon;
		}

		static int[] Pixels(Bitmap icon)
		{
			// Reads the 256 pixels row by row, so i = 17 is x 1, y 1.
			return Enumerable.Range(0, 256).Select(i => icon.GetPixel(i % 16, i / 16).ToArgb()).ToArray();
		}

		[Fact]
		public void EachChoiceSetsItsOverlayIcon()
		{
			Start();
			Form.pbmaster.Value = 45;
			Form.cbo_overlayicon.SelectedIndex = 2;
			Assert.Equal(Pixels(Drawn(Color.Transparent, "45", 1, -3, "%", 2, 6)), Pixels(Form.Icon.ToBitmap()));
			Form.pbmaster.Value = 100;
			Form.Overlayicon(null, null);
			// Three digits start at x -1 instead of 1 so that "100" fits in the 16 pixels.
			Assert.Equal(Pixels(Drawn(Color.Transparent, "100", -1, -3, "%", 2, 6)), Pixels(Form.Icon.ToBitmap()));
			Form.cbo_overlayicon.SelectedIndex = 0;
			// Choice 0 must give an empty, fully transparent icon.
			Assert.Equal(Pixels(Drawn(Color.Transparent)), Pixels(Form.Icon.ToBitmap()));
			Form.cbo_overlayicon.SelectedIndex = 1;
			// Choice 1 can only be checked through the taskbar's line: a 16x16 icon with the text
			// "cpu".
			Assert.Equal("Taskbar: overlay icon 16x16 \"cpu\"", Shown("Taskbar: overlay"));
		}

		[Fact]
		public void ColourButtonsAndNoColorBoxesSetTheIconColours()
		{
			Start();
			Form.pbmaster.Value = 45;
			Form.cbo_overlayicon.SelectedIndex = 2;
			Form.Tabs.SelectedTab = Form.TabOptions;
			// The transparent background is turned off and the dialog is preset to blue, so
			// answering OK picks blue.
			Form.chb_trans_bg.Checked = false;
			Form.cd_icon_bg.Color = Color.Blue;
			// PerformClick blocks while the modal colour dialog is open, but this timer still
			// ticks in its message loop; it finds the dialog, disposes itself so that it answers
			// only once, and closes the dialog with OK.
			var answer = new Timer { Interval = 100, Enabled = true };
			answer.Tick += delegate
			{
				Form dialog = Application.OpenForms.Cast<Form>().FirstOrDefault(open => open.Modal);
				if (dialog != null)
				{
					answer.Dispose();
					dialog.DialogResult = DialogResult.OK;
				}
			};
			Form.btn_iconcolour_bg.PerformClick();
			Assert.Equal(Color.Blue, My.MySettingsProperty.Settings.color_bg);
			Assert.Equal(Color.Blue, Form.btn_iconcolour_bg.BackColor);
			Assert.Equal(Pixels(Drawn(Color.Blue, "45", 1, -3, "%", 2, 6)), Pixels(Form.Icon.ToBitmap()));
			// With a transparent foreground the text vanishes, so the icon must equal a plain blue
			// square.
			Form.chb_trans_fg.Checked = true;
			Assert.Equal(Color.Transparent, My.MySettingsProperty.Settings.color_fg);
			Assert.True(My.MySettingsProperty.Settings.chb_trans_fg);
			Assert.Equal(Pixels(Drawn(Color.Blue)), Pixels(Form.Icon.ToBitmap()));
		}
	}
}
