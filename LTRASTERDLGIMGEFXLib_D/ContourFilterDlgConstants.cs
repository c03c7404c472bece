/*
 * Twelve single-bit options for the contour-filter dialog, from 0x1 to 0x800, combined by OR.
 */
namespace LTRASTERDLGIMGEFXLib_D
{

	public enum ContourFilterDlgConstants
	{
		CONTOURFILTER_AUTOPROCESS = 1,
		CONTOURFILTER_SHOW_CONTEXTHELP = 2,
		CONTOURFILTER_SHOW_PREVIEW = 4,
		CONTOURFILTER_SHOW_TOOL_ZOOMLEVEL = 8,
		/// <summary>
		/// In this enum 0x10 is SHOW_OPTION and ONSCREEN sits at 0x100, while the other dialogs in
		/// this namespace that have ONSCREEN use 0x10 for it, so values must not be copied between
		/// these enums.
		/// </summary>
		CONTOURFILTER_SHOW_OPTION = 0x10,
		CONTOURFILTER_SHOW_THRESHOLD = 0x20,
		CONTOURFILTER_SHOW_DELTADIRECTION = 0x40,
		CONTOURFILTER_SHOW_MAXIMUMERROR = 0x80,
		CONTOURFILTER_SHOW_TOOL_ONSCREEN = 0x100,
		CONTOURFILTER_SHOW_TOOL_SHOWEFFECT = 0x200,
		CONTOURFILTER_SHOW_TOOL_RESET = 0x400,
		CONTOURFILTER_SHOW_APPLY = 0x800
	}
}
