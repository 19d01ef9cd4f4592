/* Stand-in for Windows' Sidebar (sidebar.exe), the host program that the Battery monitor
   starts and kills: it waits until it is killed. */
#include <unistd.h>

int main(void)
{
	for (;;)
		pause();
}
