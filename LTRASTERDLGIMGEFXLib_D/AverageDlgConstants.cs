/*
 * Seven single-bit options for the average-filter dialog; ORing all of them gives 0x7F, and any
 * subset gives a unique value below that.
 */
namespace LTRASTERDLGIMGEFXLib_D
{

	public enum AverageDlgConstants
	{
		AVERAGE_AUTOPROCESS = 1,
		AVERAGE_SHOW_CONTEXTHELP = 2,
		AVERAGE_SHOW_PREVIEW = 4,
		AVERAGE_SHOW_TOOL_ZOOMLEVEL = 8,
		AVERAGE_SHOW_TOOL_ONSCREEN = 0x10,
		AVERAGE_SHOW_TOOL_SHOWEFFECT = 0x20,
		AVERAGE_SHOW_TOOL_RESET = 0x40
	}
}
