/*
 * Eight single-bit options for the bending dialog; as distinct powers of two they combine by OR,
 * with all eight giving 0xFF.
 */
namespace LTRASTERDLGIMGEFXLib_D
{

	public enum BendingDlgConstants
	{
		BENDING_AUTOPROCESS = 1,
		BENDING_SHOW_CONTEXTHELP = 2,
		BENDING_SHOW_PREVIEW = 4,
		BENDING_SHOW_TOOL_ZOOMLEVEL = 8,
		BENDING_SHOW_TOOL_ONSCREEN = 0x10,
		BENDING_SHOW_TOOL_SHOWEFFECT = 0x20,
		BENDING_SHOW_TOOL_RESET = 0x40,
		BENDING_SHOW_APPLY = 0x80
	}
}
