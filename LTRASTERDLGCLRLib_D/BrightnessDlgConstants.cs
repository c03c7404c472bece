/*
 * Brightness dialog option flags: each value is a separate power of two and can be combined with
 * bitwise OR.
 */
namespace LTRASTERDLGCLRLib_D
{
  public enum BrightnessDlgConstants
  {BRIGHTNESS_AUTOPROCESS=1,BRIGHTNESS_SHOW_CONTEXTHELP=2,BRIGHTNESS_SHOW_PREVIEW=4,
      BRIGHTNESS_SHOW_TOOL_ZOOMLEVEL=8,BRIGHTNESS_SHOW_TOOL_ONSCREEN=16,
      BRIGHTNESS_SHOW_TOOL_SHOWEFFECT=32,BRIGHTNESS_SHOW_TOOL_RESET=64}
}
