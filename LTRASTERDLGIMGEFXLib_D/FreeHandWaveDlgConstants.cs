/*
 * Eight single-bit options for the free-hand wave dialog; besides the seven bits it shares with
 * several other dialogs here, it adds SHOW_APPLY at 0x80.
 */
namespace LTRASTERDLGIMGEFXLib_D
{

	public enum FreeHandWaveDlgConstants
	{
		FREEHANDWAVE_AUTOPROCESS = 1,
		FREEHANDWAVE_SHOW_CONTEXTHELP = 2,
		FREEHANDWAVE_SHOW_PREVIEW = 4,
		FREEHANDWAVE_SHOW_TOOL_ZOOMLEVEL = 8,
		FREEHANDWAVE_SHOW_TOOL_ONSCREEN = 0x10,
		FREEHANDWAVE_SHOW_TOOL_SHOWEFFECT = 0x20,
		FREEHANDWAVE_SHOW_TOOL_RESET = 0x40,
		FREEHANDWAVE_SHOW_APPLY = 0x80
	}
}
