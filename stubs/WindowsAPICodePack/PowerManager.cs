// Stand-in for the Windows API Code Pack's power manager (Microsoft.WindowsAPICodePack.ApplicationServices).
// The battery is a device: it is read from Linux's power-supply class folder, /sys/class/power_supply,
// or from the folder that the environment variable POWER_SUPPLY_DIR names.
using System;
using System.IO;
using System.Linq;

namespace Microsoft.WindowsAPICodePack.ApplicationServices
{
	public enum PowerSource
	{
		AC, Battery
	}

	public class BatteryState
	{
		// Charges in mWh; the rate in mW, negative while discharging.
		public int CurrentCharge { get; internal set; }
		public int MaxCharge { get; internal set; }
		public int DischargeRate { get; internal set; }
	}

	public static class PowerManager
	{
		// The stand-in raises none of these events; the monitors' timers refresh everything.
#pragma warning disable 67
		public static event EventHandler PowerSourceChanged;
		public static event EventHandler BatteryLifePercentChanged;
		public static event EventHandler IsMonitorOnChanged;
#pragma warning restore 67

		static string[] Supplies(string type)
		{
			string folder = Environment.GetEnvironmentVariable("POWER_SUPPLY_DIR") ?? "/sys/class/power_supply";
			if (!Directory.Exists(folder))
				return new string[0];
			return Directory.GetDirectories(folder).Where(supply => Read(supply, "type") == type).OrderBy(supply => supply).ToArray();
		}

		internal static string Read(string supply, string name)
		{
			string file = Path.Combine(supply, name);
			return File.Exists(file) ? File.ReadAllText(file).Trim() : "";
		}

		static long Number(string supply, string name)
		{
			long value;
			return long.TryParse(Read(supply, name), out value) ? value : 0;
		}

		internal static string Battery
		{
			get { return Supplies("Battery").FirstOrDefault(); }
		}

		public static bool IsBatteryPresent
		{
			get { return Battery != null; }
		}

		public static PowerSource PowerSource
		{
			get
			{
				bool online = Supplies("Mains").Any(mains => Read(mains, "online") == "1");
				return IsBatteryPresent && !online ? PowerSource.Battery : PowerSource.AC;
			}
		}

		public static int BatteryLifePercent
		{
			get { return IsBatteryPresent ? (int)Number(Battery, "capacity") : 0; }
		}

		public static BatteryState GetCurrentBatteryState()
		{
			string battery = Battery;
			if (battery == null)
				throw new InvalidOperationException("No battery is present.");
			long rate = Number(battery, "power_now") / 1000;
			return new BatteryState
			{
				CurrentCharge = (int)(Number(battery, "energy_now") / 1000),
				MaxCharge = (int)(Number(battery, "energy_full") / 1000),
				DischargeRate = (int)(Read(battery, "status") == "Discharging" ? -rate : rate)
			};
		}

		// Seconds left at the present rate while discharging, else -1 (no estimate).
		internal static int LifeRemaining
		{
			get
			{
				string battery = Battery;
				long power = battery == null ? 0 : Number(battery, "power_now");
				if (battery == null || Read(battery, "status") != "Discharging" || power <= 0)
					return -1;
				return (int)(Number(battery, "energy_now") * 3600 / power);
			}
		}
	}
}
