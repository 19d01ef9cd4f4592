/* Stand-in for Windows' dwmapi.dll (desktop composition, "Aero"). There is no compositor to
   switch: it prints the state it is given, as Windows would show it. */
#include <stdio.h>

int DwmEnableComposition(int enable)
{
	printf("DwmEnableComposition(%s)\n", enable ? "True" : "False");
	fflush(stdout);
	return 0;
}
