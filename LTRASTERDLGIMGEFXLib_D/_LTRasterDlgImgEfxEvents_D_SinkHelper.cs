/*
 * Receives the DlgHelp event through the event interface and passes its two ints on to a single
 * delegate; while that delegate is null, the call does nothing. Its public fields start as 0 and
 * null and are filled in by code in this assembly, since the constructor is internal.
 */
namespace LTRASTERDLGIMGEFXLib_D
{
	using System.Runtime.InteropServices;


	[ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FHidden)]
	public sealed class _LTRasterDlgImgEfxEvents_D_SinkHelper : _LTRasterDlgImgEfxEvents_D
	{
		public int m_dwCookie;
		public _LTRasterDlgImgEfxEvents_D_DlgHelpEventHandler m_DlgHelpDelegate;

		public void DlgHelp(int DlgFrom, int CtlID)
		{
			if (m_DlgHelpDelegate != null)
			{
				m_DlgHelpDelegate(DlgFrom, CtlID);
			}
		}

		internal _LTRasterDlgImgEfxEvents_D_SinkHelper()
		{
			m_dwCookie = 0;
			m_DlgHelpDelegate = null;
		}
	}
}
