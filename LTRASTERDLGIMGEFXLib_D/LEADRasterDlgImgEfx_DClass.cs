/*
 * Declares the managed class for a COM image-effect dialog component. Each Show method opens one
 * effect dialog under a caller-supplied parent window and returns a short. The properties read and
 * write settings and the working image on that same COM object, so values set through them are
 * state that later Show calls on that instance share. Paired get_/set_ methods expose the indexed
 * Item properties, and the DlgHelp event reports help requests from the dialogs. Every member is
 * extern, so each call crosses the runtime's COM interop layer rather than running managed code.
 */
namespace LTRASTERDLGIMGEFXLib_D
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// FCanCreate and the Guid make this the creatable coclass, so constructing it activates the
    /// component by that class ID. ComImport means there is no managed implementation behind any
    /// member. ComSourceInterfaces takes a null-separated list of event interface names ended by a
    /// double null, here naming one interface. ClassInterfaceType.None suppresses an automatic
    /// class interface, so callers reach the object through the interfaces it lists.
    /// </summary>
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [Guid("00140BCF-B1BA-11CE-ABC6-F5B2E79D9E3F")]
    [ComImport]
    [ComSourceInterfaces("LTRASTERDLGIMGEFXLib_D._LTRasterDlgImgEfxEvents_D\0\0")]
    [ClassInterface(ClassInterfaceType.None)]
    public class LEADRasterDlgImgEfx_DClass : ILEADRasterDlgImgEfx_D, LEADRasterDlgImgEfx_D, _LTRasterDlgImgEfxEvents_D_Event
    {
        /// <summary>
        /// Every member is an extern InternalCall with no body: the runtime forwards the call to
        /// the COM object, and the DispId values must match the type library's dispatch IDs or
        /// late-bound calls reach the wrong member.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(53)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string get_ItemFileName(short iIndex);
        /// <summary>
        /// The setter shares DispId 53 with get_ItemFileName; IDispatch tells them apart by invoke
        /// kind (property get versus property put), and the leading iIndex makes this one indexed
        /// property. C# cannot declare named indexed properties, so the pair appears as two
        /// SpecialName methods.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(53)]
        public virtual extern void set_ItemFileName(short iIndex, [MarshalAs(UnmanagedType.BStr), In] string pVal);
        /// <summary>
        /// Same get/put pairing as ItemFileName under DispId 54. The marshaler turns the returned
        /// BSTR into a managed string, so the caller never handles the native string.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(54)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string get_ItemDescription(short iIndex);
        /// <summary>
        /// [In] on pVal marshals the string into the call only, so nothing the component does to
        /// that buffer is copied back into the caller's string.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(54)]
        public virtual extern void set_ItemDescription(short iIndex, [MarshalAs(UnmanagedType.BStr), In] string pVal);
        /// <summary>
        /// The bitmap item is passed as a plain 32-bit int, not a managed object, so the caller is
        /// responsible for what that number refers to and for its lifetime.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(56)]
        public virtual extern int get_ItemBitmap([In] short iIndex);
        /// <summary>
        /// The put half of DispId 56; DispId 55 sits between ItemDescription and ItemBitmap and is
        /// not declared here. Like the other Item members, the index is a 16-bit short, so an int
        /// index must be cast and only values from -32768 to 32767 reach the component.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(56)]
        public virtual extern void set_ItemBitmap([In] short iIndex, [In] int pVal);
        /// <summary>
        /// Each Show method takes the parent window handle as a 32-bit int. A handle from IntPtr
        /// has to be narrowed to int before the call, which only holds where handles fit in 32
        /// bits. The short return value is handed back to the caller unchanged.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(73)]
        public virtual extern short ShowMotionBlurDlg([In] int hWnd);
        /// <summary>
        /// The Show methods take DispIds 73 through 116 one apiece, in the order they are declared
        /// here, so ShowMotionBlurDlg is 73 and ShowStitchDlg is 116 (73 plus 43 further methods).
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(74)]
        public virtual extern short ShowRadialBlurDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(75)]
        public virtual extern short ShowZoomBlurDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(76)]
        public virtual extern short ShowGaussianBlurDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(77)]
        public virtual extern short ShowAverageDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(78)]
        public virtual extern short ShowMedianDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(79)]
        public virtual extern short ShowMaxFilterDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(80)]
        public virtual extern short ShowMinFilterDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(81)]
        public virtual extern short ShowSharpenDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(82)]
        public virtual extern short ShowAntiAliasDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(83)]
        public virtual extern short ShowAddNoiseDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(84)]
        public virtual extern short ShowOilifyDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(85)]
        public virtual extern short ShowMosaicDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(86)]
        public virtual extern short ShowSwirlDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(87)]
        public virtual extern short ShowWindDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(88)]
        public virtual extern short ShowShiftDifferenceFilterDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(89)]
        public virtual extern short ShowEmbossDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(90)]
        public virtual extern short ShowGradientFilterDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(91)]
        public virtual extern short ShowLaplacianFilterDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(92)]
        public virtual extern short ShowSobelFilterDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(93)]
        public virtual extern short ShowPrewittFilterDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(94)]
        public virtual extern short ShowLineSegmentFilterDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(95)]
        public virtual extern short ShowErosionFilterDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(96)]
        public virtual extern short ShowDilationFilterDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(97)]
        public virtual extern short ShowUnsharpMaskDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(98)]
        public virtual extern short ShowMultiplyDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(99)]
        public virtual extern short ShowFreeHandWaveDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(100)]
        public virtual extern short ShowZoomWaveDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(101)]
        public virtual extern short ShowRadialWaveDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(102)]
        public virtual extern short ShowWaveDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(103)]
        public virtual extern short ShowWaveShearDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(104)]
        public virtual extern short ShowPunchDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(105)]
        public virtual extern short ShowRippleDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(106)]
        public virtual extern short ShowBendingDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(107)]
        public virtual extern short ShowSpherizeDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(108)]
        public virtual extern short ShowCylindricalDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(109)]
        public virtual extern short ShowImpressionistDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(110)]
        public virtual extern short ShowPixelateDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(111)]
        public virtual extern short ShowEdgeDetectorDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(112)]
        public virtual extern short ShowPicturizeDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(113)]
        public virtual extern short ShowContourFilterDlg([In] int hWnd);
        /// <summary>
        /// ShowAddBitmapsDlg, ShowUnderlayDlg and ShowStitchDlg follow the same single-handle
        /// signature as the filter dialogs; any further input they use has to come from properties
        /// set on this object beforehand.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(114)]
        public virtual extern short ShowAddBitmapsDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(115)]
        public virtual extern short ShowUnderlayDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(116)]
        public virtual extern short ShowStitchDlg([In] int hWnd);
        /// <summary>
        /// This DispId jumps from 116 to 121, so 117 to 120 are not used by this class; a new
        /// member must not reuse an ID that the type library already assigns.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(121)]
        public virtual extern short ShowPolarDlg([In] int hWnd);
        /// <summary>
        /// The same properties, with the same DispIds, as at the end of ILEADRasterDlgImgEfx_D.
        /// </summary>
        [DispId(201)]
        public virtual extern int Bitmap
        {
            // MethodCodeType.Runtime on each accessor means the runtime supplies the body. The
            // accessor repeats the property's DispId 201 so that both the property and its get
            // half bind to the same dispatch member.
            [DispId(201)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            get;
            // [param: In] marshals the assigned value one way into the component, and since it is
            // a plain int nothing is copied back.
            [DispId(201)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            [param: In]
            set;
        }
        /// <summary>
        /// The properties take DispIds 201 to 215, one per property in declaration order. UIFlags
        /// is a raw int, so flag values are combined by the caller and passed through unchecked on
        /// the managed side.
        /// </summary>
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
        /// <summary>
        /// Only a get accessor is declared, so assigning DialogStatus does not compile; callers can
        /// only read the value the component holds.
        /// </summary>
        [DispId(203)]
        public virtual extern int DialogStatus
        {
            [DispId(203)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            get;
        }
        /// <summary>
        /// Range, Threshold, Dimension, Radius, Angle, Sharpness and Amount are all plain ints
        /// passed through unchanged, so any range check on them happens inside the component, not
        /// here.
        /// </summary>
        [DispId(204)]
        public virtual extern int Range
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
        /// Typed with an enum from LTRASTERDLGKRNLib_D and marshalled as its underlying int. Any
        /// int can be cast to the enum and passed, not only the named members; CHANNEL_MASTER
        /// reaches the component as 0.
        /// </summary>
        [DispId(205)]
        public virtual extern LTRASTERDLGKRNLib_D.ChannelConstants Channel
        {
            [DispId(205)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            get;
            // Setting the channel stores it on the COM object, so it applies to whichever Show
            // call uses it next on this instance.
            [DispId(205)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            [param: In]
            set;
        }
        [DispId(206)]
        public virtual extern int Threshold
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
        public virtual extern int Dimension
        {
            [DispId(207)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            get;
            [DispId(207)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            [param: In]
            set;
        }
        /// <summary>
        /// Also crosses as its underlying int. Assigning AntiAliasConstants.ANTIALIAS_TYPE3 sends
        /// the value 3.
        /// </summary>
        [DispId(208)]
        public virtual extern LTRASTERDLGKRNLib_D.AntiAliasConstants AntiAliasFilter
        {
            [DispId(208)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            get;
            [DispId(208)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            [param: In]
            set;
        }
        /// <summary>
        /// Like the other int settings, Radius is not validated here; a negative or out-of-range
        /// value is forwarded as is, and the component decides what happens.
        /// </summary>
        [DispId(209)]
        public virtual extern int Radius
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
        public virtual extern int Angle
        {
            [DispId(210)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            get;
            [DispId(210)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            [param: In]
            set;
        }
        /// <summary>
        /// The only bool property. COM interop marshals bool on such interfaces as VARIANT_BOOL by
        /// default, so true crosses as -1 and false as 0, and any nonzero value coming back reads
        /// as true.
        /// </summary>
        [DispId(211)]
        public virtual extern bool EnableUniDirectional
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
        public virtual extern int Sharpness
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
        public virtual extern int Amount
        {
            [DispId(213)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            get;
            [DispId(213)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            [param: In]
            set;
        }
        /// <summary>
        /// ImageEffectFlags is another raw int of caller-combined bits; the class adds no named
        /// constants for it, so callers must supply values that the component accepts.
        /// </summary>
        [DispId(214)]
        public virtual extern int ImageEffectFlags
        {
            [DispId(214)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            get;
            [DispId(214)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            [param: In]
            set;
        }
        /// <summary>
        /// Crosses as an int like the other enum properties.
        /// EdgeDetectorConstants.EDGEDETECT_FILTER_0101 is 0x101, so assigning it sends 257.
        /// </summary>
        [DispId(215)]
        public virtual extern LTRASTERDLGKRNLib_D.EdgeDetectorConstants EdgeDetectionFilterType
        {
            [DispId(215)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            get;
            // The put half of DispId 215. Because this is a COM call, a value the component
            // rejects surfaces as an exception from the interop layer when it returns a failure
            // HRESULT, not as a managed range check.
            [DispId(215)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            [param: In]
            set;
        }
        /// <summary>
        /// The runtime hands add and remove to _LTRasterDlgImgEfxEvents_D_EventProvider (see the
        /// ComEventInterface attribute of _LTRasterDlgImgEfxEvents_D_Event).
        /// </summary>
        [method: MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
        public virtual extern event _LTRasterDlgImgEfxEvents_D_DlgHelpEventHandler DlgHelp;
    }
}
