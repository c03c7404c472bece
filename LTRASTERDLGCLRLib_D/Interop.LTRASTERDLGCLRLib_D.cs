namespace LTRASTERDLGCLRLib_D
{
	using System.Runtime.CompilerServices;
	using System.Runtime.InteropServices;
	using System;
	
	/// <summary>
	///The LEADRasterDlgClr_DClass coclass.
	///</summary>
	[ComImport()]
	[TypeLibType(TypeLibTypeFlags.FCanCreate)]
	[Guid("00140BA3-B1BA-11CE-ABC6-F5B2E79D9E3F")]
	[ClassInterface(ClassInterfaceType.None)]
	[ComSourceInterfaces("LTRASTERDLGCLRLib_D._LTRasterDlgClrEvents_D\0\0")]
	public class LEADRasterDlgClr_DClass : LEADRasterDlgClr_D, ILEADRasterDlgClr_D, _LTRasterDlgClrEvents_D_Event
	{
		
		/// <summary>
		/// Read-only indexed table, with no setter declared under DispId 41. The index is a 32-bit
		/// int, while the palette and item properties take a short index.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[SpecialName]
		[DispId(41)]
		public virtual extern short get_MaskTable([In] int lIndex);
		
		/// <summary>
		/// Read-only, with no setter under DispId 42. Values come back as short, one entry per
		/// index.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[SpecialName]
		[DispId(42)]
		public virtual extern short get_HueTable([In] int lIndex);
		
		/// <summary>
		/// Read-only, with no setter under DispId 43.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[SpecialName]
		[DispId(43)]
		public virtual extern short get_ValueTable([In] int lIndex);
		
		/// <summary>
		/// Read-only, with no setter under DispId 44.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[SpecialName]
		[DispId(44)]
		public virtual extern short get_SaturationTable([In] int lIndex);
		
		/// <summary>
		/// OLE_COLOR travels as a 32-bit unsigned value, which is why uint is used rather than
		/// System.Drawing.Color. The index is a short, so entries past 32767 cannot be addressed.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[SpecialName]
		[DispId(45)]
		[return: ComAliasName("stdole.OLE_COLOR")]
		public virtual extern uint get_UserPalette(short iIndex);
		
		/// <summary>
		/// Uses the same DispId (45) as get_UserPalette, so COM treats the pair as one indexed
		/// property, UserPalette[iIndex]. Changing either DispId splits the pair, and the wrong
		/// member gets invoked.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[SpecialName]
		[DispId(45)]
		public virtual extern void set_UserPalette(short iIndex, [In, ComAliasName("stdole.OLE_COLOR")] uint pVal);
		
		/// <summary>
		/// The BSTR is marshalled into a managed string and the native copy is freed by the
		/// marshaller. It pairs with set_ItemFileName through the shared DispId 55.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[SpecialName]
		[DispId(55)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string get_ItemFileName(short iIndex);
		
		/// <summary>
		/// Shares DispId 55 with the getter to form one indexed property.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[SpecialName]
		[DispId(55)]
		public virtual extern void set_ItemFileName(short iIndex, [In, MarshalAs(UnmanagedType.BStr)] string pVal);
		
		/// <summary>
		/// Pairs with set_ItemDescription through the shared DispId 56.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[SpecialName]
		[DispId(56)]
		[return: MarshalAs(UnmanagedType.BStr)]
		public virtual extern string get_ItemDescription(short iIndex);
		
		/// <summary>
		/// Shares DispId 56 with the getter to form one indexed property.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[SpecialName]
		[DispId(56)]
		public virtual extern void set_ItemDescription(short iIndex, [In, MarshalAs(UnmanagedType.BStr)] string pVal);
		
		/// <summary>
		/// The bitmap travels as a plain 32-bit int. It pairs with set_ItemBitmap through DispId
		/// 58.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[SpecialName]
		[DispId(58)]
		public virtual extern int get_ItemBitmap([In] short iIndex);
		
		/// <summary>
		/// Shares DispId 58 with the getter to form one indexed property.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[SpecialName]
		[DispId(58)]
		public virtual extern void set_ItemBitmap([In] short iIndex, [In] int pVal);
		
		/// <summary>
		/// Read-only: no setter is declared under DispId 60, unlike UserPalette under DispId 45.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[SpecialName]
		[DispId(60)]
		[return: ComAliasName("stdole.OLE_COLOR")]
		public virtual extern uint get_GeneratedPalette(short iIndex);
		
		/// <summary>
		/// Every Show*Dlg takes the owner window as a 32-bit int handle and returns a short result
		/// from the dialog. Option flags come from the matching *DlgConstants enum, for example
		/// SaturationDlgConstants here.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(70)]
		public virtual extern short ShowSaturationDlg(int hWnd);
		
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(73)]
		public virtual extern short ShowBalanceColorsDlg(int hWnd);
		
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(74)]
		public virtual extern short ShowGrayScaleDlg(int hWnd);
		
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(75)]
		public virtual extern short ShowColoredGrayDlg(int hWnd);
		
		/// <summary>
		/// The only dialog here whose constants include a SHOW_APPLY bit (0x80).
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(76)]
		public virtual extern short ShowLocalHistoEqualizeDlg(int hWnd);
		
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(77)]
		public virtual extern short ShowSolarizeDlg(int hWnd);
		
		/// <summary>
		/// Takes PosterizeDlgConstants flags. That enum has no APPLY bit, unlike
		/// LocalHistoEqualizeDlgConstants (0x80).
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(78)]
		public virtual extern short ShowPosterizeDlg(int hWnd);
		
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(79)]
		public virtual extern short ShowBrightnessDlg(int hWnd);
		
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(80)]
		public virtual extern short ShowContrastDlg(int hWnd);
		
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(81)]
		public virtual extern short ShowHueDlg(int hWnd);
		
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(82)]
		public virtual extern short ShowHalftoneDlg(int hWnd);
		
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(83)]
		public virtual extern short ShowRemapIntensityDlg(int hWnd);
		
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(84)]
		public virtual extern short ShowIntensityDetectDlg(int hWnd);
		
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(85)]
		public virtual extern short ShowGammaAdjustmentDlg(int hWnd);
		
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(86)]
		public virtual extern short ShowHistoContrastDlg(int hWnd);
		
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(87)]
		public virtual extern short ShowRemapHueDlg(int hWnd);
		
		/// <summary>
		/// Options come from WindowlevelConstants, whose 0x10 bit is SHOW_RANGE, not ON_SCREEN as
		/// in the other enums. Fill behaviour uses WindowLevelFlags, a separate enum.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(88)]
		public virtual extern short ShowWindowLevelDlg(int hWnd);
		
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(89)]
		public virtual extern short ShowColorResDlg(int hWnd);
		
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(90)]
		public virtual extern short ShowColorDlg(int hWnd);
		
		/// <summary>
		/// The only Show method whose handle parameter is marked [In], and its DispId is 92,
		/// skipping 91. Reordering or renumbering these DispIds breaks late binding to the COM
		/// object.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall)]
		[DispId(92)]
		public virtual extern short ShowCustomizePaletteDlg([In] int hWnd);
		
		/// <summary>
		/// The same properties, with the same DispIds, as at the end of ILEADRasterDlgClr_D.
		/// </summary>
		[DispId(201)]
		public virtual extern int Bitmap
		{
			[DispId(201)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			get;
			[DispId(201)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[param: In]
			set;
		}
		
		[DispId(202)]
		public virtual extern int UIFlags
		{
			[DispId(202)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			get;
			[DispId(202)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[param: In]
			set;
		}
		
		[DispId(203)]
		public virtual extern int DialogStatus
		{
			[DispId(203)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			get;
		}
		
		[DispId(204)]
		public virtual extern int RedToRed
		{
			[DispId(204)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			get;
			[DispId(204)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[param: In]
			set;
		}
		
		[DispId(205)]
		public virtual extern int RedToGreen
		{
			[DispId(205)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			get;
			[DispId(205)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[param: In]
			set;
		}
		
		[DispId(206)]
		public virtual extern int RedToBlue
		{
			[DispId(206)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			get;
			[DispId(206)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[param: In]
			set;
		}
		
		[DispId(207)]
		public virtual extern int GreenToRed
		{
			[DispId(207)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			get;
			[DispId(207)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[param: In]
			set;
		}
		
		[DispId(208)]
		public virtual extern int GreenToGreen
		{
			[DispId(208)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			get;
			[DispId(208)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[param: In]
			set;
		}
		
		[DispId(209)]
		public virtual extern int GreenToBlue
		{
			[DispId(209)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			get;
			[DispId(209)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[param: In]
			set;
		}
		
		[DispId(210)]
		public virtual extern int BlueToRed
		{
			[DispId(210)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			get;
			[DispId(210)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[param: In]
			set;
		}
		
		[DispId(211)]
		public virtual extern int BlueToGreen
		{
			[DispId(211)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			get;
			[DispId(211)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[param: In]
			set;
		}
		
		[DispId(212)]
		public virtual extern int BlueToBlue
		{
			[DispId(212)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			get;
			[DispId(212)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[param: In]
			set;
		}
		
		[DispId(213)]
		public virtual extern int Change
		{
			[DispId(213)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			get;
			[DispId(213)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[param: In]
			set;
		}
		
		[DispId(214)]
		public virtual extern int RedFactor
		{
			[DispId(214)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			get;
			[DispId(214)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[param: In]
			set;
		}
		
		[DispId(215)]
		public virtual extern int GreenFactor
		{
			[DispId(215)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			get;
			[DispId(215)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[param: In]
			set;
		}
		
		[DispId(216)]
		public virtual extern int BlueFactor
		{
			[DispId(216)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			get;
			[DispId(216)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[param: In]
			set;
		}
		
		[DispId(217)]
		public virtual extern int RedGrayFactor
		{
			[DispId(217)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			get;
			[DispId(217)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[param: In]
			set;
		}
		
		[DispId(218)]
		public virtual extern int GreenGrayFactor
		{
			[DispId(218)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			get;
			[DispId(218)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[param: In]
			set;
		}
		
		[DispId(219)]
		public virtual extern int BlueGrayFactor
		{
			[DispId(219)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			get;
			[DispId(219)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[param: In]
			set;
		}
		
		[DispId(220)]
		public virtual extern int GammaRedValue
		{
			[DispId(220)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			get;
			[DispId(220)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[param: In]
			set;
		}
		
		[DispId(221)]
		public virtual extern int GammaGreenValue
		{
			[DispId(221)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			get;
			[DispId(221)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[param: In]
			set;
		}
		
		[DispId(222)]
		public virtual extern int GammaBlueValue
		{
			[DispId(222)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			get;
			[DispId(222)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[param: In]
			set;
		}
		
		[DispId(223)]
		public virtual extern int Levels
		{
			[DispId(223)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			get;
			[DispId(223)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[param: In]
			set;
		}
		
		[DispId(224)]
		public virtual extern int Angle
		{
			[DispId(224)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			get;
			[DispId(224)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[param: In]
			set;
		}
		
		[DispId(225)]
		public virtual extern int Threshold
		{
			[DispId(225)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			get;
			[DispId(225)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[param: In]
			set;
		}
		
		[DispId(226)]
		public virtual extern LTRASTERDLGKRNLib_D.ChannelConstants Channel
		{
			[DispId(226)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			get;
			[DispId(226)]
			[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
			[param: In]
			set;
		}
		
		/// <summary>
		/// The runtime hands add and remove to _LTRasterDlgClrEvents_D_EventProvider (see the
		/// ComEventInterface attribute of _LTRasterDlgClrEvents_D_Event).
		/// </summary>
		[method: MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		public virtual extern event _LTRasterDlgClrEvents_D_DlgHelpEventHandler DlgHelp;
	}
}
namespace LTRASTERDLGCLRLib_D {
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    
    /// <summary>
    /// Delegate to wrap the event _LTRasterDlgClrEvents_D_Event.
    /// <see cref="_LTRasterDlgClrEvents_D"/>
    /// </summary>
    [ComVisible(false)]
    public delegate void _LTRasterDlgClrEvents_D_DlgHelpEventHandler([In] int DlgFrom, [In] int CtlID);
    
    /// <summary>
    ///Dispatch interface _LTRasterDlgClrEvents_D 
    ///</summary>
    [ComImport()]
    [Guid("00140BA6-B1BA-11CE-ABC6-F5B2E79D9E3F")]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _LTRasterDlgClrEvents_D {
        
        /// <summary>
        /// PreserveSig keeps the raw signature, so nothing here turns a failure code into an
        /// exception. The dialog raises DlgHelp with the source dialog and control IDs. Handlers
        /// run during the Show*Dlg call that raised them, so keep them short.
        /// </summary>
        [DispId(1)]
        [MethodImplAttribute(MethodImplOptions.InternalCall)]
        [PreserveSig()]
        void DlgHelp([In()] int DlgFrom, [In()] int CtlID);
    }
    
    /// <summary>
    /// The coclass interface: the type callers declare a dialog object with. It adds nothing to
    /// the default interface and the events; "new" on it creates LEADRasterDlgClr_DClass.
    /// </summary>
    [ComImport()]
    [Guid("00140BA5-B1BA-11CE-ABC6-F5B2E79D9E3F")]
    [CoClass(typeof(LEADRasterDlgClr_DClass))]
    public interface LEADRasterDlgClr_D : ILEADRasterDlgClr_D, _LTRasterDlgClrEvents_D_Event {
    }
    
    /// <summary>
    /// The events of _LTRasterDlgClrEvents_D as .NET events; the runtime routes them through
    /// _LTRasterDlgClrEvents_D_EventProvider.
    /// </summary>
    [ComEventInterface(typeof(_LTRasterDlgClrEvents_D), typeof(_LTRasterDlgClrEvents_D_EventProvider))]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ComVisible(false)]
    public interface _LTRasterDlgClrEvents_D_Event {
        
        event _LTRasterDlgClrEvents_D_DlgHelpEventHandler DlgHelp;
    }
}

namespace LTRASTERDLGCLRLib_D
{
	
	/// <summary>
	///TypeLibrary Constants
	///</summary>
	public enum LocalHistoEqualizeDlgConstants
	{
		
		/// <summary>
		///Starts processing automatically
		///</summary>
		LOCALHISTOEQUALIZE_AUTOPROCESS = 0x1,
		
		/// <summary>
		///Shows the Context Help button
		///</summary>
		LOCALHISTOEQUALIZE_SHOW_CONTEXTHELP = 0x2,
		
		/// <summary>
		///Shows the Preview window
		///</summary>
		LOCALHISTOEQUALIZE_SHOW_PREVIEW = 0x4,
		
		/// <summary>
		///Shows the Zoom level tool
		///</summary>
		LOCALHISTOEQUALIZE_SHOW_TOOL_ZOOMLEVEL = 0x8,
		
		/// <summary>
		///Shows the On Screen tool
		///</summary>
		LOCALHISTOEQUALIZE_SHOW_TOOL_ONSCREEN = 0x10,
		
		/// <summary>
		///Shows the Show Effect tool
		///</summary>
		LOCALHISTOEQUALIZE_SHOW_TOOL_SHOWEFFECT = 0x20,
		
		/// <summary>
		///Shows the Reset button
		///</summary>
		LOCALHISTOEQUALIZE_SHOW_TOOL_RESET = 0x40,
		
		/// <summary>
		///Shows the Apply button
		///</summary>
		LOCALHISTOEQUALIZE_SHOW_APPLY = 0x80,
	}
	
	/// <summary>
	///TypeLibrary Constants
	///</summary>
	public enum PosterizeDlgConstants
	{
		
		/// <summary>
		///Starts processing automatically
		///</summary>
		POSTERIZE_AUTOPROCESS = 0x1,
		
		/// <summary>
		///Shows the Context Help button
		///</summary>
		POSTERIZE_SHOW_CONTEXTHELP = 0x2,
		
		/// <summary>
		///Shows the Preview window
		///</summary>
		POSTERIZE_SHOW_PREVIEW = 0x4,
		
		/// <summary>
		///Shows the Zoom level tool
		///</summary>
		POSTERIZE_SHOW_TOOL_ZOOMLEVEL = 0x8,
		
		/// <summary>
		///Shows the On Screen tool
		///</summary>
		POSTERIZE_SHOW_TOOL_ONSCREEN = 0x10,
		
		/// <summary>
		///Shows the Show Effect tool
		///</summary>
		POSTERIZE_SHOW_TOOL_SHOWEFFECT = 0x20,
		
		/// <summary>
		///Shows the Reset button
		///</summary>
		POSTERIZE_SHOW_TOOL_RESET = 0x40,
	}
	
	/// <summary>
	///TypeLibrary Constants
	///</summary>
	public enum RemapHueDlgConstants
	{
		
		/// <summary>
		///Starts processing automatically
		///</summary>
		REMAPHUE_AUTOPROCESS = 0x1,
		
		/// <summary>
		///Shows the Context Help button
		///</summary>
		REMAPHUE_SHOW_CONTEXTHELP = 0x2,
		
		/// <summary>
		///Shows the Preview window
		///</summary>
		REMAPHUE_SHOW_PREVIEW = 0x4,
		
		/// <summary>
		///Shows the Zoom level tool
		///</summary>
		REMAPHUE_SHOW_TOOL_ZOOMLEVEL = 0x8,
		
		/// <summary>
		///Shows the On Screen tool
		///</summary>
		REMAPHUE_SHOW_TOOL_ONSCREEN = 0x10,
		
		/// <summary>
		///Shows the Show Effect tool
		///</summary>
		REMAPHUE_SHOW_TOOL_SHOWEFFECT = 0x20,
		
		/// <summary>
		///Shows the Reset button
		///</summary>
		REMAPHUE_SHOW_TOOL_RESET = 0x40,
	}
	
	/// <summary>
	///TypeLibrary Constants
	///</summary>
	public enum RemapIntensityDlgConstants
	{
		
		/// <summary>
		///Starts processing automatically
		///</summary>
		REMAPINTENSITY_AUTOPROCESS = 0x1,
		
		/// <summary>
		///Shows the Context Help button
		///</summary>
		REMAPINTENSITY_SHOW_CONTEXTHELP = 0x2,
		
		/// <summary>
		///Shows the Preview window
		///</summary>
		REMAPINTENSITY_SHOW_PREVIEW = 0x4,
		
		/// <summary>
		///Shows the Zoom level tool
		///</summary>
		REMAPINTENSITY_SHOW_TOOL_ZOOMLEVEL = 0x8,
		
		/// <summary>
		///Shows the On Screen tool
		///</summary>
		REMAPINTENSITY_SHOW_TOOL_ONSCREEN = 0x10,
		
		/// <summary>
		///Shows the Show Effect tool
		///</summary>
		REMAPINTENSITY_SHOW_TOOL_SHOWEFFECT = 0x20,
		
		/// <summary>
		///Shows the Reset button
		///</summary>
		REMAPINTENSITY_SHOW_TOOL_RESET = 0x40,
	}
	
	/// <summary>
	///TypeLibrary Constants
	///</summary>
	public enum SaturationDlgConstants
	{
		
		/// <summary>
		///Starts processing automatically
		///</summary>
		SATURATION_AUTOPROCESS = 0x1,
		
		/// <summary>
		///Shows the Context Help button
		///</summary>
		SATURATION_SHOW_CONTEXTHELP = 0x2,
		
		/// <summary>
		///Shows the Preview window
		///</summary>
		SATURATION_SHOW_PREVIEW = 0x4,
		
		/// <summary>
		///Shows the Zoom level tool
		///</summary>
		SATURATION_SHOW_TOOL_ZOOMLEVEL = 0x8,
		
		/// <summary>
		///Shows the On Screen tool
		///</summary>
		SATURATION_SHOW_TOOL_ONSCREEN = 0x10,
		
		/// <summary>
		///Shows the Show Effect tool
		///</summary>
		SATURATION_SHOW_TOOL_SHOWEFFECT = 0x20,
		
		/// <summary>
		///Shows the Reset button
		///</summary>
		SATURATION_SHOW_TOOL_RESET = 0x40,
	}
	
	/// <summary>
	///TypeLibrary Constants
	///</summary>
	public enum SolarizeDlgConstants
	{
		
		/// <summary>
		///Starts processing automatically
		///</summary>
		SOLARIZE_AUTOPROCESS = 0x1,
		
		/// <summary>
		///Shows the Context Help button
		///</summary>
		SOLARIZE_SHOW_CONTEXTHELP = 0x2,
		
		/// <summary>
		///Shows the Preview window
		///</summary>
		SOLARIZE_SHOW_PREVIEW = 0x4,
		
		/// <summary>
		///Shows the Zoom level tool
		///</summary>
		SOLARIZE_SHOW_TOOL_ZOOMLEVEL = 0x8,
		
		/// <summary>
		///Shows the On Screen tool
		///</summary>
		SOLARIZE_SHOW_TOOL_ONSCREEN = 0x10,
		
		/// <summary>
		///Shows the Show Effect tool
		///</summary>
		SOLARIZE_SHOW_TOOL_SHOWEFFECT = 0x20,
		
		/// <summary>
		///Shows the Reset button
		///</summary>
		SOLARIZE_SHOW_TOOL_RESET = 0x40,
	}
	
	/// <summary>
	///TypeLibrary Flags
	///</summary>
	public enum WindowLevelFlags
	{
		
		/// <summary>
		/// Bits 0x1 and 0x2 choose which side of the window is filled. They can be ORed with
		/// exactly one curve value from below: 0x10, 0x20, 0x30 or 0x40.
		/// </summary>
		FILL_LUT_INSIDE = 0x1,
		
		/// <summary>
		/// The curve values share one field and are not independent bits. LOGARITHMIC (0x30) equals
		/// LINEAR|EXPONENTIAL (0x10|0x20). A test like (f &amp; FILL_LUT_LINEAR) != 0 is therefore
		/// also true for 0x30. Compare (f &amp; 0x70) against the whole value instead.
		/// </summary>
		FILL_LUT_OUTSIDE = 0x2,
		
		/// <summary>
		///Maps the LUT linearly.
		///</summary>
		FILL_LUT_LINEAR = 0x10,
		
		/// <summary>
		///Maps the LUT exponentially.
		///</summary>
		FILL_LUT_EXPONENTIAL = 0x20,
		
		/// <summary>
		///Maps the LUT logarithmically.
		///</summary>
		FILL_LUT_LOGARITHMIC = 0x30,
		
		/// <summary>
		///Maps the LUT using a Sigmoid curve.
		///</summary>
		FILL_LUT_SIGMOID = 0x40,
	}
	
	/// <summary>
	///TypeLibrary Constants
	///</summary>
	public enum WindowlevelConstants
	{
		
		/// <summary>
		///Starts processing automatically
		///</summary>
		WINDOWLEVEL_AUTOPROCESS = 0x1,
		
		/// <summary>
		///Shows the Context Help button
		///</summary>
		WINDOWLEVEL_SHOW_CONTEXTHELP = 0x2,
		
		/// <summary>
		///Shows the Preview window
		///</summary>
		WINDOWLEVEL_SHOW_PREVIEW = 0x4,
		
		/// <summary>
		///Shows the Zoom level tool
		///</summary>
		WINDOWLEVEL_SHOW_TOOL_ZOOMLEVEL = 0x8,
		
		/// <summary>
		///Shows the Range control
		///</summary>
		WINDOWLEVEL_SHOW_RANGE = 0x10,
	}
}
