/*
 * Eight single-bit options for the cylindrical dialog; each is a distinct power of two, so any set
 * of them ORs into one int without overlap.
 */
namespace LTRASTERDLGIMGEFXLib_D
{

	public enum CylindricalDlgConstants
	{
		CYLINDRICAL_AUTOPROCESS = 1,
		CYLINDRICAL_SHOW_CONTEXTHELP = 2,
		CYLINDRICAL_SHOW_PREVIEW = 4,
		CYLINDRICAL_SHOW_TOOL_ZOOMLEVEL = 8,
		CYLINDRICAL_SHOW_TOOL_ONSCREEN = 0x10,
		CYLINDRICAL_SHOW_TOOL_SHOWEFFECT = 0x20,
		CYLINDRICAL_SHOW_TOOL_RESET = 0x40,
		CYLINDRICAL_SHOW_APPLY = 0x80
	}
}
