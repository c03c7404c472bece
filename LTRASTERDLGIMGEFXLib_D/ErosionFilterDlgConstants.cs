/*
 * Seven single-bit options for the erosion dialog; one option is tested with (flags & 4) != 0 for
 * SHOW_PREVIEW, since each value holds a single bit.
 */
namespace LTRASTERDLGIMGEFXLib_D
{

	public enum ErosionFilterDlgConstants
	{
		EROSIONFILTER_AUTOPROCESS = 1,
		EROSIONFILTER_SHOW_CONTEXTHELP = 2,
		EROSIONFILTER_SHOW_PREVIEW = 4,
		EROSIONFILTER_SHOW_TOOL_ZOOMLEVEL = 8,
		EROSIONFILTER_SHOW_TOOL_ONSCREEN = 0x10,
		EROSIONFILTER_SHOW_TOOL_SHOWEFFECT = 0x20,
		EROSIONFILTER_SHOW_TOOL_RESET = 0x40
	}
}
