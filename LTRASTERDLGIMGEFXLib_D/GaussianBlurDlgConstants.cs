/*
 * Eight single-bit options for the Gaussian blur dialog, from AUTOPROCESS = 1 to SHOW_APPLY =
 * 0x80; ORing AUTOPROCESS and SHOW_PREVIEW gives 5.
 */
namespace LTRASTERDLGIMGEFXLib_D
{

	public enum GaussianBlurDlgConstants
	{
		GAUSSIANBLUR_AUTOPROCESS = 1,
		GAUSSIANBLUR_SHOW_CONTEXTHELP = 2,
		GAUSSIANBLUR_SHOW_PREVIEW = 4,
		GAUSSIANBLUR_SHOW_TOOL_ZOOMLEVEL = 8,
		GAUSSIANBLUR_SHOW_TOOL_ONSCREEN = 0x10,
		GAUSSIANBLUR_SHOW_TOOL_SHOWEFFECT = 0x20,
		GAUSSIANBLUR_SHOW_TOOL_RESET = 0x40,
		GAUSSIANBLUR_SHOW_APPLY = 0x80
	}
}
