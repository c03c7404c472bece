/*
 * Hue dialog option flags: each power of two from 1 to 64 can be ORed with the others.
 */
namespace LTRASTERDLGCLRLib_D
{
  public enum HueDlgConstants
  {HUE_AUTOPROCESS=1,HUE_SHOW_CONTEXTHELP=2,HUE_SHOW_PREVIEW=4,HUE_SHOW_TOOL_ZOOMLEVEL=8,
      HUE_SHOW_TOOL_ONSCREEN=16,HUE_SHOW_TOOL_SHOWEFFECT=32,HUE_SHOW_TOOL_RESET=64}
}
