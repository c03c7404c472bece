/*
 * Seven single-bit options for the emboss dialog; the enum has no [Flags] attribute, so a combined
 * value formats with ToString as a number, not as names.
 */
namespace LTRASTERDLGIMGEFXLib_D
{

	public enum EmbossDlgConstants
	{
		EMBOSS_AUTOPROCESS = 1,
		EMBOSS_SHOW_CONTEXTHELP = 2,
		EMBOSS_SHOW_PREVIEW = 4,
		EMBOSS_SHOW_TOOL_ZOOMLEVEL = 8,
		EMBOSS_SHOW_TOOL_ONSCREEN = 0x10,
		EMBOSS_SHOW_TOOL_SHOWEFFECT = 0x20,
		EMBOSS_SHOW_TOOL_RESET = 0x40
	}
}
