/*
 * Eight single-bit options for the anti-alias dialog, 0x01 through 0x80, so all of them ORed
 * together fit in one byte as 0xFF.
 */
namespace LTRASTERDLGIMGEFXLib_D
{

	public enum AntiAliasDlgConstants
	{
		ANTIALIAS_AUTOPROCESS = 1,
		ANTIALIAS_SHOW_CONTEXTHELP = 2,
		ANTIALIAS_SHOW_PREVIEW = 4,
		ANTIALIAS_SHOW_TOOL_ZOOMLEVEL = 8,
		ANTIALIAS_SHOW_TOOL_ONSCREEN = 0x10,
		ANTIALIAS_SHOW_TOOL_SHOWEFFECT = 0x20,
		ANTIALIAS_SHOW_TOOL_RESET = 0x40,
		ANTIALIAS_SHOW_APPLY = 0x80
	}
}
