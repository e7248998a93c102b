/* Stand-in for uxtheme.dll's IsThemeActive (Windows visual styles), built into libuxtheme.so
   beside the program: no Windows theme is ever active under X11. */
int IsThemeActive(void)
{
    return 0;
}
