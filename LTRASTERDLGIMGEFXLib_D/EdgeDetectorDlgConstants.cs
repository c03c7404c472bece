/*
 * Seven single-bit options for the edge-detector dialog; a value such as 0x34 decodes as
 * SHOW_TOOL_SHOWEFFECT|SHOW_TOOL_ONSCREEN|SHOW_PREVIEW.
 */
namespace LTRASTERDLGIMGEFXLib_D
{

	public enum EdgeDetectorDlgConstants
	{
		EDGEDETECTOR_AUTOPROCESS = 1,
		EDGEDETECTOR_SHOW_CONTEXTHELP = 2,
		EDGEDETECTOR_SHOW_PREVIEW = 4,
		EDGEDETECTOR_SHOW_TOOL_ZOOMLEVEL = 8,
		EDGEDETECTOR_SHOW_TOOL_ONSCREEN = 0x10,
		EDGEDETECTOR_SHOW_TOOL_SHOWEFFECT = 0x20,
		EDGEDETECTOR_SHOW_TOOL_RESET = 0x40
	}
}
