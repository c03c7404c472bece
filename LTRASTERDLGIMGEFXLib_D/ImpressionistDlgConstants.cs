namespace LTRASTERDLGIMGEFXLib_D
{

	/// <summary>
	/// Bit flags that combine with OR; for example 1 | 2 | 4 = 7 covers auto-processing, context
	/// help and the preview.
	/// </summary>
	public enum ImpressionistDlgConstants
	{
		IMPRESSIONIST_AUTOPROCESS = 1,
		IMPRESSIONIST_SHOW_CONTEXTHELP = 2,
		IMPRESSIONIST_SHOW_PREVIEW = 4,
		IMPRESSIONIST_SHOW_TOOL_ZOOMLEVEL = 8,
		IMPRESSIONIST_SHOW_TOOL_ONSCREEN = 0x10,
		IMPRESSIONIST_SHOW_TOOL_SHOWEFFECT = 0x20,
		IMPRESSIONIST_SHOW_TOOL_RESET = 0x40
	}
}
