/*
 * Colored-gray dialog option flags: values 1 through 64 are separate bits, so several can be
 * combined with OR.
 */
namespace LTRASTERDLGCLRLib_D
{
  public enum ColoredGrayDlgConstants
  {COLOREDGRAY_AUTOPROCESS=1,COLOREDGRAY_SHOW_CONTEXTHELP=2,COLOREDGRAY_SHOW_PREVIEW=4,
      COLOREDGRAY_SHOW_TOOL_ZOOMLEVEL=8,COLOREDGRAY_SHOW_TOOL_ONSCREEN=16,
      COLOREDGRAY_SHOW_TOOL_SHOWEFFECT=32,COLOREDGRAY_SHOW_TOOL_RESET=64}
}
