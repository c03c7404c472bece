/*
 * Declares the COM dual interface for the image-effect dialogs: three indexed item properties
 * written as get_/set_ method pairs, one Show…Dlg method per effect that takes a window handle as
 * an int and returns a short, and scalar properties that carry the effect settings. Settings and
 * dialogs live on the same interface, so one object carries both. DialogStatus is the only
 * read-only property.
 */
namespace LTRASTERDLGIMGEFXLib_D
{
	using System;
	using System.Runtime.InteropServices;


	/// <summary>
	/// Member order and dispatch IDs have to match the type library: the interface is dual, so an
	/// early-bound call goes by vtable slot and a late-bound one by DispId.
	/// </summary>
	[TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable), ComImport, Guid("00140BD1-B1BA-11CE-ABC6-F5B2E79D9E3F")]
	public interface ILEADRasterDlgImgEfx_D
	{
		/// <summary>
		/// A get_/set_ pair sharing one DispId is how an indexed property appears here: IDispatch
		/// tells the two apart by invoke kind (property get or put), not by id.
		/// </summary>
		[DispId(53)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string get_ItemFileName(short iIndex);
		[DispId(53)]
		void set_ItemFileName(short iIndex, [MarshalAs(UnmanagedType.BStr), In] string pVal);
		[DispId(54)]
		[return: MarshalAs(UnmanagedType.BStr)]
		string get_ItemDescription(short iIndex);
		[DispId(54)]
		void set_ItemDescription(short iIndex, [MarshalAs(UnmanagedType.BStr), In] string pVal);
		/// <summary>
		/// The index is a 16-bit short, so item indexes above 32767 cannot be passed.
		/// </summary>
		[DispId(56)]
		int get_ItemBitmap([In] short iIndex);
		[DispId(56)]
		void set_ItemBitmap([In] short iIndex, [In] int pVal);
		/// <summary>
		/// hWnd is a 32-bit int, so a handle held as IntPtr has to be narrowed to int before this
		/// call.
		/// </summary>
		[DispId(73)]
		short ShowMotionBlurDlg([In] int hWnd);
		[DispId(74)]
		short ShowRadialBlurDlg([In] int hWnd);
		[DispId(75)]
		short ShowZoomBlurDlg([In] int hWnd);
		[DispId(76)]
		short ShowGaussianBlurDlg([In] int hWnd);
		[DispId(77)]
		short ShowAverageDlg([In] int hWnd);
		[DispId(78)]
		short ShowMedianDlg([In] int hWnd);
		[DispId(79)]
		short ShowMaxFilterDlg([In] int hWnd);
		[DispId(80)]
		short ShowMinFilterDlg([In] int hWnd);
		[DispId(81)]
		short ShowSharpenDlg([In] int hWnd);
		[DispId(82)]
		short ShowAntiAliasDlg([In] int hWnd);
		[DispId(83)]
		short ShowAddNoiseDlg([In] int hWnd);
		[DispId(84)]
		short ShowOilifyDlg([In] int hWnd);
		[DispId(85)]
		short ShowMosaicDlg([In] int hWnd);
		[DispId(86)]
		short ShowSwirlDlg([In] int hWnd);
		[DispId(87)]
		short ShowWindDlg([In] int hWnd);
		[DispId(88)]
		short ShowShiftDifferenceFilterDlg([In] int hWnd);
		[DispId(89)]
		short ShowEmbossDlg([In] int hWnd);
		[DispId(90)]
		short ShowGradientFilterDlg([In] int hWnd);
		[DispId(91)]
		short ShowLaplacianFilterDlg([In] int hWnd);
		[DispId(92)]
		short ShowSobelFilterDlg([In] int hWnd);
		[DispId(93)]
		short ShowPrewittFilterDlg([In] int hWnd);
		[DispId(94)]
		short ShowLineSegmentFilterDlg([In] int hWnd);
		[DispId(95)]
		short ShowErosionFilterDlg([In] int hWnd);
		[DispId(96)]
		short ShowDilationFilterDlg([In] int hWnd);
		[DispId(97)]
		short ShowUnsharpMaskDlg([In] int hWnd);
		[DispId(98)]
		short ShowMultiplyDlg([In] int hWnd);
		[DispId(99)]
		short ShowFreeHandWaveDlg([In] int hWnd);
		[DispId(100)]
		short ShowZoomWaveDlg([In] int hWnd);
		[DispId(101)]
		short ShowRadialWaveDlg([In] int hWnd);
		[DispId(102)]
		short ShowWaveDlg([In] int hWnd);
		[DispId(103)]
		short ShowWaveShearDlg([In] int hWnd);
		[DispId(104)]
		short ShowPunchDlg([In] int hWnd);
		[DispId(105)]
		short ShowRippleDlg([In] int hWnd);
		[DispId(106)]
		short ShowBendingDlg([In] int hWnd);
		[DispId(107)]
		short ShowSpherizeDlg([In] int hWnd);
		[DispId(108)]
		short ShowCylindricalDlg([In] int hWnd);
		[DispId(109)]
		short ShowImpressionistDlg([In] int hWnd);
		[DispId(110)]
		short ShowPixelateDlg([In] int hWnd);
		[DispId(111)]
		short ShowEdgeDetectorDlg([In] int hWnd);
		[DispId(112)]
		short ShowPicturizeDlg([In] int hWnd);
		[DispId(113)]
		short ShowContourFilterDlg([In] int hWnd);
		[DispId(114)]
		short ShowAddBitmapsDlg([In] int hWnd);
		[DispId(115)]
		short ShowUnderlayDlg([In] int hWnd);
		[DispId(116)]
		short ShowStitchDlg([In] int hWnd);
		/// <summary>
		/// The DispIds jump from 116 to 121 here; they only have to be unique among members, not
		/// consecutive.
		/// </summary>
		[DispId(121)]
		short ShowPolarDlg([In] int hWnd);
		/// <summary>
		/// Scalar properties, appended after the methods. Their DispIds (201 on) are this wrapper's
		/// own, chosen clear of the ones above; an early-bound call goes by vtable slot, not by
		/// DispId. The stand-in dialog object (stubs/ole32) answers every slot alike.
		/// </summary>
		[DispId(201)]
		int Bitmap
		{
			[DispId(201)]
			get;
			// [param: In] on a setter applies to its implicit value parameter, marking it as
			// passed in only.
			[DispId(201)]
			[param: In]
			set;
		}
		[DispId(202)]
		int UIFlags
		{
			[DispId(202)]
			get;
			[DispId(202)]
			[param: In]
			set;
		}
		[DispId(203)]
		int DialogStatus
		{
			[DispId(203)]
			get;
		}
		[DispId(204)]
		int Range
		{
			[DispId(204)]
			get;
			[DispId(204)]
			[param: In]
			set;
		}
		/// <summary>
		/// Channel, AntiAliasFilter and EdgeDetectionFilterType use enum types from
		/// LTRASTERDLGKRNLib_D, so that namespace must be referenced; they marshal as their
		/// underlying integer type.
		/// </summary>
		[DispId(205)]
		LTRASTERDLGKRNLib_D.ChannelConstants Channel
		{
			[DispId(205)]
			get;
			[DispId(205)]
			[param: In]
			set;
		}
		[DispId(206)]
		int Threshold
		{
			[DispId(206)]
			get;
			[DispId(206)]
			[param: In]
			set;
		}
		[DispId(207)]
		int Dimension
		{
			[DispId(207)]
			get;
			[DispId(207)]
			[param: In]
			set;
		}
		[DispId(208)]
		LTRASTERDLGKRNLib_D.AntiAliasConstants AntiAliasFilter
		{
			[DispId(208)]
			get;
			[DispId(208)]
			[param: In]
			set;
		}
		[DispId(209)]
		int Radius
		{
			[DispId(209)]
			get;
			[DispId(209)]
			[param: In]
			set;
		}
		[DispId(210)]
		int Angle
		{
			[DispId(210)]
			get;
			[DispId(210)]
			[param: In]
			set;
		}
		/// <summary>
		/// A bool on a COM interface marshals by default as VARIANT_BOOL, where true is -1 and
		/// false is 0.
		/// </summary>
		[DispId(211)]
		bool EnableUniDirectional
		{
			[DispId(211)]
			get;
			[DispId(211)]
			[param: In]
			set;
		}
		[DispId(212)]
		int Sharpness
		{
			[DispId(212)]
			get;
			[DispId(212)]
			[param: In]
			set;
		}
		[DispId(213)]
		int Amount
		{
			[DispId(213)]
			get;
			[DispId(213)]
			[param: In]
			set;
		}
		/// <summary>
		/// ImageEffectFlags is a plain int, so no enum type constrains the values assigned to it.
		/// </summary>
		[DispId(214)]
		int ImageEffectFlags
		{
			[DispId(214)]
			get;
			[DispId(214)]
			[param: In]
			set;
		}
		[DispId(215)]
		LTRASTERDLGKRNLib_D.EdgeDetectorConstants EdgeDetectionFilterType
		{
			[DispId(215)]
			get;
			[DispId(215)]
			[param: In]
			set;
		}
	}
}
