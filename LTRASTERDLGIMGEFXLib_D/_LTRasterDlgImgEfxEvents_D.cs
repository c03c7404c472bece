namespace LTRASTERDLGIMGEFXLib_D
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// InterfaceIsIDispatch marks a dispatch-only interface, so the event is delivered through
    /// IDispatch by DispId rather than a vtable slot.
    /// </summary>
    [ComImport, Guid("00140BD2-B1BA-11CE-ABC6-F5B2E79D9E3F"), TypeLibType(TypeLibTypeFlags.FDispatchable), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _LTRasterDlgImgEfxEvents_D
    {
        [DispId(1), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void DlgHelp([In] int DlgFrom, [In] int CtlID);
    }

    /// <summary>
    /// The coclass interface: the type callers declare a dialog object with. It adds nothing to
    /// the default interface and the events; "new" on it creates LEADRasterDlgImgEfx_DClass.
    /// </summary>
    [ComImport, Guid("00140BD1-B1BA-11CE-ABC6-F5B2E79D9E3F"), CoClass(typeof(LEADRasterDlgImgEfx_DClass))]
    public interface LEADRasterDlgImgEfx_D : ILEADRasterDlgImgEfx_D, _LTRasterDlgImgEfxEvents_D_Event
    {
    }

    /// <summary>
    /// The events of _LTRasterDlgImgEfxEvents_D as .NET events; the runtime routes them through
    /// _LTRasterDlgImgEfxEvents_D_EventProvider.
    /// </summary>
    [ComEventInterface(typeof(_LTRasterDlgImgEfxEvents_D), typeof(_LTRasterDlgImgEfxEvents_D_EventProvider)), TypeLibType(TypeLibTypeFlags.FHidden), ComVisible(false)]
    public interface _LTRasterDlgImgEfxEvents_D_Event
    {
        event _LTRasterDlgImgEfxEvents_D_DlgHelpEventHandler DlgHelp;
    }

    /// <summary>
    /// Not exposed to COM; handlers must keep the DlgHelp parameter list unchanged.
    /// </summary>
    [ComVisible(false)]
    public delegate void _LTRasterDlgImgEfxEvents_D_DlgHelpEventHandler([In] int DlgFrom, [In] int CtlID);
}
