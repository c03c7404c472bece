/*
 * Seven single-bit options for the add-noise dialog; each value is a distinct power of two, so
 * 1|2|4 combines to 7 with no overlap.
 */
namespace LTRASTERDLGIMGEFXLib_D
{

	public enum AddNoiseDlgConstants
	{
		ADDNOISE_AUTOPROCESS = 1,
		ADDNOISE_SHOW_CONTEXTHELP = 2,
		ADDNOISE_SHOW_PREVIEW = 4,
		ADDNOISE_SHOW_TOOL_ZOOMLEVEL = 8,
		ADDNOISE_SHOW_TOOL_ONSCREEN = 0x10,
		ADDNOISE_SHOW_TOOL_SHOWEFFECT = 0x20,
		ADDNOISE_SHOW_TOOL_RESET = 0x40
	}
}
