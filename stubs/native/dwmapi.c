/* Stand-in for Windows' dwmapi.dll (desktop composition, "Aero"). There is no compositor to
   switch: it prints the state it is given, as Windows would show it, and keeps it. */
#include <stdio.h>

static int composition = 1;

int DwmEnableComposition(int enable)
{
	composition = enable != 0;
	printf("DwmEnableComposition(%s)\n", composition ? "True" : "False");
	fflush(stdout);
	return 0;
}

int DwmIsCompositionEnabled(int *enabled)
{
	*enabled = composition;
	return 0;
}
