/* Stand-in for the Windows entry points that IconManager and Uninstaller declare and Mono lacks:
 * user32 SystemParametersInfoA (icon spacings only) and shlwapi PathCompactPath.
 * Built by win32.vbproj with gcc into libwin32stub.so beside each exe that needs it; each App.config maps:
 *   <dllmap dll="user32.dll"><dllentry dll="libwin32stub.so" name="SystemParametersInfoA" target="SystemParametersInfoA"/></dllmap>
 *   <dllmap dll="shlwapi.dll" target="libwin32stub.so"/>
 */

/* SPI_ICONHORIZONTALSPACING (13) and SPI_ICONVERTICALSPACING (24): a call with a new value in uiParam
 * keeps it, a call with uiParam 0 writes the kept one to *pvParam. Both start at 75. */
static int spacing[2] = { 75, 75 };

int SystemParametersInfoA(unsigned int uiAction, unsigned int uiParam, int *pvParam, unsigned int fWinIni)
{
    int i;
    if (uiAction == 13) i = 0;
    else if (uiAction == 24) i = 1;
    else return 0;
    if (uiParam) spacing[i] = (int)uiParam;
    else if (pvParam) *pvParam = spacing[i];
    return 1;
}

/* No font metrics to shorten the path by: it stays as it is. */
int PathCompactPath(void *hDC, char *lpszPath, unsigned int dx)
{
    return 1;
}
