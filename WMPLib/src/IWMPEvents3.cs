/*
 * Declares, for COM interop, the managed view of a native interface based on IUnknown. Every
 * member returns void and takes plain data: state codes, strings, positions, input coordinates and
 * COM objects. A managed class that implements it can be given to native code, which then calls
 * its methods through vtable slots. Those slots are fixed by the order of the declarations below.
 * Every member carries new because the interface extends IWMPEvents2, and the MarshalAs attributes
 * fix how each argument crosses the boundary.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace WMPLib {
    /// <summary>
    /// ComImport with this Guid makes the runtime ask native objects for the interface by that
    /// identifier rather than define a new one. InterfaceIsIUnknown lays the methods out as a plain
    /// vtable directly after the three IUnknown slots, with no IDispatch slots in between. Changing
    /// the Guid or the interface type breaks every call.
    /// </summary>
    [ComImport, Guid("1F504270-A66B-4223-8E96-26A06C63D69F"), InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
    public interface IWMPEvents3 : IWMPEvents2 {
        /// <summary>
        /// PreserveSig keeps the native signature exactly as written, a void return. Without it the
        /// runtime would treat the slot as returning an HRESULT and turn failures into exceptions.
        /// The same flag pair repeats on every member.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void OpenStateChange(int NewState);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void PlayStateChange(int NewState);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void AudioLanguageChange(int LangID);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void StatusChange();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void ScriptCommand([MarshalAs(UnmanagedType.BStr)] string scType, [MarshalAs(UnmanagedType.BStr)] string Param);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void NewStream();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void Disconnect(int Result);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void Buffering(bool Start);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void Error();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void Warning(int WarningType, int Param, [MarshalAs(UnmanagedType.BStr)] string Description);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void EndOfStream(int Result);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void PositionChange(double oldPosition, double newPosition);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void MarkerHit(int MarkerNum);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void DurationUnitChange(int NewDurationUnit);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void CdromMediaChange(int CdromNum);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void PlaylistChange(
            [MarshalAs(UnmanagedType.IDispatch)] object Playlist, WMPPlaylistChangeEventType change);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void CurrentPlaylistChange(WMPPlaylistChangeEventType change);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void CurrentPlaylistItemAvailable([MarshalAs(UnmanagedType.BStr)] string bstrItemName);
        /// <summary>
        /// Item arrives as an IDispatch pointer typed as object, and must be cast to a concrete
        /// interface before its members can be used.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void MediaChange([MarshalAs(UnmanagedType.IDispatch)] object Item);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void CurrentMediaItemAvailable([MarshalAs(UnmanagedType.BStr)] string bstrItemName);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void CurrentItemChange([MarshalAs(UnmanagedType.IDispatch)] object pdispMedia);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void MediaCollectionChange();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void MediaCollectionAttributeStringAdded([MarshalAs(UnmanagedType.BStr)] string bstrAttribName, [MarshalAs(UnmanagedType.BStr)] string bstrAttribVal);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void MediaCollectionAttributeStringRemoved([MarshalAs(UnmanagedType.BStr)] string bstrAttribName, [MarshalAs(UnmanagedType.BStr)] string bstrAttribVal);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void MediaCollectionAttributeStringChanged([MarshalAs(UnmanagedType.BStr)] string bstrAttribName, [MarshalAs(UnmanagedType.BStr)] string bstrOldAttribVal, [MarshalAs(UnmanagedType.BStr)] string bstrNewAttribVal);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void PlaylistCollectionChange();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void PlaylistCollectionPlaylistAdded([MarshalAs(UnmanagedType.BStr)] string bstrPlaylistName);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void PlaylistCollectionPlaylistRemoved([MarshalAs(UnmanagedType.BStr)] string bstrPlaylistName);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void PlaylistCollectionPlaylistSetAsDeleted([MarshalAs(UnmanagedType.BStr)] string bstrPlaylistName, [MarshalAs(UnmanagedType.VariantBool)] bool varfIsDeleted);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void ModeChange([MarshalAs(UnmanagedType.BStr)] string ModeName, [MarshalAs(UnmanagedType.VariantBool)] bool NewValue);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void MediaError([MarshalAs(UnmanagedType.IDispatch)] object pMediaObject);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void OpenPlaylistSwitch([MarshalAs(UnmanagedType.IDispatch)] object pItem);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void DomainChange([MarshalAs(UnmanagedType.BStr)] string strDomain);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void SwitchedToPlayerApplication();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void SwitchedToControl();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void PlayerDockedStateChange();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void PlayerReconnect();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void Click(
            [MarshalAs(UnmanagedType.I2)] short nButton, 
            [MarshalAs(UnmanagedType.I2)] short nShiftState, 
            [MarshalAs(UnmanagedType.I4)] int fX, 
            [MarshalAs(UnmanagedType.I4)] int fY);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void DoubleClick(
            [MarshalAs(UnmanagedType.I2)] short nButton, 
            [MarshalAs(UnmanagedType.I2)] short nShiftState, 
            [MarshalAs(UnmanagedType.I4)] int fX, 
            [MarshalAs(UnmanagedType.I4)] int fY);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void KeyDown(
            [MarshalAs(UnmanagedType.I2)] short nKeyCode, 
            [MarshalAs(UnmanagedType.I2)] short nShiftState);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void KeyPress([MarshalAs(UnmanagedType.I2)] short nKeyAscii);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void KeyUp(
            [MarshalAs(UnmanagedType.I2)] short nKeyCode, 
            [MarshalAs(UnmanagedType.I2)] short nShiftState);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void MouseDown(
            [MarshalAs(UnmanagedType.I2)] short nButton, 
            [MarshalAs(UnmanagedType.I2)] short nShiftState, 
            [MarshalAs(UnmanagedType.I4)] int fX, 
            [MarshalAs(UnmanagedType.I4)] int fY);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void MouseMove(
            [MarshalAs(UnmanagedType.I2)] short nButton, 
            [MarshalAs(UnmanagedType.I2)] short nShiftState, 
            [MarshalAs(UnmanagedType.I4)] int fX, [MarshalAs(UnmanagedType.I4)] 
            int fY);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void MouseUp(
            [MarshalAs(UnmanagedType.I2)] short nButton, 
            [MarshalAs(UnmanagedType.I2)] short nShiftState, 
            [MarshalAs(UnmanagedType.I4)] int fX, 
            [MarshalAs(UnmanagedType.I4)] int fY);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void DeviceConnect([MarshalAs(UnmanagedType.Interface)] IWMPSyncDevice pDevice);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void DeviceDisconnect([MarshalAs(UnmanagedType.Interface)] IWMPSyncDevice pDevice);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void DeviceStatusChange([MarshalAs(UnmanagedType.Interface)] IWMPSyncDevice pDevice, WMPDeviceStatus NewStatus);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void DeviceSyncStateChange([MarshalAs(UnmanagedType.Interface)] IWMPSyncDevice pDevice, WMPSyncState NewState);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void DeviceSyncError([MarshalAs(UnmanagedType.Interface)] IWMPSyncDevice pDevice, [MarshalAs(UnmanagedType.IDispatch)] object pMedia);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void CreatePartnershipComplete([MarshalAs(UnmanagedType.Interface)] IWMPSyncDevice pDevice, [MarshalAs(UnmanagedType.Error)] int hrResult);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void CdromRipStateChange([MarshalAs(UnmanagedType.Interface)] IWMPCdromRip pCdromRip, WMPRipState wmprs);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void CdromRipMediaError([MarshalAs(UnmanagedType.Interface)] IWMPCdromRip pCdromRip, [MarshalAs(UnmanagedType.IDispatch)] object pMedia);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void CdromBurnStateChange([MarshalAs(UnmanagedType.Interface)] IWMPCdromBurn pCdromBurn, WMPBurnState wmpbs);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void CdromBurnMediaError([MarshalAs(UnmanagedType.Interface)] IWMPCdromBurn pCdromBurn, [MarshalAs(UnmanagedType.IDispatch)] object pMedia);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void CdromBurnError([MarshalAs(UnmanagedType.Interface)] IWMPCdromBurn pCdromBurn, [MarshalAs(UnmanagedType.Error)] int hrError);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void LibraryConnect([MarshalAs(UnmanagedType.Interface)] IWMPLibrary pLibrary);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void LibraryDisconnect([MarshalAs(UnmanagedType.Interface)] IWMPLibrary pLibrary);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void FolderScanStateChange(WMPFolderScanState wmpfss);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void StringCollectionChange([MarshalAs(UnmanagedType.IDispatch)] object pdispStringCollection, WMPStringCollectionChangeEventType change, int lCollectionIndex);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void MediaCollectionMediaAdded([MarshalAs(UnmanagedType.IDispatch)] object pdispMedia);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        new void MediaCollectionMediaRemoved([MarshalAs(UnmanagedType.IDispatch)] object pdispMedia);
    }
}
