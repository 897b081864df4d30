/*
 * Declares managed bindings for COM interfaces that cover a button's click event, CD-ROM drives
 * and their collection, ripping, closed captions and playback controls. Every member is marked
 * InternalCall with Runtime code type, so it has no managed body and a call goes to the COM object
 * behind the reference. Strings cross the boundary as BSTRs, and interface results arrive as COM
 * interface pointers wrapped in managed references. The COM side binds to these members by
 * declaration order, DispId or both, so neither may be changed.
 */
namespace WMPLib
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// InterfaceType(2) makes this a dispatch-only interface. Calls to onclick reach it through
    /// IDispatch by its DispId, so the DispId, not its position, must match the COM definition.
    /// </summary>
    [InterfaceType(2)]
    [Guid("BB17FFF7-1692-4555-918A-6AF7BFACEDD2")]
    [TypeLibType(0x1000)]
    [ComImport]
    public interface IWMPButtonCtrlEvents
    {
        [DispId(0x1400)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void onclick();
    }
    /// <summary>
    /// This delegate has the same shape as onclick: no arguments and no result. ComVisible(false)
    /// keeps it out of what is exposed to COM.
    /// </summary>
    [ComVisible(false)]
    public delegate void IWMPButtonCtrlEvents_onclickEventHandler();
    /// <summary>
    /// With no InterfaceType attribute the default dual binding applies, and TypeLibType 0x1040
    /// marks it dispatchable and dual. Both the vtable order and the DispIds must therefore match
    /// the COM definition.
    /// </summary>
    [ComImport]
    [TypeLibType(0x1040)]
    [Guid("CFAB6E98-8730-11D3-B388-00C04F68574B")]
    public interface IWMPCdrom
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(0xfd)]
        void eject();
    }
    [Guid("EE4C8FE2-34B2-11D3-A3BF-006097C9B344")]
    [ComImport]
    [TypeLibType(0x1040)]
    public interface IWMPCdromCollection
    {
        [DispId(0x12d)]
        int count { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(0x12d)] get; }
        /// <summary>
        /// Item takes an int index and returns the drive as a COM interface, while count reports
        /// how many drives the collection holds.
        /// </summary>
        [DispId(0x12e)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        IWMPCdrom Item([In] int lIndex);
        /// <summary>
        /// The drive specifier is marshalled as a BSTR, and the result comes back as the same
        /// interface type that Item returns.
        /// </summary>
        [DispId(0x12f)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        IWMPCdrom getByDriveSpecifier([In, MarshalAs(UnmanagedType.BStr)] string bstrDriveSpecifier);
    }
    /// <summary>
    /// InterfaceType(1) is IUnknown-only. Calls go straight to vtable slots in declaration order,
    /// so ripState, ripProgress, startRip and stopRip must keep this order, and the DispIds do not
    /// take part in these calls.
    /// </summary>
    [Guid("56E2294F-69ED-4629-A869-AEA72C0DCC2C")]
    [InterfaceType(1)]
    [TypeLibType(0x100)]
    [ComImport]
    public interface IWMPCdromRip
    {
        [DispId(0x60010000)]
        WMPRipState ripState { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
        [DispId(0x60010001)]
        int ripProgress { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
        /// <summary>
        /// Neither startRip nor stopRip takes arguments. The rip's state and progress are read only
        /// through the two properties above.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void startRip();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void stopRip();
    }
    /// <summary>
    /// Derives from IWMPClosedCaption and adds settings for the SAMI style, language and file, plus
    /// index-based name and id lookups.
    /// </summary>
    [TypeLibType(0x1040)]
    [Guid("350BA78B-6BC8-4113-A5F5-312056934EB6")]
    [ComImport]
    public interface IWMPClosedCaption2 : IWMPClosedCaption
    {
        /// <summary>
        /// The getter and setter of each property share one DispId, and the string is marshalled as
        /// a BSTR in both directions.
        /// </summary>
        [DispId(0x3b7)]
        string SAMIStyle { [return: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(0x3b7)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(0x3b7)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(0x3b8)]
        string SAMILang { [return: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(0x3b8)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(0x3b8)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(0x3b9)]
        string SAMIFileName { [return: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(0x3b9)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(0x3b9)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        [DispId(0x3ba)]
        string captioningId { [return: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(0x3ba)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] [DispId(0x3ba)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        /// <summary>
        /// Each lookup takes an int index. The name lookups return a BSTR converted to a managed
        /// string, and getSAMILangID returns an int.
        /// </summary>
        [DispId(0x3bc)]
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        string getSAMILangName([In] int nIndex);
        [DispId(0x3bd)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int getSAMILangID([In] int nIndex);
        [DispId(0x3bf)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string getSAMIStyleName([In] int nIndex);
    }
    /// <summary>
    /// A dual interface like IWMPCdrom, so member order and DispIds both must match. Every method
    /// takes no arguments except playItem.
    /// </summary>
    [TypeLibType(0x1040)]
    [Guid("74C09E02-F828-11D2-A74B-00A0C905F36E")]
    [ComImport]
    public interface IWMPControls
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(0x33)]
        void play();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(0x34)]
        void stop();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(0x35)]
        void pause();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [DispId(0x36)]
        void fastForward();
        [DispId(0x37)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void fastReverse();
        [DispId(0x3a)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void next();
        [DispId(0x3b)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void previous();
        /// <summary>
        /// The media object is passed to COM as an interface pointer, as
        /// MarshalAs(UnmanagedType.Interface) specifies.
        /// </summary>
        [DispId(0x3f)]
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void playItem([In, MarshalAs(UnmanagedType.Interface)] IWMPMedia pIWMPMedia);
    }
}
