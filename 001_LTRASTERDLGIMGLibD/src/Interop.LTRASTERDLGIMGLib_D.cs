namespace LTRASTERDLGIMGLib_D
{
	using System.Runtime.InteropServices;
	using System.Runtime.CompilerServices;
	
	
	/// <summary>
	///This class relays the events from LTRASTERDLGIMGLib_D.LEADRasterDlgImg_DClass as
	///multi-cast events.
	///</summary>
	[ClassInterface(ClassInterfaceType.None)]
	[TypeLibType(TypeLibTypeFlags.FHidden)]
    public sealed class _LTRasterDlgImgEvents_D_SinkHelper : _LTRasterDlgImgEvents_D
    {
        
        /// <summary>
        /// Multicast delegate that receives help requests; it is null until a handler is attached.
        /// </summary>
        public _LTRasterDlgImgEvents_D_DlgHelpEventHandler m_DlgHelpDelegate;
        
        /// <summary>
        /// Cookie for this sink's event connection. The constructor sets it to 0, and no connection
        /// is held while it stays 0.
        /// </summary>
        public int m_dwCookie;
        
        /// <summary>
        /// Called through the event interface when a dialog raises a help request, passing the
        /// dialog and control identifiers. If no handler is attached, the call does nothing, so
        /// raising the event with no subscribers is harmless.
        /// </summary>
        public void DlgHelp(int DlgFrom, int CtlID)
        {
            // Copy-free null check: the field is public and may be cleared between events, so it
            // is tested on every call.
            if ((m_DlgHelpDelegate != null))
            {
                m_DlgHelpDelegate(DlgFrom, CtlID);
            }
        }

        /// <summary>
        /// Internal constructor, so only this assembly creates sinks, starting with no handler and
        /// a zero cookie.
        /// </summary>
        internal _LTRasterDlgImgEvents_D_SinkHelper()
        {
            m_dwCookie = 0;
            m_DlgHelpDelegate = null;
        }
    }
    
	/// <summary>
	/// Not exposed to COM; this delegate exists only for managed subscribers of DlgHelp.
	/// </summary>
	[ComVisible(false)]
    public delegate void _LTRasterDlgImgEvents_D_DlgHelpEventHandler([In] int DlgFrom, [In] int CtlID);


    /// <summary>
    /// Plain values, not flags: exactly one location applies at a time.
    /// </summary>
    public enum LocationConstants
    {
        
        INSIDE_BITMAP = 0,
        
        OUTSIDE_BITMAP = 1,
    }

    [ComImport()]
    [GuidAttribute("00140BBD-B1BA-11CE-ABC6-F5B2E79D9E3F")]
    [InterfaceTypeAttribute(ComInterfaceType.InterfaceIsDual)]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    [ComVisible(true)]
    public interface ILEADRasterDlgImg_D
    {

        #region ---- Properties
        /// <summary>
        /// A getter and setter share one DispId because COM treats them as the get and put halves
        /// of a single indexed property. Changing one without the other splits the property.
        /// </summary>
        [DispId(38)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        int get_RedHistogram(int iIndex);

        [DispId(38)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void set_RedHistogram(int iIndex, [In] int pVal);


        [DispId(39)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        int get_GreenHistogram(int iIndex);

        [DispId(39)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void set_GreenHistogram(int iIndex, [In] int pVal);


        [DispId(40)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        int get_BlueHistogram(int iIndex);

        [DispId(40)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void set_BlueHistogram(int iIndex, [In] int pVal);


        /// <summary>
        /// The string crosses as a BSTR, so the runtime frees the native copy after converting it.
        /// </summary>
        [DispId(45)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        string get_ItemFileName(short iIndex);

        [DispId(45)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void set_ItemFileName(short iIndex, [In, MarshalAs(UnmanagedType.BStr)] string pVal);


        [DispId(46)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        string get_ItemDescription(short iIndex);

        [DispId(46)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void set_ItemDescription(short iIndex, [In, MarshalAs(UnmanagedType.BStr)] string pVal);



        /// <summary>
        /// Frame item indexes are short, while the histogram indexes above are int; callers must
        /// use the matching width.
        /// </summary>
        [DispId(48)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        int get_ItemBitmap([In] short iIndex);

        [DispId(48)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void set_ItemBitmap([In] short iIndex, [In] int pVal);

            
        #endregion
		
        #region ---- Methods
        /// <summary>
        /// Each Show method takes the owner window handle as an int and returns a short status from
        /// the dialog.
        /// </summary>
        [DispId(93)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        short ShowRotateDlg([In] int hWnd);

        [DispId(94)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        short ShowShearDlg([In] int hWnd);

        [DispId(95)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        short ShowResizeDlg([In] int hWnd);

        [DispId(96)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        short ShowCanvasResizeDlg([In] int hWnd);

        [DispId(97)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        short ShowAutoTrimDlg([In] int hWnd);

        [DispId(98)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        short ShowHistogramDlg([In] int hWnd);

        [DispId(99)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        short ShowAddFrameDlg([In] int hWnd);

        [DispId(100)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        short ShowAddBorderDlg([In] int hWnd);
        #endregion
                
    }
    [ComImport()]
    [GuidAttribute("00140BBB-B1BA-11CE-ABC6-F5B2E79D9E3F")]
    [ClassInterfaceAttribute(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComSourceInterfaces("LTRASTERDLGIMGLib_D._LTRasterDlgImgEvents_D\0\0")]
    public class LEADRasterDlgImg_DClass : ILEADRasterDlgImg_D, LEADRasterDlgImg_D, _LTRasterDlgImgEvents_D_Event
    {

        #region ---- Properties

        /// <summary>
        /// The extern members have no managed body; the runtime forwards each call to the
        /// underlying COM object by its interface slot. Their order and signatures must therefore
        /// stay in step with ILEADRasterDlgImg_D.
        /// </summary>
        [DispId(38)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        public virtual extern int get_RedHistogram(int iIndex);

        [DispId(38)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        public virtual extern void set_RedHistogram(int iIndex, [In] int pVal);


        [DispId(39)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        public virtual extern int get_GreenHistogram(int iIndex);

        [DispId(39)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        public virtual extern void set_GreenHistogram(int iIndex, [In] int pVal);


        [DispId(40)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        public virtual extern int get_BlueHistogram(int iIndex);

        [DispId(40)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        public virtual extern void set_BlueHistogram(int iIndex, [In] int pVal);


        [DispId(45)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        public virtual extern string get_ItemFileName(short iIndex);

        [DispId(45)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        public virtual extern void set_ItemFileName(short iIndex, [In, MarshalAs(UnmanagedType.BStr)] string pVal);


        [DispId(46)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        public virtual extern string get_ItemDescription(short iIndex);

        [DispId(46)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        public virtual extern void set_ItemDescription(short iIndex, [In, MarshalAs(UnmanagedType.BStr)] string pVal);



        [DispId(48)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        public virtual extern int get_ItemBitmap([In] short iIndex);

        [DispId(48)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        public virtual extern void set_ItemBitmap([In] short iIndex, [In] int pVal);

        #endregion


        #region ---- Methods
        [DispId(93)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        public virtual extern short ShowRotateDlg([In] int hWnd);

        [DispId(94)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        public virtual extern short ShowShearDlg([In] int hWnd);

        [DispId(95)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        public virtual extern short ShowResizeDlg([In] int hWnd);

        [DispId(96)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        public virtual extern short ShowCanvasResizeDlg([In] int hWnd);

        [DispId(97)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        public virtual extern short ShowAutoTrimDlg([In] int hWnd);

        [DispId(98)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        public virtual extern short ShowHistogramDlg([In] int hWnd);

        [DispId(99)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        public virtual extern short ShowAddFrameDlg([In] int hWnd);

        [DispId(100)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        public virtual extern short ShowAddBorderDlg([In] int hWnd);
        #endregion


    }
    /// <summary>
    /// The dialog option enums below use single-bit values so they can be combined with bitwise OR.
    /// Each value must match the component's own constant, so gaps such as AUTOTRIM_SHOW_APPLY =
    /// 128 stay as they are.
    /// </summary>
    public enum HistogramDlgConstants
    {
        
        HISTOGRAM_SHOW_CONTEXTHELP = 1,
        
        HISTOGRAM_SHOW_VIEWSTYLE = 2,
        
        HISTOGRAM_USERPENCOLORS = 4,
    }
    
    public enum RotateDlgConstants
    {
        
        ROTATE_AUTOPROCESS = 1,
        
        ROTATE_SHOW_CONTEXTHELP = 2,
        
        ROTATE_SHOW_PREVIEW = 4,
        
        ROTATE_SHOW_BACKCOLOR = 8,
        
        ROTATE_SHOW_RESIZE = 16,
        
        ROTATE_SHOW_TOOL_ONSCREEN = 32,
        
        ROTATE_SHOW_TOOL_SHOWEFFECT = 64,
        
        ROTATE_SHOW_TOOL_RESET = 128,
    }
    
    public enum ResizeDlgConstants
    {
        
        RESIZE_AUTOPROCESS = 1,
        
        RESIZE_SHOW_CONTEXTHELP = 2,
        
        RESIZE_SHOW_PERCENTAGE = 4,
        
        RESIZE_SHOW_MAINTAINASPECT = 8,
        
        RESIZE_SHOW_RESOLUTION = 16,
        
        RESIZE_SHOW_IDENTICALVALUE = 32,
        
        RESIZE_MAINTAINASPECT = 64,
    }
    
    public enum ShearDlgConstants
    {
        
        SHEAR_AUTOPROCESS = 1,
        
        SHEAR_SHOW_CONTEXTHELP = 2,
        
        SHEAR_SHOW_PREVIEW = 4,
        
        SHEAR_SHOW_BACKCOLOR = 8,
        
        SHEAR_SHOW_HORIZONTAL = 16,
    }
    
    public enum CanvasResizeDlgConstants
    {
        
        CANVASRESIZE_AUTOPROCESS = 1,
        
        CANVASRESIZE_SHOW_CONTEXTHELP = 2,
        
        CANVASRESIZE_SHOW_CURRENT_HEIGHT = 4,
        
        CANVASRESIZE_SHOW_CURRENT_WIDTH = 8,
        
        CANVASRESIZE_SHOW_HORIZPOS = 16,
        
        CANVASRESIZE_SHOW_VERTZPOS = 32,
        
        CANVASRESIZE_SHOW_BACKCOLOR = 64,
        
        CANVASRESIZE_SHOW_KEEPASPECT = 128,
    }
    
    public enum AutoTrimDlgConstants
    {
        
        AUTOTRIM_AUTOPROCESS = 1,
        
        AUTOTRIM_SHOW_CONTEXTHELP = 2,
        
        AUTOTRIM_SHOW_PREVIEW = 4,
        
        /// <summary>
        /// 128 rather than 8, matching the component's constant; the bits in between have no member
        /// here.
        /// </summary>
        AUTOTRIM_SHOW_APPLY = 128,
    }
    
    public enum AddFrameDlgConstants
    {
        
        ADDFRAME_AUTOPROCESS = 1,
        
        ADDFRAME_SHOW_CONTEXTHELP = 2,
        
        ADDFRAME_SHOW_PREVIEW = 4,
        
        ADDFRAME_SHOW_TOOL_ZOOMLEVEL = 8,
        
        ADDFRAME_SHOW_TOOL_COLORPICKER = 16,
        
        ADDFRAME_SHOW_TOOL_SHOWEFFECT = 32,
        
        ADDFRAME_SHOW_TOOL_ONSCREEN = 64,
        
        ADDFRAME_SHOW_TOOL_RESET = 128,
        
        ADDFRAME_SHOW_APPLY = 256,
    }
    
    public enum AddBorderDlgConstants
    {
        
        ADDBORDER_AUTOPROCESS = 1,
        
        ADDBORDER_SHOW_CONTEXTHELP = 2,
        
        ADDBORDER_SHOW_PREVIEW = 4,
        
        ADDBORDER_SHOW_TOOL_ZOOMLEVEL = 8,
        
        ADDBORDER_SHOW_TOOL_SHOWEFFECT = 16,
        
        ADDBORDER_SHOW_TOOL_ONSCREEN = 32,
        
        ADDBORDER_SHOW_TOOL_RESET = 64,
        
        ADDBORDER_SHOW_APPLY = 128,
    }

    /// <summary>
    /// Event source interface, dispatch-only, unlike the dual control interface above.
    /// </summary>
    [ComImport()]
    [GuidAttribute("00140BBE-B1BA-11CE-ABC6-F5B2E79D9E3F")]
    [InterfaceTypeAttribute(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    public interface _LTRasterDlgImgEvents_D
    {
        /// <summary>
        /// Events arrive through IDispatch, so this DispId must match the one the component fires.
        /// PreserveSig stops the runtime from turning a return code into an exception.
        /// </summary>
        [DispId(1)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), PreserveSig]
        void DlgHelp([In] int DlgFrom, [In] int CtlID);
    }
}
