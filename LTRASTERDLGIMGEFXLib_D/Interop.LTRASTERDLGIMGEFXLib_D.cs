namespace LTRASTERDLGIMGEFXLib_D
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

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
        [DispId(0x35)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string get_ItemFileName(short iIndex);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(0x35)]
        public virtual extern void set_ItemFileName(short iIndex, [MarshalAs(UnmanagedType.BStr), In] string pVal);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(0x36)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string get_ItemDescription(short iIndex);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(0x36)]
        public virtual extern void set_ItemDescription(short iIndex, [MarshalAs(UnmanagedType.BStr), In] string pVal);
        /// <summary>
        /// The bitmap item is passed as a plain 32-bit int, not a managed object, so the caller is
        /// responsible for what that number refers to and for its lifetime.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(0x38)]
        public virtual extern int get_ItemBitmap([In] short iIndex);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [SpecialName]
        [DispId(0x38)]
        public virtual extern void set_ItemBitmap([In] short iIndex, [In] int pVal);
        /// <summary>
        /// Each Show method takes the parent window handle as a 32-bit int. A handle from IntPtr
        /// has to be narrowed to int before the call, which only holds where handles fit in 32
        /// bits. The short return value is handed back to the caller unchanged.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x49)]
        public virtual extern short ShowMotionBlurDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x4a)]
        public virtual extern short ShowRadialBlurDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x4b)]
        public virtual extern short ShowZoomBlurDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x4c)]
        public virtual extern short ShowGaussianBlurDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x4d)]
        public virtual extern short ShowAverageDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x4e)]
        public virtual extern short ShowMedianDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x4f)]
        public virtual extern short ShowMaxFilterDlg([In] int hWnd);
        /// <summary>
        /// DispIds here mix decimal and hex: 80 is 0x50, 90 is 0x5a, 100 is 0x64 and 110 is 0x6e,
        /// so the sequence from 0x49 up to 0x74 has no gaps.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(80)]
        public virtual extern short ShowMinFilterDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x51)]
        public virtual extern short ShowSharpenDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x52)]
        public virtual extern short ShowAntiAliasDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x53)]
        public virtual extern short ShowAddNoiseDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x54)]
        public virtual extern short ShowOilifyDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x55)]
        public virtual extern short ShowMosaicDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x56)]
        public virtual extern short ShowSwirlDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x57)]
        public virtual extern short ShowWindDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x58)]
        public virtual extern short ShowShiftDifferenceFilterDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x59)]
        public virtual extern short ShowEmbossDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(90)]
        public virtual extern short ShowGradientFilterDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x5b)]
        public virtual extern short ShowLaplacianFilterDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x5c)]
        public virtual extern short ShowSobelFilterDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x5d)]
        public virtual extern short ShowPrewittFilterDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x5e)]
        public virtual extern short ShowLineSegmentFilterDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x5f)]
        public virtual extern short ShowErosionFilterDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x60)]
        public virtual extern short ShowDilationFilterDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x61)]
        public virtual extern short ShowUnsharpMaskDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x62)]
        public virtual extern short ShowMultiplyDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x63)]
        public virtual extern short ShowFreeHandWaveDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(100)]
        public virtual extern short ShowZoomWaveDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x65)]
        public virtual extern short ShowRadialWaveDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x66)]
        public virtual extern short ShowWaveDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x67)]
        public virtual extern short ShowWaveShearDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x68)]
        public virtual extern short ShowPunchDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x69)]
        public virtual extern short ShowRippleDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6a)]
        public virtual extern short ShowBendingDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6b)]
        public virtual extern short ShowSpherizeDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6c)]
        public virtual extern short ShowCylindricalDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6d)]
        public virtual extern short ShowImpressionistDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(110)]
        public virtual extern short ShowPixelateDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x6f)]
        public virtual extern short ShowEdgeDetectorDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x70)]
        public virtual extern short ShowPicturizeDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x71)]
        public virtual extern short ShowContourFilterDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x72)]
        public virtual extern short ShowAddBitmapsDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x73)]
        public virtual extern short ShowUnderlayDlg([In] int hWnd);
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x74)]
        public virtual extern short ShowStitchDlg([In] int hWnd);
        /// <summary>
        /// This DispId jumps from 0x74 to 0x79, so 0x75 to 0x78 are not used by this class; a new
        /// member must not reuse an ID that the type library already assigns.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(0x79)]
        public virtual extern short ShowPolarDlg([In] int hWnd);
        /// <summary>
        /// The same properties, with the same DispIds, as at the end of ILEADRasterDlgImgEfx_D.
        /// </summary>
        [DispId(0xc9)]
        public virtual extern int Bitmap
        {
            [DispId(0xc9)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            get;
            [DispId(0xc9)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            [param: In]
            set;
        }
        [DispId(0xca)]
        public virtual extern int UIFlags
        {
            [DispId(0xca)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            get;
            [DispId(0xca)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            [param: In]
            set;
        }
        [DispId(0xcb)]
        public virtual extern int DialogStatus
        {
            [DispId(0xcb)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            get;
        }
        [DispId(0xcc)]
        public virtual extern int Range
        {
            [DispId(0xcc)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            get;
            [DispId(0xcc)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            [param: In]
            set;
        }
        [DispId(0xcd)]
        public virtual extern LTRASTERDLGKRNLib_D.ChannelConstants Channel
        {
            [DispId(0xcd)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            get;
            [DispId(0xcd)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            [param: In]
            set;
        }
        [DispId(0xce)]
        public virtual extern int Threshold
        {
            [DispId(0xce)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            get;
            [DispId(0xce)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            [param: In]
            set;
        }
        [DispId(0xcf)]
        public virtual extern int Dimension
        {
            [DispId(0xcf)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            get;
            [DispId(0xcf)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            [param: In]
            set;
        }
        [DispId(0xd0)]
        public virtual extern LTRASTERDLGKRNLib_D.AntiAliasConstants AntiAliasFilter
        {
            [DispId(0xd0)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            get;
            [DispId(0xd0)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            [param: In]
            set;
        }
        [DispId(0xd1)]
        public virtual extern int Radius
        {
            [DispId(0xd1)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            get;
            [DispId(0xd1)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            [param: In]
            set;
        }
        [DispId(0xd2)]
        public virtual extern int Angle
        {
            [DispId(0xd2)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            get;
            [DispId(0xd2)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            [param: In]
            set;
        }
        [DispId(0xd3)]
        public virtual extern bool EnableUniDirectional
        {
            [DispId(0xd3)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            get;
            [DispId(0xd3)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            [param: In]
            set;
        }
        [DispId(0xd4)]
        public virtual extern int Sharpness
        {
            [DispId(0xd4)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            get;
            [DispId(0xd4)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            [param: In]
            set;
        }
        [DispId(0xd5)]
        public virtual extern int Amount
        {
            [DispId(0xd5)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            get;
            [DispId(0xd5)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            [param: In]
            set;
        }
        [DispId(0xd6)]
        public virtual extern int ImageEffectFlags
        {
            [DispId(0xd6)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            get;
            [DispId(0xd6)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            [param: In]
            set;
        }
        [DispId(0xd7)]
        public virtual extern LTRASTERDLGKRNLib_D.EdgeDetectorConstants EdgeDetectionFilterType
        {
            [DispId(0xd7)]
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
            get;
            [DispId(0xd7)]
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
