/*
 * Option bits for the contour filter; ALL is the OR of the five single bits, 1+2+4+8+0x10 = 0x1F.
 */
namespace LTRASTERDLGIMGEFXLib_D
{

	public enum ContourOptionFlagsConstants
	{
		CONTOURFILTER_SHOW_OPTION_THIN = 1,
		CONTOURFILTER_SHOW_OPTION_LINK_BW = 2,
		CONTOURFILTER_SHOW_OPTION_LINK_GRAY = 4,
		CONTOURFILTER_SHOW_OPTION_LINK_COLOR = 8,
		CONTOURFILTER_SHOW_OPTION_APPROX_COLOR = 0x10,
		CONTOURFILTER_SHOW_OPTION_ALL = 0x1F
	}
}
