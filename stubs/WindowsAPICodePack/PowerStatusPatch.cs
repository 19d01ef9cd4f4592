// Stand-in for Windows' power status behind System.Windows.Forms.SystemInformation.PowerStatus, which
// Mono's Windows Forms does not implement on X11. A Harmony prefix answers it from the power manager's
// battery, and keeps every PowerStatus read live, as Windows does.
using System.Reflection;
using System.Windows.Forms;
using HarmonyLib;

namespace Microsoft.WindowsAPICodePack.ApplicationServices
{
	static class PowerStatusPatch
	{
		static readonly FieldInfo[] Fields = typeof(PowerStatus).GetFields(BindingFlags.Instance | BindingFlags.NonPublic);

		internal static void Install()
		{
			var harmony = new Harmony("WindowsAPICodePack.PowerStatus");
			var driver = typeof(Form).Assembly.GetType("System.Windows.Forms.XplatUIDriver");
			harmony.Patch(AccessTools.PropertyGetter(driver, "PowerStatus"), new HarmonyMethod(typeof(PowerStatusPatch), nameof(Answer)));
			foreach (var property in typeof(PowerStatus).GetProperties())
				harmony.Patch(property.GetGetMethod(), new HarmonyMethod(typeof(PowerStatusPatch), nameof(Refresh)));
		}

		static PowerStatus Current()
		{
			BatteryChargeStatus charge = BatteryChargeStatus.NoSystemBattery;
			int percent = PowerManager.BatteryLifePercent;
			if (PowerManager.IsBatteryPresent)
			{
				charge = percent < 5 ? BatteryChargeStatus.Critical : percent < 33 ? BatteryChargeStatus.Low : percent > 66 ? BatteryChargeStatus.High : 0;
				if (PowerManager.Read(PowerManager.Battery, "status") == "Charging")
					charge |= BatteryChargeStatus.Charging;
			}
			PowerLineStatus line = PowerManager.PowerSource == PowerSource.Battery ? PowerLineStatus.Offline : PowerLineStatus.Online;
			var constructor = typeof(PowerStatus).GetConstructors(BindingFlags.Instance | BindingFlags.NonPublic)[0];
			// BatteryFullLifetime is fixed at -1 here whatever the battery reports, while Windows
			// gives the full lifetime in seconds when it knows it; the line status here is also
			// never Unknown.
			return (PowerStatus)constructor.Invoke(new object[] { charge, -1, percent / 100f, PowerManager.LifeRemaining, line });
		}

		static bool Answer(ref PowerStatus __result)
		{
			__result = Current();
			return false;
		}

		static void Refresh(PowerStatus __instance)
		{
			PowerStatus current = Current();
			foreach (FieldInfo field in Fields)
				field.SetValue(__instance, field.GetValue(current));
		}
	}
}
