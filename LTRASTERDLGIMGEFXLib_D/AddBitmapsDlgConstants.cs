/*
 * Bit values for the add-bitmaps dialog options; each is a distinct power of two, so
 * AUTOPROCESS|SHOW_PREVIEW = 5.
 */
namespace LTRASTERDLGIMGEFXLib_D
{

	public enum AddBitmapsDlgConstants
	{
		ADDBITMAPS_AUTOPROCESS = 1,
		ADDBITMAPS_SHOW_CONTEXTHELP = 2,
		ADDBITMAPS_SHOW_PREVIEW = 4,
		ADDBITMAPS_SHOW_TOOL_ZOOMLEVEL = 8
	}
}
