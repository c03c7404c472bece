/*
 * Seven single-bit options for the dilation dialog; a combination such as 1|0x20 = 0x21 can be
 * taken apart again bit by bit.
 */
namespace LTRASTERDLGIMGEFXLib_D
{

	public enum DilationFilterDlgConstants
	{
		DILATIONFILTER_AUTOPROCESS = 1,
		DILATIONFILTER_SHOW_CONTEXTHELP = 2,
		DILATIONFILTER_SHOW_PREVIEW = 4,
		DILATIONFILTER_SHOW_TOOL_ZOOMLEVEL = 8,
		DILATIONFILTER_SHOW_TOOL_ONSCREEN = 0x10,
		DILATIONFILTER_SHOW_TOOL_SHOWEFFECT = 0x20,
		DILATIONFILTER_SHOW_TOOL_RESET = 0x40
	}
}
