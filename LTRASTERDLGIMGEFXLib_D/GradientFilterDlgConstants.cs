/*
 * Seven single-bit options for the gradient-filter dialog; each is a distinct power of two, so
 * combining all of them by OR gives 0x7F.
 */
namespace LTRASTERDLGIMGEFXLib_D
{

	public enum GradientFilterDlgConstants
	{
		GRADIENTFILTER_AUTOPROCESS = 1,
		GRADIENTFILTER_SHOW_CONTEXTHELP = 2,
		GRADIENTFILTER_SHOW_PREVIEW = 4,
		GRADIENTFILTER_SHOW_TOOL_ZOOMLEVEL = 8,
		GRADIENTFILTER_SHOW_TOOL_ONSCREEN = 0x10,
		GRADIENTFILTER_SHOW_TOOL_SHOWEFFECT = 0x20,
		GRADIENTFILTER_SHOW_TOOL_RESET = 0x40
	}
}
