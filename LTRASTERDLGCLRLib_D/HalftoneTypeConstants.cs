/*
 * Halftone type choices numbered 0 to 6: these are sequential values, not bit flags.
 */
namespace LTRASTERDLGCLRLib_D
{
  public enum HalftoneTypeConstants
  {HT_PRINT=0,HT_VIEW=1,HT_RECT=2,HT_CIRC=3,HT_ELLIPS=4,HT_RAND=5,HT_LINEAR=6}
}
