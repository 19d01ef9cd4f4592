// Stand-in for System.Configuration.SettingsPropertyValue.SerializedValue of a setting that has its default
// value. Mono's answers null for it, or an empty string where the value was never read, and its settings
// provider saves that as an empty value: after a restart such a setting comes back empty (an empty Color is
// Color.Empty). Harmony patches load the value first and then answer the default value, as .NET Framework saves it.
using System.Configuration;
using HarmonyLib;

namespace Microsoft.WindowsAPICodePack.Taskbar
{
	static class SettingsPatch
	{
		internal static void Install()
		{
			var harmony = new Harmony("WindowsAPICodePack.Settings");
			harmony.Patch(AccessTools.PropertyGetter(typeof(SettingsPropertyValue), nameof(SettingsPropertyValue.SerializedValue)), new HarmonyMethod(typeof(SettingsPatch), nameof(Load)), new HarmonyMethod(typeof(SettingsPatch), nameof(Default)));
		}

		static void Load(SettingsPropertyValue __instance)
		{
			_ = __instance.PropertyValue;
		}

		static void Default(SettingsPropertyValue __instance, ref object __result)
		{
			if (__instance.UsingDefaultValue)
				__result = __instance.Property.DefaultValue;
		}
	}
}
