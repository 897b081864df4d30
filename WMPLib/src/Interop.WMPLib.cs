/*
 * Declares managed views of COM automation interfaces so .NET code can call into an unmanaged
 * player component: editing, DVD, effects, equalizer, error, playback control, core, slider-event
 * and audio-settings interfaces, plus parameterless delegate types. Every interface is ComImport
 * and every member is InternalCall, so nothing here has a body, and the runtime forwards each call
 * to a COM object the caller already holds, converting strings to and from BSTRs. Dual interfaces
 * bind by vtable slot, so member order must match the native layout, while DispId values serve
 * late-bound IDispatch calls.
 */
namespace WMPLib
{
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System;

    /// <summary>
    /// Members are declared in the native vtable order. Inserting or reordering a member shifts the
    /// slots that follow, which misroutes early-bound calls even though each DispId is still
    /// correct.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable), DefaultMember("value"), Guid("70E1217C-C617-4cfd-BD8A-69CA2043E70B")]
    public interface IWMPEditCtrl
    {
        /// <summary>
        /// The seven members take consecutive DispIds 0x177C to 0x1782, which is 6012 to 6018 in
        /// decimal. The BStr return attribute makes the marshaler turn the native BSTR into a
        /// managed string.
        /// </summary>
        [DispId(0x177c), MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)]
        string getLine([In] int nIndex);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x177d)]
        int getSelectionStart();
        [DispId(0x177e), MethodImpl(MethodImplOptions.InternalCall)]
        int getSelectionEnd();
        [DispId(0x177f), MethodImpl(MethodImplOptions.InternalCall)]
        void setSelection([In] int nStart, [In] int nEnd);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x1780)]
        void replaceSelection([In, MarshalAs(UnmanagedType.BStr)] string newVal);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x1781)]
        int getLineIndex([In] int nIndex);
        [DispId(0x1782), MethodImpl(MethodImplOptions.InternalCall)]
        int getLineFromChar([In] int nPosition);
    }

    /// <summary>
    /// Both the isAvailable indexer and its getter carry 0x3E9. The menu methods then run from
    /// 0x3EB to 0x3EE.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable), Guid("8DA61686-4668-4A5C-AE5D-803193293DBE")]
    public interface IWMPDVD
    {
        /// <summary>
        /// IndexerName exposes the C# indexer as isAvailable instead of Item, so callers write
        /// dvd["name"] and the getter binds as get_isAvailable. The native side decides which
        /// strings are accepted.
        /// </summary>
        [DispId(0x3e9), IndexerName("isAvailable")]
        bool this[[In, MarshalAs(UnmanagedType.BStr)] string bstrItem] { [MethodImpl(MethodImplOptions.InternalCall)] [DispId(0x3e9)] get; }
        [DispId(0x3eb), MethodImpl(MethodImplOptions.InternalCall)]
        void topMenu();
        [DispId(0x3ec), MethodImpl(MethodImplOptions.InternalCall)]
        void titleMenu();
        [DispId(0x3ed), MethodImpl(MethodImplOptions.InternalCall)]
        void back();
        [DispId(0x3ee), MethodImpl(MethodImplOptions.InternalCall)]
        void resume();
    }

    /// <summary>
    /// The DispIds jump from 0x1580 to 0x1585 and then to 0x1592. Only the DispId, not its position
    /// in that sequence, has to match the native definition.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable), Guid("A9EFAB80-0A60-4C3F-BBD1-4558DD2A9769")]
    public interface IWMPEffectsCtrl
    {
        [DispId(0x157e), MethodImpl(MethodImplOptions.InternalCall)]
        void next();
        [DispId(0x157f), MethodImpl(MethodImplOptions.InternalCall)]
        void previous();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x1580)]
        void settings();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x1585)]
        void nextEffect();
        [DispId(0x1586), MethodImpl(MethodImplOptions.InternalCall)]
        void previousEffect();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x1587)]
        void nextPreset();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x1588)]
        void previousPreset();
        /// <summary>
        /// C# cannot declare a named property that takes a parameter. This indexed getter is
        /// therefore written as a get_ method, and SpecialName marks it as an accessor rather than
        /// an ordinary method.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x1592), SpecialName] [return: MarshalAs(UnmanagedType.BStr)]
        string get_effectType([In] int index);
    }

    [ComImport, TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable), Guid("2BD3716F-A914-49FB-8655-996D5F495498")]
    public interface IWMPEqualizerSettingsCtrl
    {
        [DispId(0x16b6), MethodImpl(MethodImplOptions.InternalCall)]
        void reset();
        [DispId(0x16b8), MethodImpl(MethodImplOptions.InternalCall)]
        void nextPreset();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x16b9)]
        void previousPreset();
        /// <summary>
        /// This is the same accessor pattern as get_effectType. The integer index selects a preset,
        /// and the title comes back as a BSTR.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x16c4), SpecialName] [return: MarshalAs(UnmanagedType.BStr)]
        string get_presetTitle([In] int iIndex);
    }

    [ComImport, TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable), Guid("A12DCF7D-14AB-4C1B-A8CD-63909F06025B")]
    public interface IWMPError
    {
        [DispId(0x353), MethodImpl(MethodImplOptions.InternalCall)]
        void clearErrorQueue();
        /// <summary>
        /// This indexer keeps the default Item name and takes an integer position. It returns an
        /// IWMPErrorItem that is marshaled as a COM interface pointer, so the caller receives a
        /// runtime-callable wrapper.
        /// </summary>
        [DispId(0x355)]
        IWMPErrorItem this[[In] int dwIndex] { [return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall), DispId(0x355)] get; }
        [DispId(0x356), MethodImpl(MethodImplOptions.InternalCall)]
        void webHelp();
    }

    /// <summary>
    /// Every property here is get-only, so an error item can be read but not changed through this
    /// view.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable), Guid("F75CCEC0-C67C-475C-931E-8719870BEE7D")]
    public interface IWMPErrorItem2 : IWMPErrorItem
    {
        [DispId(0x385)]
        int errorCode { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x385)] get; }
        [DispId(0x386)]
        string errorDescription { [return: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall), DispId(0x386)] get; }
        /// <summary>
        /// UnmanagedType.Struct on an object marshals a VARIANT. The managed type of the result
        /// depends on the variant type the native object returns at run time.
        /// </summary>
        [DispId(0x387)]
        object errorContext { [return: MarshalAs(UnmanagedType.Struct)] [MethodImpl(MethodImplOptions.InternalCall), DispId(0x387)] get; }
        [DispId(0x388)]
        int remedy { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x388)] get; }
        [DispId(0x389)]
        string customUrl { [return: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall), DispId(0x389)] get; }
    }

    /// <summary>
    /// The isAvailable indexer here uses DispId 0x3E. That number falls after the members from 0x33
    /// to 0x3D, even though it is declared first, because DispId and vtable position are
    /// independent.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable), Guid("6F030D25-0890-480F-9775-1F7E40AB5B8E")]
    public interface IWMPControls2 : IWMPControls
    {
        [DispId(0x3e), IndexerName("isAvailable")]
        bool this[[MarshalAs(UnmanagedType.BStr), In] string bstrItem] { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x3e)] get; }
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x33)]
        void play();
        [DispId(0x34), MethodImpl(MethodImplOptions.InternalCall)]
        void stop();
        [DispId(0x35), MethodImpl(MethodImplOptions.InternalCall)]
        void pause();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x36)]
        void fastForward();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x37)]
        void fastReverse();
        /// <summary>
        /// The get and put accessors share DispId 0x38. IDispatch tells them apart by the invoke
        /// kind (property get or property put), not by the identifier.
        /// </summary>
        [DispId(0x38)]
        double currentPosition { [DispId(0x38), MethodImpl(MethodImplOptions.InternalCall)] get; [param: In] [DispId(0x38), MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(0x39)]
        string currentPositionString { [return: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall), DispId(0x39)] get; }
        [DispId(0x3a), MethodImpl(MethodImplOptions.InternalCall)]
        void next();
        [DispId(0x3b), MethodImpl(MethodImplOptions.InternalCall)]
        void previous();
        /// <summary>
        /// DispId 60 is the decimal form of 0x3C, so it sits between previous (0x3B) and
        /// currentMarker (0x3D).
        /// </summary>
        [DispId(60)]
        IWMPMedia currentItem { [return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall), DispId(60)] get; [param: MarshalAs(UnmanagedType.Interface), In] [MethodImpl(MethodImplOptions.InternalCall), DispId(60)] set; }
        [DispId(0x3d)]
        int currentMarker { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x3d)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall), DispId(0x3d)] set; }
        /// <summary>
        /// The media argument is passed as a COM interface pointer.
        /// </summary>
        [DispId(0x3f), MethodImpl(MethodImplOptions.InternalCall)]
        void playItem([MarshalAs(UnmanagedType.Interface), In] IWMPMedia pIWMPMedia);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x40)]
        void step([In] int lStep);
    }

    /// <summary>
    /// Every IWMPControls2 member is repeated with new, in the same order and with the same
    /// DispIds, before the three additions. A ComImport interface's vtable is built only from its
    /// own declarations, so dropping or reordering these would move getAudioLanguageID and the
    /// members after it into the wrong slots.
    /// </summary>
    [ComImport, Guid("a1d1110e-d545-476a-9a78-ac3e4cb1e6bd"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface IWMPControls3 : IWMPControls2
    {
        [DispId(0x3e), IndexerName("isAvailable")]
        new bool this[[MarshalAs(UnmanagedType.BStr), In] string bstrItem] { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x3e)] get; }
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x33)]
        new void play();
        [DispId(0x34), MethodImpl(MethodImplOptions.InternalCall)]
        new void stop();
        [DispId(0x35), MethodImpl(MethodImplOptions.InternalCall)]
        new void pause();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x36)]
        new void fastForward();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x37)]
        new void fastReverse();
        [DispId(0x38)]
        new double currentPosition { [DispId(0x38), MethodImpl(MethodImplOptions.InternalCall)] get; [param: In] [DispId(0x38), MethodImpl(MethodImplOptions.InternalCall)] set; }
        [DispId(0x39)]
        new string currentPositionString { [return: MarshalAs(UnmanagedType.BStr)] [MethodImpl(MethodImplOptions.InternalCall), DispId(0x39)] get; }
        [DispId(0x3a), MethodImpl(MethodImplOptions.InternalCall)]
        new void next();
        [DispId(0x3b), MethodImpl(MethodImplOptions.InternalCall)]
        new void previous();
        [DispId(60)]
        new IWMPMedia currentItem { [return: MarshalAs(UnmanagedType.Interface)] [MethodImpl(MethodImplOptions.InternalCall), DispId(60)] get; [param: MarshalAs(UnmanagedType.Interface), In] [MethodImpl(MethodImplOptions.InternalCall), DispId(60)] set; }
        [DispId(0x3d)]
        new int currentMarker { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x3d)] get; [param: In] [MethodImpl(MethodImplOptions.InternalCall), DispId(0x3d)] set; }
        [DispId(0x3f), MethodImpl(MethodImplOptions.InternalCall)]
        new void playItem([MarshalAs(UnmanagedType.Interface), In] IWMPMedia pIWMPMedia);
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x40)]
        new void step([In] int lStep);
        [DispId(0x42), MethodImpl(MethodImplOptions.InternalCall)]
        int getAudioLanguageID([In] int lIndex);
        [DispId(0x43), MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)]
        string getAudioLanguageDescription([In] int lIndex);
        /// <summary>
        /// DispId 70 is 0x46 written in decimal.
        /// </summary>
        [DispId(70), MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)]
        string getLanguageName([In] int lLangID);
    }

    /// <summary>
    /// close uses DispId 3 and launchURL uses DispId 12. The derived core interfaces keep these
    /// numbers.
    /// </summary>
    [ComImport, Guid("D84CCA99-CCE2-11D2-9ECC-0000F8085981"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface IWMPCore
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(3)]
        void close();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(12)]
        void launchURL([In, MarshalAs(UnmanagedType.BStr)] string bstrURL);
    }

    /// <summary>
    /// close and launchURL are redeclared with new so that the vtable of this ComImport interface
    /// begins with the same slots as IWMPCore.
    /// </summary>
    [ComImport, TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable), Guid("BC17E5B7-7561-4C18-BB90-17D485775659")]
    public interface IWMPCore2 : IWMPCore
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(3)]
        new void close();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(12)]
        new void launchURL([In, MarshalAs(UnmanagedType.BStr)] string bstrURL);
    }

    /// <summary>
    /// The two inherited members come first, in IWMPCore order, so that newPlaylist and newMedia
    /// land in the slots after them.
    /// </summary>
    [ComImport, Guid("7587C667-628F-499F-88E7-6A6F4E888464"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface IWMPCore3 : IWMPCore2
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(3)]
        new void close();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(12)]
        new void launchURL([In, MarshalAs(UnmanagedType.BStr)] string bstrURL);
        /// <summary>
        /// Both strings are marshaled in as BSTRs. The new playlist comes back as an interface
        /// pointer wrapped for managed use.
        /// </summary>
        [DispId(0x29), MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)]
        IWMPPlaylist newPlaylist([In, MarshalAs(UnmanagedType.BStr)] string bstrName, [In, MarshalAs(UnmanagedType.BStr)] string bstrURL);
        [DispId(0x2a), MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)]
        IWMPMedia newMedia([In, MarshalAs(UnmanagedType.BStr)] string bstrURL);
    }

    /// <summary>
    /// ComVisible(false) keeps the delegate type out of what is exposed to COM. It has the same
    /// parameterless void shape as the methods of IWMPCustomSliderCtrlEvents.
    /// </summary>
    [ComVisible(false)]
    public delegate void IWMPCustomSliderCtrlEvents_onpositionchangeEventHandler();

    /// <summary>
    /// InterfaceIsIDispatch makes this a dispatch-only interface, and its type-library flags lack
    /// FDual. Calls through it go through IDispatch::Invoke by DispId (0x139C to 0x139E), so the
    /// DispIds, not the declaration order, must match the native definition.
    /// </summary>
    [ComImport, Guid("95F45AA4-ED0A-11D2-BA67-0000F80855E6"), TypeLibType(TypeLibTypeFlags.FDispatchable), InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface IWMPCustomSliderCtrlEvents
    {
        [DispId(0x139c), MethodImpl(MethodImplOptions.InternalCall)]
        void ondragbegin();
        [DispId(0x139d), MethodImpl(MethodImplOptions.InternalCall)]
        void ondragend();
        [DispId(0x139e), MethodImpl(MethodImplOptions.InternalCall)]
        void onpositionchange();
    }

    /// <summary>
    /// This delegate and the next one share the parameterless void signature of the drag methods
    /// above. ComVisible(false) hides both from COM.
    /// </summary>
    [ComVisible(false)]
    public delegate void IWMPCustomSliderCtrlEvents_ondragbeginEventHandler();
    [ComVisible(false)]
    public delegate void IWMPCustomSliderCtrlEvents_ondragendEventHandler();
    /// <summary>
    /// This dual interface declares a single reset method under DispId 0x173E.
    /// </summary>
    [ComImport, Guid("bbd6801a-a1d4-4d05-9f2d-29e0024c3fd9"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface IWMPDolbyDigitalSettingsCtrl
    {
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x173e)]
        void reset();
    }

}
