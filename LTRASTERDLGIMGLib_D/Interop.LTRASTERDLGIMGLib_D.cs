/*
 * Declares the managed view of a COM image-dialog component. This view has an interface of indexed
 * and scalar properties, plus dialog methods that each take a window handle and return a short. It
 * also has the creatable class whose extern members the runtime forwards to the COM object, one
 * group of flag constants per dialog, and the plumbing for the component's single DlgHelp event.
 * Property and method calls go straight from a LEADRasterDlgImg_D or LEADRasterDlgImg_DClass
 * reference into the component. Event subscription runs the other way:
 * _LTRasterDlgImgEvents_D_EventProvider finds the component's connection point and advises one
 * _LTRasterDlgImgEvents_D_SinkHelper per handler. The component then calls DlgHelp on that sink,
 * which invokes the stored delegate. The provider's sink list and connection point are shared by
 * its add, remove and Dispose, which lock on the provider to use them.
 */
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
        /// The one handler this sink forwards to. The provider's add stores it right after Advise,
        /// and remove compares it with Equals to find which sink to unadvise.
        /// </summary>
        public _LTRasterDlgImgEvents_D_DlgHelpEventHandler m_DlgHelpDelegate;
        
        /// <summary>
        /// Cookie returned by IConnectionPoint.Advise for this sink. Remove and Dispose pass it
        /// back to Unadvise, so it must keep the value Advise produced.
        /// </summary>
        public int m_dwCookie;
        
        /// <summary>
        /// Called by the component through the _LTRasterDlgImgEvents_D interface; both ints go to
        /// the handler unchanged.
        /// </summary>
        public void DlgHelp(int DlgFrom, int CtlID)
        {
            // Add stores the delegate only after Advise returns, so an event arriving in between
            // finds null here and is dropped instead of throwing.
            if (m_DlgHelpDelegate != null)
            {
                m_DlgHelpDelegate(DlgFrom, CtlID);
            }
        }

        /// <summary>
        /// Internal, so only code in this assembly, in practice the provider's add, creates sinks;
        /// they start with no cookie and no handler until add fills both.
        /// </summary>
        internal _LTRasterDlgImgEvents_D_SinkHelper()
        {
            m_dwCookie = 0;
            m_DlgHelpDelegate = null;
        }
    }
    
	/// <summary>
	/// The .NET signature for DlgHelp handlers, matching the event interface method;
	/// ComVisible(false) keeps the delegate type out of anything exported to COM.
	/// </summary>
	[ComVisible(false)]
    public delegate void _LTRasterDlgImgEvents_D_DlgHelpEventHandler([In] int DlgFrom, [In] int CtlID);


    /// <summary>
    /// Two named positions with values 0 and 1.
    /// </summary>
    public enum LocationConstants
    {
        
        INSIDE_BITMAP = 0,
        
        OUTSIDE_BITMAP = 1,
    }

    /// <summary>
    /// The component's default interface. Because it is dual, early-bound calls use the order of
    /// the members below as vtable slots, while late-bound IDispatch callers use the DispIds.
    /// Inserting, removing or reordering members shifts every later slot and makes calls land on
    /// the wrong native method.
    /// </summary>
    [ComImport()]
    [GuidAttribute("00140BBD-B1BA-11CE-ABC6-F5B2E79D9E3F")]
    [InterfaceTypeAttribute(ComInterfaceType.InterfaceIsDual)]
    [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    [ComVisible(true)]
    public interface ILEADRasterDlgImg_D
    {

        #region ---- Properties
        /// <summary>
        /// C# interfaces cannot declare a property that takes an index, so each indexed property is
        /// a get_/set_ pair sharing one DispId. The index is not checked here; whatever range
        /// applies is enforced, if at all, by the component.
        /// </summary>
        [DispId(38)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        int get_RedHistogram(int iIndex);

        [DispId(38)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void set_RedHistogram(int iIndex, [In] int pVal);


        /// <summary>
        /// Same indexed get/set pattern as the red entries, under DispId 39.
        /// </summary>
        [DispId(39)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        int get_GreenHistogram(int iIndex);

        [DispId(39)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void set_GreenHistogram(int iIndex, [In] int pVal);


        /// <summary>
        /// Same indexed get/set pattern as the red entries, under DispId 40.
        /// </summary>
        [DispId(40)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        int get_BlueHistogram(int iIndex);

        [DispId(40)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        void set_BlueHistogram(int iIndex, [In] int pVal);


        /// <summary>
        /// Unlike the histogram entries, the item properties take a short index. The BSTR the
        /// component returns is copied into a managed string, and the marshaler then frees the
        /// native BSTR.
        /// </summary>
        [DispId(45)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        string get_ItemFileName(short iIndex);

        /// <summary>
        /// The managed string is passed as a BSTR allocated for the duration of the call.
        /// </summary>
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
        /// The item bitmap travels as a plain 32-bit int with no marshaling conversion.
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
        /// Each Show method passes the owner window handle as a 32-bit int and returns the
        /// component's short result unchanged. The enums further down are bit flags whose names
        /// match these dialogs one for one.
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

        #region ---- Properties used by the program
        /// <summary>
        /// Scalar properties, appended after the methods. Their DispIds (201 on) are this
        /// wrapper's own, chosen clear of the ones above; an early-bound call goes by vtable slot,
        /// not by DispId. The stand-in dialog object (stubs/ole32) answers every slot alike.
        /// BackColor and the pen colours are OLE_COLOR values (0x00BBGGRR).
        /// </summary>
        [DispId(201)]
        int Bitmap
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
        int UIFlags
        {
            [DispId(202)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            get;
            [DispId(202)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            [param: In]
            set;
        }

        /// <summary>
        /// Read-only: with no setter, assigning it from C# does not compile.
        /// </summary>
        [DispId(203)]
        int DialogStatus
        {
            [DispId(203)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            get;
        }

        /// <summary>
        /// Passed through as a raw int with no scaling or range check on this side.
        /// </summary>
        [DispId(204)]
        int Angle
        {
            [DispId(204)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            get;
            [DispId(204)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            [param: In]
            set;
        }

        /// <summary>
        /// Declared uint so every OLE_COLOR value fits without a sign. For example, pure red is
        /// 0x000000FF and pure blue is 0x00FF0000. System.Drawing.ColorTranslator.ToOle yields this
        /// layout as an int, which needs a cast to uint.
        /// </summary>
        [DispId(205)]
        [ComAliasName("stdole.OLE_COLOR")]
        uint BackColor
        {
            [DispId(205)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            get;
            [DispId(205)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            [param: In, ComAliasName("stdole.OLE_COLOR")]
            set;
        }

        /// <summary>
        /// A bool on a COM interface member with no MarshalAs is marshaled as VARIANT_BOOL, so true
        /// crosses as -1 and false as 0.
        /// </summary>
        [DispId(206)]
        bool EnableHorizontal
        {
            [DispId(206)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            get;
            [DispId(206)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            [param: In]
            set;
        }

        /// <summary>
        /// Same colour layout as BackColor; for example, a pure red pen is 0x000000FF.
        /// </summary>
        [DispId(207)]
        [ComAliasName("stdole.OLE_COLOR")]
        uint RedChannelPenColor
        {
            [DispId(207)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            get;
            [DispId(207)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            [param: In, ComAliasName("stdole.OLE_COLOR")]
            set;
        }

        /// <summary>
        /// Same layout; a pure green pen is 0x0000FF00.
        /// </summary>
        [DispId(208)]
        [ComAliasName("stdole.OLE_COLOR")]
        uint GreenChannelPenColor
        {
            [DispId(208)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            get;
            [DispId(208)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            [param: In, ComAliasName("stdole.OLE_COLOR")]
            set;
        }

        /// <summary>
        /// Same layout; a pure blue pen is 0x00FF0000.
        /// </summary>
        [DispId(209)]
        [ComAliasName("stdole.OLE_COLOR")]
        uint BlueChannelPenColor
        {
            [DispId(209)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            get;
            [DispId(209)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            [param: In, ComAliasName("stdole.OLE_COLOR")]
            set;
        }
        #endregion
                
    }
    /// <summary>
    /// Creatable COM class. Running "new" on it, directly or through the LEADRasterDlgImg_D
    /// interface, creates the component registered under this GUID. The ComSourceInterfaces string
    /// is a null-separated list ending in a double null, and it names the single event interface.
    /// </summary>
    [ComImport()]
    [GuidAttribute("00140BBB-B1BA-11CE-ABC6-F5B2E79D9E3F")]
    [ClassInterfaceAttribute(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComSourceInterfaces("LTRASTERDLGIMGLib_D._LTRasterDlgImgEvents_D\0\0")]
    public class LEADRasterDlgImg_DClass : ILEADRasterDlgImg_D, LEADRasterDlgImg_D, _LTRasterDlgImgEvents_D_Event
    {

        #region ---- Properties

        /// <summary>
        /// Every member below is virtual extern with a runtime-supplied body that forwards the call
        /// to the COM object. The class therefore adds no behaviour of its own, and each signature
        /// must stay identical to its interface counterpart.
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
        /// <summary>
        /// Same forwarding for the dialog methods: the window handle goes in as an int and the
        /// component's short comes back untouched.
        /// </summary>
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


        #region ---- Properties used by the program
        /// <summary>
        /// The same properties, with the same DispIds, as at the end of ILEADRasterDlgImg_D.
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
        public virtual extern int Angle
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
        [ComAliasName("stdole.OLE_COLOR")]
        public virtual extern uint BackColor
        {
            [DispId(205)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            get;
            [DispId(205)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            [param: In, ComAliasName("stdole.OLE_COLOR")]
            set;
        }

        [DispId(206)]
        public virtual extern bool EnableHorizontal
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
        [ComAliasName("stdole.OLE_COLOR")]
        public virtual extern uint RedChannelPenColor
        {
            [DispId(207)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            get;
            [DispId(207)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            [param: In, ComAliasName("stdole.OLE_COLOR")]
            set;
        }

        [DispId(208)]
        [ComAliasName("stdole.OLE_COLOR")]
        public virtual extern uint GreenChannelPenColor
        {
            [DispId(208)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            get;
            [DispId(208)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            [param: In, ComAliasName("stdole.OLE_COLOR")]
            set;
        }

        [DispId(209)]
        [ComAliasName("stdole.OLE_COLOR")]
        public virtual extern uint BlueChannelPenColor
        {
            [DispId(209)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            get;
            [DispId(209)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            [param: In, ComAliasName("stdole.OLE_COLOR")]
            set;
        }
        #endregion


        /// <summary>
        /// The runtime hands add and remove to _LTRasterDlgImgEvents_D_EventProvider (see the
        /// ComEventInterface attribute of _LTRasterDlgImgEvents_D_Event).
        /// </summary>
        [method: MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        public virtual extern event _LTRasterDlgImgEvents_D_DlgHelpEventHandler DlgHelp;


    }
    /// <summary>
    /// Values are distinct powers of two, so they combine with |; for example,
    /// HISTOGRAM_SHOW_CONTEXTHELP | HISTOGRAM_USERPENCOLORS is 1 | 4 = 5. These enums have no Flags
    /// attribute, so ToString on a combined value prints the number, "5", rather than the names.
    /// </summary>
    public enum HistogramDlgConstants
    {
        
        HISTOGRAM_SHOW_CONTEXTHELP = 1,
        
        HISTOGRAM_SHOW_VIEWSTYLE = 2,
        
        HISTOGRAM_USERPENCOLORS = 4,
    }
    
    /// <summary>
    /// Eight flags from 1 to 128 fill the low byte, so setting every flag gives 255.
    /// </summary>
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
    
    /// <summary>
    /// Seven flags from 1 to 64; setting all of them gives 127.
    /// </summary>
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
    
    /// <summary>
    /// Five flags from 1 to 16; setting all of them gives 31.
    /// </summary>
    public enum ShearDlgConstants
    {
        
        SHEAR_AUTOPROCESS = 1,
        
        SHEAR_SHOW_CONTEXTHELP = 2,
        
        SHEAR_SHOW_PREVIEW = 4,
        
        SHEAR_SHOW_BACKCOLOR = 8,
        
        SHEAR_SHOW_HORIZONTAL = 16,
    }
    
    /// <summary>
    /// Eight flags from 1 to 128; setting all of them gives 255.
    /// </summary>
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
    
    /// <summary>
    /// Only 1, 2, 4 and 128 are named, leaving 8 to 64 unassigned, so setting every flag gives 135.
    /// </summary>
    public enum AutoTrimDlgConstants
    {
        
        AUTOTRIM_AUTOPROCESS = 1,
        
        AUTOTRIM_SHOW_CONTEXTHELP = 2,
        
        AUTOTRIM_SHOW_PREVIEW = 4,
        
        AUTOTRIM_SHOW_APPLY = 128,
    }
    
    /// <summary>
    /// Nine flags; ADDFRAME_SHOW_APPLY at 256 is the only one beyond the low byte, and setting all
    /// of them gives 511.
    /// </summary>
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
    
    /// <summary>
    /// Eight flags from 1 to 128; setting all of them gives 255.
    /// </summary>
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
    /// Outgoing interface, dispatch only. The component raises events by calling IDispatch.Invoke
    /// on each advised sink, and the sink helper implements this interface to receive those calls.
    /// </summary>
    [ComImport()]
    [GuidAttribute("00140BBE-B1BA-11CE-ABC6-F5B2E79D9E3F")]
    [InterfaceTypeAttribute(ComInterfaceType.InterfaceIsIDispatch)]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    public interface _LTRasterDlgImgEvents_D
    {
        /// <summary>
        /// Reached with DispId 1; DlgFrom and CtlID arrive as ints and reach the sink's handler
        /// unchanged.
        /// </summary>
        [DispId(1)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime), PreserveSig]
        void DlgHelp([In] int DlgFrom, [In] int CtlID);
    }

    /// <summary>
    /// The coclass interface: the type callers declare a dialog object with. It adds nothing to
    /// the default interface and the events; "new" on it creates LEADRasterDlgImg_DClass.
    /// </summary>
    [ComImport()]
    [GuidAttribute("00140BBD-B1BA-11CE-ABC6-F5B2E79D9E3F")]
    [CoClass(typeof(LEADRasterDlgImg_DClass))]
    public interface LEADRasterDlgImg_D : ILEADRasterDlgImg_D, _LTRasterDlgImgEvents_D_Event
    {
    }

    /// <summary>
    /// The events of _LTRasterDlgImgEvents_D as .NET events; the runtime routes them through
    /// _LTRasterDlgImgEvents_D_EventProvider.
    /// </summary>
    [ComEventInterface(typeof(_LTRasterDlgImgEvents_D), typeof(_LTRasterDlgImgEvents_D_EventProvider))]
    [TypeLibType(TypeLibTypeFlags.FHidden)]
    [ComVisible(false)]
    public interface _LTRasterDlgImgEvents_D_Event
    {
        /// <summary>
        /// Subscribing through a LEADRasterDlgImg_D or class reference lands in the provider's add
        /// and remove accessors.
        /// </summary>
        event _LTRasterDlgImgEvents_D_DlgHelpEventHandler DlgHelp;
    }

    /// <summary>
    /// Connects DlgHelp handlers to the component: each handler added gets its own sink helper,
    /// advised on the component's connection point for _LTRasterDlgImgEvents_D; removing the
    /// handler unadvises that sink. The runtime creates the provider with the COM object.
    /// </summary>
    internal sealed class _LTRasterDlgImgEvents_D_EventProvider : _LTRasterDlgImgEvents_D_Event, System.IDisposable
    {
        /// <summary>
        /// The COM object passed to the constructor; it is only used on an add that finds no
        /// connection point.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer m_ConnectionPointContainer;
        /// <summary>
        /// Null until the first add and again after Dispose; add and Dispose test it to tell
        /// whether the provider is connected.
        /// </summary>
        private System.Runtime.InteropServices.ComTypes.IConnectionPoint m_ConnectionPoint;
        /// <summary>
        /// Sinks in subscription order, created together with the connection point, so it is null
        /// exactly when nothing has been looked up since creation or since Dispose.
        /// </summary>
        private System.Collections.ArrayList m_aEventSinkHelpers;

        /// <summary>
        /// The cast throws InvalidCastException if the object is not a connection point container.
        /// Nothing is connected here; the lookup waits for the first handler.
        /// </summary>
        public _LTRasterDlgImgEvents_D_EventProvider(object pointContainer)
        {
            m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)pointContainer;
        }

        public event _LTRasterDlgImgEvents_D_DlgHelpEventHandler DlgHelp
        {
            add
            {
                // Add, remove and Dispose all lock the provider because they read and replace the
                // same list and connection point.
                lock (this)
                {
                    // The first add, or the first add after Dispose, looks up the connection point
                    // by the event interface's IID and starts a new sink list.
                    if (m_ConnectionPoint == null)
                    {
                        System.Guid iid = typeof(_LTRasterDlgImgEvents_D).GUID;
                        // A failing HRESULT from FindConnectionPoint surfaces as an exception
                        // here, before the sink list is created.
                        m_ConnectionPointContainer.FindConnectionPoint(ref iid, out m_ConnectionPoint);
                        m_aEventSinkHelpers = new System.Collections.ArrayList();
                    }
                    // Each handler gets its own sink, even if it was added before. Adding the same
                    // delegate twice advises two sinks, so one event runs it twice and one remove
                    // detaches only the first.
                    _LTRasterDlgImgEvents_D_SinkHelper sink = new _LTRasterDlgImgEvents_D_SinkHelper();
                    int cookie;
                    // If Advise throws, the sink never reaches the list, so remove and Dispose
                    // will not try to unadvise it.
                    m_ConnectionPoint.Advise(sink, out cookie);
                    sink.m_dwCookie = cookie;
                    sink.m_DlgHelpDelegate = value;
                    m_aEventSinkHelpers.Add(sink);
                }
            }
            remove
            {
                lock (this)
                {
                    // Removing before any add, or after Dispose, does nothing.
                    if (m_aEventSinkHelpers == null)
                        return;
                    for (int i = 0; i < m_aEventSinkHelpers.Count; i++)
                    {
                        _LTRasterDlgImgEvents_D_SinkHelper sink = (_LTRasterDlgImgEvents_D_SinkHelper)m_aEventSinkHelpers[i];
                        // Delegate Equals compares target and method, so a new delegate made from
                        // the same method on the same object finds the sink added earlier; the
                        // search stops at the first match.
                        if (sink.m_DlgHelpDelegate != null && sink.m_DlgHelpDelegate.Equals(value))
                        {
                            // The sink leaves the list before Unadvise, and break ends the loop at
                            // once, so the index shift from RemoveAt never skips an element.
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(sink.m_dwCookie);
                            break;
                        }
                    }
                }
            }
        }

        /// <summary>
        /// Unadvises every sink still connected and lets go of the connection point.
        /// </summary>
        public void Dispose()
        {
            lock (this)
            {
                // Dispose before any add, or a second Dispose, returns here.
                if (m_ConnectionPoint == null)
                    return;
                foreach (_LTRasterDlgImgEvents_D_SinkHelper sink in m_aEventSinkHelpers)
                    m_ConnectionPoint.Unadvise(sink.m_dwCookie);
                // Releases the runtime wrapper's reference to the connection point; the container
                // reference from the constructor stays held.
                Marshal.ReleaseComObject(m_ConnectionPoint);
                // Clearing both fields makes a later add look the connection point up again, and
                // makes a later remove or Dispose return early.
                m_ConnectionPoint = null;
                m_aEventSinkHelpers = null;
            }
        }
    }
}
