// Stand-in for the Windows API Code Pack's taskbar (Microsoft.WindowsAPICodePack.Taskbar).
// The taskbar is Windows' shell: each call writes one line on standard output, what the taskbar would show.
using System;
using System.Drawing;

namespace Microsoft.WindowsAPICodePack.Taskbar
{
	public enum TaskbarProgressBarState
	{
		NoProgress, Indeterminate, Normal, Error, Paused
	}

	public class TaskbarManager
	{
		static TaskbarManager()
		{
			ApplicationServices.PowerStatusPatch.Install();
			SettingsPatch.Install();
		}

		public static TaskbarManager Instance { get; } = new TaskbarManager();

		public static bool IsPlatformSupported
		{
			get { return true; }
		}

		public TabbedThumbnailManager TabbedThumbnail { get; } = new TabbedThumbnailManager();

		public void SetOverlayIcon(IntPtr windowHandle, Icon icon, string accessibilityText)
		{
			Console.WriteLine("Taskbar: overlay icon {0}x{1} \"{2}\"", icon.Width, icon.Height, accessibilityText);
		}

		public void SetProgressValue(int currentValue, int maximumValue)
		{
			Console.WriteLine("Taskbar: progress {0} of {1}", currentValue, maximumValue);
		}

		public void SetProgressState(TaskbarProgressBarState state)
		{
			Console.WriteLine("Taskbar: progress state {0}", state);
		}
	}

	public class TabbedThumbnailManager
	{
		public void SetThumbnailClip(IntPtr windowHandle, Rectangle clippingRectangle)
		{
			Console.WriteLine("Taskbar: thumbnail clip {0}", clippingRectangle);
		}
	}
}
