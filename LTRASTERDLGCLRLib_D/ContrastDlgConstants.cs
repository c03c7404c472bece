/*
 * Contrast dialog option flags, each a separate bit from 1 to 64, combined with bitwise OR.
 */
namespace LTRASTERDLGCLRLib_D
{
  public enum ContrastDlgConstants
  {CONTRAST_AUTOPROCESS=1,CONTRAST_SHOW_CONTEXTHELP=2,CONTRAST_SHOW_PREVIEW=4,
      CONTRAST_SHOW_TOOL_ZOOMLEVEL=8,CONTRAST_SHOW_TOOL_ONSCREEN=16,
      CONTRAST_SHOW_TOOL_SHOWEFFECT=32,CONTRAST_SHOW_TOOL_RESET=64}
}
