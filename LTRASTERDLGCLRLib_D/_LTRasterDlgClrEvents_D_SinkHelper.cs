/*
 * Implements _LTRasterDlgClrEvents_D by passing each DlgHelp call's two arguments on to the
 * delegate held in m_DlgHelpDelegate.
 */
using System.Runtime.InteropServices;

namespace LTRASTERDLGCLRLib_D
{
  [ClassInterface(ClassInterfaceType.None)]
  [TypeLibType(TypeLibTypeFlags.FHidden)]
  public sealed class _LTRasterDlgClrEvents_D_SinkHelper:_LTRasterDlgClrEvents_D
  {
    public _LTRasterDlgClrEvents_D_DlgHelpEventHandler m_DlgHelpDelegate;
    public int m_dwCookie;
    public void DlgHelp(int DlgFrom,int CtlID)
    {
      // A null delegate is skipped, so events that arrive with no handler attached do nothing.
      if(m_DlgHelpDelegate != null)
      {
     m_DlgHelpDelegate(DlgFrom,CtlID);
      }
    }
    internal _LTRasterDlgClrEvents_D_SinkHelper()
    {
      m_dwCookie=0;
      m_DlgHelpDelegate=null;
    }
  }
}
