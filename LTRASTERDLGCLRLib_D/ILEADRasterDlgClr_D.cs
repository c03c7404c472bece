/*
 * Declares the managed view of a COM dual interface for a set of color-adjustment dialogs, so .NET
 * code can call the native object through its vtable or, late-bound, through IDispatch using the
 * DispIds given. Every member carries InternalCall and has no managed body; the runtime's COM
 * interop layer forwards each call to the native object and converts arguments as the MarshalAs
 * attributes say. Indexed tables and item data are reached through get_/set_ method pairs that
 * take an index, each Show...Dlg method takes an owner window value and returns a 16-bit result,
 * and the scalar settings are int properties declared last. An instance is a runtime-callable
 * wrapper cast to this interface, and the Guid is the interface ID that the cast's QueryInterface
 * asks for.
 */
using System;
using System.Runtime.InteropServices;
using System.Runtime.CompilerServices;

namespace LTRASTERDLGCLRLib_D
{
  /// <summary>
  /// Member order and DispIds have to match the native vtable; moving or adding entries would make
  /// calls land on the wrong native method.
  /// </summary>
  [ComImport]
  [Guid("00140BA5-B1BA-11CE-ABC6-F5B2E79D9E3F")]
  [TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
  public interface ILEADRasterDlgClr_D
  {
    /// <summary>
    /// Each table getter returns a single 16-bit entry at lIndex and is read one element per call.
    /// </summary>
    [DispId(41)]
    [MethodImpl(MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.I2)]
    short get_MaskTable([In][MarshalAs(UnmanagedType.I4)] int lIndex);
    /// <summary>
    /// The managed side does not check lIndex; any range check is left to the native object, and a
    /// failure HRESULT it returns is raised as an exception by interop rather than handed back as a
    /// value.
    /// </summary>
    [DispId(42)]
    [MethodImpl(MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.I2)]
    short get_HueTable([In][MarshalAs(UnmanagedType.I4)] int lIndex);
    /// <summary>
    /// Because the return is marshalled as I2, a native entry of 0xFFFF reads back in C# as -1, not
    /// 65535.
    /// </summary>
    [DispId(43)]
    [MethodImpl(MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.I2)]
    short get_ValueTable([In][MarshalAs(UnmanagedType.I4)] int lIndex);
    /// <summary>
    /// These table getters are plain methods rather than an indexed property, so C# callers write
    /// get_SaturationTable(i) directly, and with no matching setter the table can only be read
    /// through this interface.
    /// </summary>
    [DispId(44)]
    [MethodImpl(MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.I2)]
    short get_SaturationTable([In][MarshalAs(UnmanagedType.I4)] int lIndex);
    /// <summary>
    /// Get and set share DispId 45 because they are the two halves of one indexed property.
    /// </summary>
    [DispId(45)]
    [MethodImpl(MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.U4)]
    uint get_UserPalette(short iIndex);
      /// <summary>
      /// The new value follows the index, which is the order COM uses for an indexed property put,
      /// where the last argument is the value being assigned.
      /// </summary>
      [DispId(45)]
      [MethodImpl(MethodImplOptions.InternalCall)]
      void set_UserPalette(short iIndex,[In][MarshalAs(UnmanagedType.U4)] uint pVal);
    /// <summary>
    /// The interop marshaler turns the returned BSTR into a managed string, so callers get an
    /// ordinary string and do not free anything themselves.
    /// </summary>
    [DispId(55)]
    [MethodImpl(MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.BStr)]
    string get_ItemFileName(short iIndex);
      /// <summary>
      /// The managed string is copied into a BSTR for the length of the call, and a null string
      /// goes across as a null BSTR.
      /// </summary>
      [DispId(55)]
      [MethodImpl(MethodImplOptions.InternalCall)]
      void set_ItemFileName(short iIndex,[In][MarshalAs(UnmanagedType.BStr)] string pVal);
    /// <summary>
    /// Item properties are indexed by a short, so the indices that can be expressed here run from
    /// -32768 to 32767; which of them are valid is decided by the native object.
    /// </summary>
    [DispId(56)]
    [MethodImpl(MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.BStr)]
    string get_ItemDescription(short iIndex);
      [DispId(56)]
      [MethodImpl(MethodImplOptions.InternalCall)]
      void set_ItemDescription(short iIndex,[In][MarshalAs(UnmanagedType.BStr)] string pVal);
    /// <summary>
    /// The bitmap is passed as a 32-bit integer, so a handle must fit in an int.
    /// </summary>
    [DispId(58)]
    [MethodImpl(MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.I4)]
    int get_ItemBitmap([In][MarshalAs(UnmanagedType.I2)] short iIndex);
      /// <summary>
      /// Unlike the other item setters, iIndex also carries an explicit I2 attribute here; a short
      /// marshals as 16 bits by default, so both forms send the index in the same way.
      /// </summary>
      [DispId(58)]
      [MethodImpl(MethodImplOptions.InternalCall)]
      void set_ItemBitmap([In][MarshalAs(UnmanagedType.I2)] short iIndex,[In][MarshalAs(UnmanagedType.I4)]  int pVal);
    /// <summary>
    /// This is the read-only counterpart of UserPalette: no set_ method uses DispId 60, and the
    /// result has the same unsigned 32-bit form, so 0xFFFFFFFF arrives as 4294967295.
    /// </summary>
    [DispId(60)]
    [MethodImpl(MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.U4)]
    uint get_GeneratedPalette(short iIndex);
    /// <summary>
    /// hWnd is marshalled as a 32-bit integer, so owner window handles are truncated to 32 bits.
    /// </summary>
    [DispId(70)]
    [MethodImpl(MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.I2)]
    short ShowSaturationDlg([MarshalAs(UnmanagedType.I4)] int hWnd);
    /// <summary>
    /// From the managed side each Show method is a synchronous call, and the short result is
    /// returned only after the native method has come back.
    /// </summary>
    [DispId(73)]
    [MethodImpl(MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.I2)]
    short ShowBalanceColorsDlg([MarshalAs(UnmanagedType.I4)] int hWnd);
    [DispId(74)]
    [MethodImpl(MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.I2)]
    short ShowGrayScaleDlg([MarshalAs(UnmanagedType.I4)] int hWnd);
    [DispId(75)]
    [MethodImpl(MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.I2)]
    short ShowColoredGrayDlg([MarshalAs(UnmanagedType.I4)] int hWnd);
    [DispId(76)]
    [MethodImpl(MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.I2)]
    short ShowLocalHistoEqualizeDlg([MarshalAs(UnmanagedType.I4)] int hWnd);
    [DispId(77)]
    [MethodImpl(MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.I2)]
    short ShowSolarizeDlg([MarshalAs(UnmanagedType.I4)] int hWnd);
    [DispId(78)]
    [MethodImpl(MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.I2)]
    short ShowPosterizeDlg([MarshalAs(UnmanagedType.I4)] int hWnd);
    [DispId(79)]
    [MethodImpl(MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.I2)]
    short ShowBrightnessDlg([MarshalAs(UnmanagedType.I4)] int hWnd);
    [DispId(80)]
    [MethodImpl(MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.I2)]
    short ShowContrastDlg([MarshalAs(UnmanagedType.I4)] int hWnd);
    /// <summary>
    /// The short result is passed on without being interpreted here, whereas a failure HRESULT does
    /// not come back as a value and surfaces as a COMException instead.
    /// </summary>
    [DispId(81)]
    [MethodImpl(MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.I2)]
    short ShowHueDlg([MarshalAs(UnmanagedType.I4)] int hWnd);
    [DispId(82)]
    [MethodImpl(MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.I2)]
    short ShowHalftoneDlg([MarshalAs(UnmanagedType.I4)] int hWnd);
    [DispId(83)]
    [MethodImpl(MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.I2)]
    short ShowRemapIntensityDlg([MarshalAs(UnmanagedType.I4)] int hWnd);
    [DispId(84)]
    [MethodImpl(MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.I2)]
    short ShowIntensityDetectDlg([MarshalAs(UnmanagedType.I4)] int hWnd);
    [DispId(85)]
    [MethodImpl(MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.I2)]
    short ShowGammaAdjustmentDlg([MarshalAs(UnmanagedType.I4)] int hWnd);
    [DispId(86)]
    [MethodImpl(MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.I2)]
    short ShowHistoContrastDlg([MarshalAs(UnmanagedType.I4)] int hWnd);
    [DispId(87)]
    [MethodImpl(MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.I2)]
    short ShowRemapHueDlg([MarshalAs(UnmanagedType.I4)] int hWnd);
    [DispId(88)]
    [MethodImpl(MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.I2)]
    short ShowWindowLevelDlg([MarshalAs(UnmanagedType.I4)] int hWnd);      
    [DispId(89)]
    [MethodImpl(MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.I2)]
    short ShowColorResDlg([MarshalAs(UnmanagedType.I4)] int hWnd);
    [DispId(90)]
    [MethodImpl(MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.I2)]
    short ShowColorDlg([MarshalAs(UnmanagedType.I4)] int hWnd);
    /// <summary>
    /// ShowCustomizePaletteDlg is the only Show method that marks hWnd with [In]; for an int passed
    /// by value this changes nothing, because such an argument is already copied in one direction
    /// only.
    /// </summary>
    [DispId(92)]
    [MethodImpl(MethodImplOptions.InternalCall)]
    [return: MarshalAs(UnmanagedType.I2)]
    short ShowCustomizePaletteDlg([In][MarshalAs(UnmanagedType.I4)] int hWnd);
    /// <summary>
    /// Scalar properties, appended after the methods. Their DispIds (201 on) are this wrapper's
    /// own, chosen clear of the ones above; an early-bound call goes by vtable slot, not by
    /// DispId. The stand-in dialog object (stubs/ole32) answers every slot alike.
    /// </summary>
    [DispId(201)]
    int Bitmap
    {
      // The property and each of its accessors share one DispId, so late-bound get and put both
      // resolve to the same member name.
      [DispId(201)]
      [MethodImpl(MethodImplOptions.InternalCall)]
      get;
      [DispId(201)]
      [MethodImpl(MethodImplOptions.InternalCall)]
      [param: In]
      set;
    }
    /// <summary>
    /// Each accessor takes its own vtable slot, so a property with get and set adds two slots and a
    /// get-only property adds one.
    /// </summary>
    [DispId(202)]
    int UIFlags
    {
      [DispId(202)]
      [MethodImpl(MethodImplOptions.InternalCall)]
      get;
      [DispId(202)]
      [MethodImpl(MethodImplOptions.InternalCall)]
      [param: In]
      set;
    }
    /// <summary>
    /// DialogStatus has no set accessor, so assigning to it does not compile and callers can only
    /// read it.
    /// </summary>
    [DispId(203)]
    int DialogStatus
    {
      [DispId(203)]
      [MethodImpl(MethodImplOptions.InternalCall)]
      get;
    }
    /// <summary>
    /// RedToRed through BlueToBlue are nine properties in row order, red source first, then green,
    /// then blue, with DispIds running from 204 to 212; for example GreenToBlue is the sixth and
    /// has DispId 209.
    /// </summary>
    [DispId(204)]
    int RedToRed
    {
      [DispId(204)]
      [MethodImpl(MethodImplOptions.InternalCall)]
      get;
      [DispId(204)]
      [MethodImpl(MethodImplOptions.InternalCall)]
      [param: In]
      set;
    }
    [DispId(205)]
    int RedToGreen
    {
      [DispId(205)]
      [MethodImpl(MethodImplOptions.InternalCall)]
      get;
      [DispId(205)]
      [MethodImpl(MethodImplOptions.InternalCall)]
      [param: In]
      set;
    }
    [DispId(206)]
    int RedToBlue
    {
      [DispId(206)]
      [MethodImpl(MethodImplOptions.InternalCall)]
      get;
      [DispId(206)]
      [MethodImpl(MethodImplOptions.InternalCall)]
      [param: In]
      set;
    }
    [DispId(207)]
    int GreenToRed
    {
      [DispId(207)]
      [MethodImpl(MethodImplOptions.InternalCall)]
      get;
      [DispId(207)]
      [MethodImpl(MethodImplOptions.InternalCall)]
      [param: In]
      set;
    }
    [DispId(208)]
    int GreenToGreen
    {
      [DispId(208)]
      [MethodImpl(MethodImplOptions.InternalCall)]
      get;
      [DispId(208)]
      [MethodImpl(MethodImplOptions.InternalCall)]
      [param: In]
      set;
    }
    [DispId(209)]
    int GreenToBlue
    {
      [DispId(209)]
      [MethodImpl(MethodImplOptions.InternalCall)]
      get;
      [DispId(209)]
      [MethodImpl(MethodImplOptions.InternalCall)]
      [param: In]
      set;
    }
    [DispId(210)]
    int BlueToRed
    {
      [DispId(210)]
      [MethodImpl(MethodImplOptions.InternalCall)]
      get;
      [DispId(210)]
      [MethodImpl(MethodImplOptions.InternalCall)]
      [param: In]
      set;
    }
    [DispId(211)]
    int BlueToGreen
    {
      [DispId(211)]
      [MethodImpl(MethodImplOptions.InternalCall)]
      get;
      [DispId(211)]
      [MethodImpl(MethodImplOptions.InternalCall)]
      [param: In]
      set;
    }
    [DispId(212)]
    int BlueToBlue
    {
      [DispId(212)]
      [MethodImpl(MethodImplOptions.InternalCall)]
      get;
      [DispId(212)]
      [MethodImpl(MethodImplOptions.InternalCall)]
      [param: In]
      set;
    }
    /// <summary>
    /// Change is a plain int like its neighbours; this declaration fixes no range or unit, so any
    /// 32-bit value passes through to the native setter unchanged.
    /// </summary>
    [DispId(213)]
    int Change
    {
      [DispId(213)]
      [MethodImpl(MethodImplOptions.InternalCall)]
      get;
      [DispId(213)]
      [MethodImpl(MethodImplOptions.InternalCall)]
      [param: In]
      set;
    }
    /// <summary>
    /// RedFactor, GreenFactor and BlueFactor take DispIds 214 to 216, the three GrayFactor
    /// properties follow at 217 to 219, and every get or set is a separate call into the native
    /// object.
    /// </summary>
    [DispId(214)]
    int RedFactor
    {
      [DispId(214)]
      [MethodImpl(MethodImplOptions.InternalCall)]
      get;
      [DispId(214)]
      [MethodImpl(MethodImplOptions.InternalCall)]
      [param: In]
      set;
    }
    [DispId(215)]
    int GreenFactor
    {
      [DispId(215)]
      [MethodImpl(MethodImplOptions.InternalCall)]
      get;
      [DispId(215)]
      [MethodImpl(MethodImplOptions.InternalCall)]
      [param: In]
      set;
    }
    [DispId(216)]
    int BlueFactor
    {
      [DispId(216)]
      [MethodImpl(MethodImplOptions.InternalCall)]
      get;
      [DispId(216)]
      [MethodImpl(MethodImplOptions.InternalCall)]
      [param: In]
      set;
    }
    [DispId(217)]
    int RedGrayFactor
    {
      [DispId(217)]
      [MethodImpl(MethodImplOptions.InternalCall)]
      get;
      [DispId(217)]
      [MethodImpl(MethodImplOptions.InternalCall)]
      [param: In]
      set;
    }
    [DispId(218)]
    int GreenGrayFactor
    {
      [DispId(218)]
      [MethodImpl(MethodImplOptions.InternalCall)]
      get;
      [DispId(218)]
      [MethodImpl(MethodImplOptions.InternalCall)]
      [param: In]
      set;
    }
    [DispId(219)]
    int BlueGrayFactor
    {
      [DispId(219)]
      [MethodImpl(MethodImplOptions.InternalCall)]
      get;
      [DispId(219)]
      [MethodImpl(MethodImplOptions.InternalCall)]
      [param: In]
      set;
    }
    /// <summary>
    /// The gamma values are declared as int rather than a floating type, so only whole numbers can
    /// be set through this interface.
    /// </summary>
    [DispId(220)]
    int GammaRedValue
    {
      [DispId(220)]
      [MethodImpl(MethodImplOptions.InternalCall)]
      get;
      [DispId(220)]
      [MethodImpl(MethodImplOptions.InternalCall)]
      [param: In]
      set;
    }
    [DispId(221)]
    int GammaGreenValue
    {
      [DispId(221)]
      [MethodImpl(MethodImplOptions.InternalCall)]
      get;
      [DispId(221)]
      [MethodImpl(MethodImplOptions.InternalCall)]
      [param: In]
      set;
    }
    [DispId(222)]
    int GammaBlueValue
    {
      [DispId(222)]
      [MethodImpl(MethodImplOptions.InternalCall)]
      get;
      [DispId(222)]
      [MethodImpl(MethodImplOptions.InternalCall)]
      [param: In]
      set;
    }
    /// <summary>
    /// Levels, Angle and Threshold follow the same pattern as the other int properties: get and put
    /// share DispIds 223, 224 and 225 respectively.
    /// </summary>
    [DispId(223)]
    int Levels
    {
      [DispId(223)]
      [MethodImpl(MethodImplOptions.InternalCall)]
      get;
      [DispId(223)]
      [MethodImpl(MethodImplOptions.InternalCall)]
      [param: In]
      set;
    }
    [DispId(224)]
    int Angle
    {
      [DispId(224)]
      [MethodImpl(MethodImplOptions.InternalCall)]
      get;
      [DispId(224)]
      [MethodImpl(MethodImplOptions.InternalCall)]
      [param: In]
      set;
    }
    [DispId(225)]
    int Threshold
    {
      [DispId(225)]
      [MethodImpl(MethodImplOptions.InternalCall)]
      get;
      [DispId(225)]
      [MethodImpl(MethodImplOptions.InternalCall)]
      [param: In]
      set;
    }
    /// <summary>
    /// The property type is an enum from the LTRASTERDLGKRNLib_D namespace, and interop passes it
    /// as its underlying integer, so an integer cast to this enum crosses unchanged even when it
    /// matches none of the named constants.
    /// </summary>
    [DispId(226)]
    LTRASTERDLGKRNLib_D.ChannelConstants Channel
    {
      [DispId(226)]
      [MethodImpl(MethodImplOptions.InternalCall)]
      get;
      [DispId(226)]
      [MethodImpl(MethodImplOptions.InternalCall)]
      [param: In]
      set;
    }

  }
}
