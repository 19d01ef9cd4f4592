/* Stand-in for Windows' user32.dll: only DestroyIcon, which the monitors call after
   Bitmap.GetHicon. Mono's icon handles are not Windows handles, so there is nothing to free. */
int DestroyIcon(void *hIcon)
{
	return 1;
}
