/*
 * Declares the player control's event contract as a dispatch-only COM source interface, together
 * with one managed delegate per event. Each delegate has the same parameter list and marshaling
 * attributes as its interface member. The control raises an event by calling IDispatch::Invoke
 * with a DispId. The runtime then unpacks the arguments according to each parameter's MarshalAs
 * attribute: strings are converted from BSTR, objects are wrapped as IDispatch or as a typed
 * interface, and HRESULTs stay raw ints. Nothing here holds state or runs code. Every member and
 * delegate is a pure declaration, so the interface and the delegates must be kept in step by hand.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace WMPLib
{
  /// <summary>
  /// Dispatch-only COM source interface (InterfaceType 2 is InterfaceIsIDispatch): the control
  /// raises each event by calling IDispatch::Invoke with a DispId, so the DispId values, not the
  /// method order or names, decide which member receives a call. Changing a DispId silently routes
  /// that event elsewhere or drops it.
  /// </summary>
  [ComImport, TypeLibType((short) 0x1010), Guid("6BF52A51-394A-11D3-B153-00C04F79FAA6"), InterfaceType((short) 2)]
  public interface _WMPOCXEvents
  {
    /// <summary>
    /// PreserveSig with InternalCall means the runtime supplies the call and no HRESULT is turned
    /// into an exception; these members have no managed body and must stay void with no
    /// implementation here.
    /// </summary>
    [DispId(0x1389), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void OpenStateChange([In] int NewState);
    /// <summary>
    /// DispId 0x13ed is 5101, exactly one hundred past OpenStateChange's 5001. Like that event, it
    /// delivers the new state as a bare int rather than an enum, so any mapping to named states is
    /// left to the handler.
    /// </summary>
    [DispId(0x13ed), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void PlayStateChange([In] int NewState);
    /// <summary>
    /// 0x13ee is 5102, directly after PlayStateChange. LangID arrives as a plain 32-bit int with no
    /// conversion.
    /// </summary>
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x13ee)]
    void AudioLanguageChange([In] int LangID);
    /// <summary>
    /// 0x138a is 5002, which pairs it with OpenStateChange at 5001. It carries no arguments, so the
    /// call only signals that a change happened.
    /// </summary>
    [DispId(0x138a), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void StatusChange();
    /// <summary>
    /// Both arguments are BSTRs converted to managed strings and passed in the order scType, then
    /// Param. Because both are strings, a handler that swaps them still compiles but reads the
    /// values mixed up.
    /// </summary>
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x14b5)]
    void ScriptCommand([In, MarshalAs(UnmanagedType.BStr)] string scType, [In, MarshalAs(UnmanagedType.BStr)] string Param);
    /// <summary>
    /// 0x151b is 5403, while Disconnect (5401) and Buffering (5402) are declared after it. Dispatch
    /// goes by number, so these three form one block whatever their order here.
    /// </summary>
    [DispId(0x151b), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void NewStream();
    /// <summary>
    /// Result is passed through as an untyped int. The interface attaches no enum or HRESULT
    /// marshaling to it, unlike CreatePartnershipComplete.
    /// </summary>
    [DispId(0x1519), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void Disconnect([In] int Result);
    /// <summary>
    /// The bool is this event's only payload. The interface has no separate end-of-buffering
    /// member, so the flag's value alone tells the two cases apart.
    /// </summary>
    [DispId(0x151a), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void Buffering([In] bool Start);
    /// <summary>
    /// 0x157d is 5501 and passes no arguments. MediaError (5821), by contrast, passes a media
    /// object, so a handler here learns only that the event fired.
    /// </summary>
    [DispId(0x157d), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void Error();
    /// <summary>
    /// 0x15e1 is 5601. The three values come in a fixed order: two ints, then a BSTR description
    /// converted to a string.
    /// </summary>
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x15e1)]
    void Warning([In] int WarningType, [In] int Param, [In, MarshalAs(UnmanagedType.BStr)] string Description);
    /// <summary>
    /// 0x1451 is 5201, which opens a block running through PositionChange (5202), MarkerHit (5203)
    /// and DurationUnitChange (5204).
    /// </summary>
    [DispId(0x1451), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void EndOfStream([In] int Result);
    /// <summary>
    /// Both the old and new positions are passed as doubles, so a handler can measure a jump
    /// without keeping the previous value. For example, old 12.5 and new 40.0 give a forward move
    /// of 27.5.
    /// </summary>
    [DispId(0x1452), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void PositionChange([In] double oldPosition, [In] double newPosition);
    /// <summary>
    /// MarkerNum is a plain int identifying the marker reached; no marker object is passed.
    /// </summary>
    [DispId(0x1453), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void MarkerHit([In] int MarkerNum);
    [DispId(0x1454), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void DurationUnitChange([In] int NewDurationUnit);
    /// <summary>
    /// 0x1645 is 5701, the only DispId in the 57xx range. CdromNum is a plain int.
    /// </summary>
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x1645)]
    void CdromMediaChange([In] int CdromNum);
    /// <summary>
    /// 0x16a9 is 5801. Playlist is marshaled as IDispatch into an object, so a handler must cast it
    /// to a typed interface or use it late-bound. The enum argument tells which kind of change
    /// occurred.
    /// </summary>
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x16a9)]
    void PlaylistChange([In, MarshalAs(UnmanagedType.IDispatch)] object Playlist, [In] WMPPlaylistChangeEventType change);
    /// <summary>
    /// 0x16ac is 5804. Unlike PlaylistChange, it carries only the change enum and no playlist
    /// object.
    /// </summary>
    [DispId(0x16ac), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void CurrentPlaylistChange([In] WMPPlaylistChangeEventType change);
    /// <summary>
    /// This is numbered 5805 even though it is declared ahead of MediaChange (0x16aa = 5802) and
    /// CurrentMediaItemAvailable (5803).
    /// </summary>
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x16ad)]
    void CurrentPlaylistItemAvailable([In, MarshalAs(UnmanagedType.BStr)] string bstrItemName);
    /// <summary>
    /// Item arrives as an IDispatch-backed object, just as Playlist does in PlaylistChange, and
    /// needs the same cast or late-bound use.
    /// </summary>
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x16aa)]
    void MediaChange([In, MarshalAs(UnmanagedType.IDispatch)] object Item);
    [DispId(0x16ab), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void CurrentMediaItemAvailable([In, MarshalAs(UnmanagedType.BStr)] string bstrItemName);
    /// <summary>
    /// 0x16ae is 5806. pdispMedia is an IDispatch object, not a string name like the two
    /// ...ItemAvailable events.
    /// </summary>
    [DispId(0x16ae), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void CurrentItemChange([In, MarshalAs(UnmanagedType.IDispatch)] object pdispMedia);
    /// <summary>
    /// 0x16af is 5807 and has no arguments. The finer-grained collection events that follow carry
    /// the details.
    /// </summary>
    [DispId(0x16af), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void MediaCollectionChange();
    /// <summary>
    /// Added (5808) and Removed (5809) both pass the attribute name, then its value, as two strings
    /// in that order.
    /// </summary>
    [DispId(0x16b0), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void MediaCollectionAttributeStringAdded([In, MarshalAs(UnmanagedType.BStr)] string bstrAttribName, [In, MarshalAs(UnmanagedType.BStr)] string bstrAttribVal);
    [DispId(0x16b1), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void MediaCollectionAttributeStringRemoved([In, MarshalAs(UnmanagedType.BStr)] string bstrAttribName, [In, MarshalAs(UnmanagedType.BStr)] string bstrAttribVal);
    /// <summary>
    /// 0x16bc is 5820, well after its Added and Removed siblings. It passes three strings in a
    /// fixed order: name, old value, new value.
    /// </summary>
    [DispId(0x16bc), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void MediaCollectionAttributeStringChanged([In, MarshalAs(UnmanagedType.BStr)] string bstrAttribName, [In, MarshalAs(UnmanagedType.BStr)] string bstrOldAttribVal, [In, MarshalAs(UnmanagedType.BStr)] string bstrNewAttribVal);
    /// <summary>
    /// 0x16b2 is 5810 and has no arguments. PlaylistAdded (5811) and PlaylistRemoved (5812) follow
    /// it and identify the playlist only by its name string.
    /// </summary>
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x16b2)]
    void PlaylistCollectionChange();
    [DispId(0x16b3), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void PlaylistCollectionPlaylistAdded([In, MarshalAs(UnmanagedType.BStr)] string bstrPlaylistName);
    [DispId(0x16b4), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void PlaylistCollectionPlaylistRemoved([In, MarshalAs(UnmanagedType.BStr)] string bstrPlaylistName);
    /// <summary>
    /// 0x16ba is 5818. The bool passed alongside the playlist name gives the deleted flag's new
    /// value.
    /// </summary>
    [DispId(0x16ba), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void PlaylistCollectionPlaylistSetAsDeleted([In, MarshalAs(UnmanagedType.BStr)] string bstrPlaylistName, [In] bool varfIsDeleted);
    /// <summary>
    /// 0x16bb is 5819. It passes a mode name string and a bool holding that mode's new value.
    /// </summary>
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x16bb)]
    void ModeChange([In, MarshalAs(UnmanagedType.BStr)] string ModeName, [In] bool NewValue);
    /// <summary>
    /// 0x16bd is 5821. pMediaObject is IDispatch-marshaled, so the handler receives an untyped
    /// object.
    /// </summary>
    [DispId(0x16bd), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void MediaError([In, MarshalAs(UnmanagedType.IDispatch)] object pMediaObject);
    /// <summary>
    /// 0x16bf is 5823, yet it is declared before DomainChange at 0x16be = 5822.
    /// </summary>
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x16bf)]
    void OpenPlaylistSwitch([In, MarshalAs(UnmanagedType.IDispatch)] object pItem);
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x16be)]
    void DomainChange([In, MarshalAs(UnmanagedType.BStr)] string strDomain);
    /// <summary>
    /// 0x1965 is 6501, which starts a run up to 6527 covering docking, input, device, CD and
    /// library events.
    /// </summary>
    [DispId(0x1965), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void SwitchedToPlayerApplication();
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x1966)]
    void SwitchedToControl();
    [DispId(0x1967), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void PlayerDockedStateChange();
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x1968)]
    void PlayerReconnect();
    /// <summary>
    /// 0x1969 is 6505. Button and shift state are 16-bit shorts and the coordinates are 32-bit
    /// ints. DoubleClick (6506), MouseDown (6510), MouseMove (6511) and MouseUp (6512) repeat this
    /// exact four-parameter shape.
    /// </summary>
    [DispId(0x1969), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void Click([In] short nButton, [In] short nShiftState, [In] int fX, [In] int fY);
    [DispId(0x196a), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void DoubleClick([In] short nButton, [In] short nShiftState, [In] int fX, [In] int fY);
    /// <summary>
    /// 0x196b is 6507. KeyDown and KeyUp (6509) share the key code plus shift state pair of shorts.
    /// </summary>
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x196b)]
    void KeyDown([In] short nKeyCode, [In] short nShiftState);
    /// <summary>
    /// 0x196c is 6508. It carries a single short and no shift state, unlike KeyDown and KeyUp.
    /// </summary>
    [DispId(0x196c), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void KeyPress([In] short nKeyAscii);
    [DispId(0x196d), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void KeyUp([In] short nKeyCode, [In] short nShiftState);
    [DispId(0x196e), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void MouseDown([In] short nButton, [In] short nShiftState, [In] int fX, [In] int fY);
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x196f)]
    void MouseMove([In] short nButton, [In] short nShiftState, [In] int fX, [In] int fY);
    [DispId(0x1970), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void MouseUp([In] short nButton, [In] short nShiftState, [In] int fX, [In] int fY);
    /// <summary>
    /// With UnmanagedType.Interface, the device arrives as a wrapper typed to IWMPSyncDevice rather
    /// than as a late-bound object. DeviceDisconnect (6514) uses the same marshaling.
    /// </summary>
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x1971)]
    void DeviceConnect([In, MarshalAs(UnmanagedType.Interface)] IWMPSyncDevice pDevice);
    [DispId(0x1972), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void DeviceDisconnect([In, MarshalAs(UnmanagedType.Interface)] IWMPSyncDevice pDevice);
    /// <summary>
    /// 0x1973 is 6515. NewStatus is typed as the WMPDeviceStatus enum, so the handler receives the
    /// value already cast.
    /// </summary>
    [DispId(0x1973), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void DeviceStatusChange([In, MarshalAs(UnmanagedType.Interface)] IWMPSyncDevice pDevice, [In] WMPDeviceStatus NewStatus);
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x1974)]
    void DeviceSyncStateChange([In, MarshalAs(UnmanagedType.Interface)] IWMPSyncDevice pDevice, [In] WMPSyncState NewState);
    /// <summary>
    /// 0x1975 is 6517. The device is typed, but pMedia is only an IDispatch object and must be cast
    /// before use.
    /// </summary>
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x1975)]
    void DeviceSyncError([In, MarshalAs(UnmanagedType.Interface)] IWMPSyncDevice pDevice, [In, MarshalAs(UnmanagedType.IDispatch)] object pMedia);
    /// <summary>
    /// MarshalAs(UnmanagedType.Error) keeps the HRESULT as a raw int instead of throwing it.
    /// Because a failure code has its high bit set, it appears here as a negative int, so a handler
    /// tests failure with hrResult &lt; 0.
    /// </summary>
    [DispId(0x1976), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void CreatePartnershipComplete([In, MarshalAs(UnmanagedType.Interface)] IWMPSyncDevice pDevice, [In, MarshalAs(UnmanagedType.Error)] int hrResult);
    /// <summary>
    /// 0x197f is 6527, the highest DispId in the interface, although it is declared between 6518
    /// and 6519. It passes an HRESULT followed by two 64-bit longs for the estimated space values.
    /// </summary>
    [DispId(0x197f), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void DeviceEstimation([In, MarshalAs(UnmanagedType.Interface)] IWMPSyncDevice pDevice, [In, MarshalAs(UnmanagedType.Error)] int hrResult, [In] long qwEstimatedUsedSpace, [In] long qwEstimatedSpace);
    /// <summary>
    /// 0x1977 is 6519. The rip object is typed as IWMPCdromRip and the state arrives as the
    /// WMPRipState enum.
    /// </summary>
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x1977)]
    void CdromRipStateChange([In, MarshalAs(UnmanagedType.Interface)] IWMPCdromRip pCdromRip, [In] WMPRipState wmprs);
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x1978)]
    void CdromRipMediaError([In, MarshalAs(UnmanagedType.Interface)] IWMPCdromRip pCdromRip, [In, MarshalAs(UnmanagedType.IDispatch)] object pMedia);
    /// <summary>
    /// 0x1979 is 6521. It mirrors CdromRipStateChange but uses the burn object and the WMPBurnState
    /// enum.
    /// </summary>
    [DispId(0x1979), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void CdromBurnStateChange([In, MarshalAs(UnmanagedType.Interface)] IWMPCdromBurn pCdromBurn, [In] WMPBurnState wmpbs);
    [DispId(0x197a), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void CdromBurnMediaError([In, MarshalAs(UnmanagedType.Interface)] IWMPCdromBurn pCdromBurn, [In, MarshalAs(UnmanagedType.IDispatch)] object pMedia);
    /// <summary>
    /// 0x197b is 6523. hrError is a raw HRESULT int, as in CreatePartnershipComplete, so failure is
    /// checked with a negative value rather than caught.
    /// </summary>
    [DispId(0x197b), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void CdromBurnError([In, MarshalAs(UnmanagedType.Interface)] IWMPCdromBurn pCdromBurn, [In, MarshalAs(UnmanagedType.Error)] int hrError);
    /// <summary>
    /// 0x197c is 6524, with LibraryDisconnect at 6525. Both pass a typed IWMPLibrary wrapper.
    /// </summary>
    [DispId(0x197c), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void LibraryConnect([In, MarshalAs(UnmanagedType.Interface)] IWMPLibrary pLibrary);
    [DispId(0x197d), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void LibraryDisconnect([In, MarshalAs(UnmanagedType.Interface)] IWMPLibrary pLibrary);
    /// <summary>
    /// 0x197e is 6526. Only the scan-state enum is passed, with no folder or library object.
    /// </summary>
    [DispId(0x197e), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void FolderScanStateChange([In] WMPFolderScanState wmpfss);
    /// <summary>
    /// This DispId sits back in the earlier range beside the collection events even though the
    /// member is declared after the library events; declaration order here carries no meaning.
    /// </summary>
    [DispId(0x16c0), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void StringCollectionChange([In, MarshalAs(UnmanagedType.IDispatch)] object pdispStringCollection, [In] WMPStringCollectionChangeEventType change, [In] int lCollectionIndex);
    /// <summary>
    /// 0x16c1 is 5825 and MediaRemoved is 0x16c2 = 5826, continuing straight on from
    /// StringCollectionChange at 5824.
    /// </summary>
    [DispId(0x16c1), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void MediaCollectionMediaAdded([In, MarshalAs(UnmanagedType.IDispatch)] object pdispMedia);
    [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x16c2)]
    void MediaCollectionMediaRemoved([In, MarshalAs(UnmanagedType.IDispatch)] object pdispMedia);
  }

  /// <summary>
  /// ComVisible(false) keeps these handler delegates out of any type library exported from this
  /// assembly; they exist only for managed subscribers to the control's events.
  /// </summary>
  [ComVisible(false)]
  public delegate void _WMPOCXEvents_AudioLanguageChangeEventHandler([In] int LangID);

  /// <summary>
  /// The delegates are ordered alphabetically by event name, not by DispId. To find the pair for an
  /// interface member, match the name after the _WMPOCXEvents_ prefix.
  /// </summary>
  [ComVisible(false)]
  public delegate void _WMPOCXEvents_BufferingEventHandler([In] bool Start);

  /// <summary>
  /// MarshalAs(UnmanagedType.Error) is repeated here so a handler receives the same raw HRESULT int
  /// as the interface member.
  /// </summary>
  [ComVisible(false)]
  public delegate void _WMPOCXEvents_CdromBurnErrorEventHandler([In, MarshalAs(UnmanagedType.Interface)] IWMPCdromBurn pCdromBurn, [In, MarshalAs(UnmanagedType.Error)] int hrError);

  [ComVisible(false)]
  public delegate void _WMPOCXEvents_CdromBurnMediaErrorEventHandler([In, MarshalAs(UnmanagedType.Interface)] IWMPCdromBurn pCdromBurn, [In, MarshalAs(UnmanagedType.IDispatch)] object pMedia);

  [ComVisible(false)]
  public delegate void _WMPOCXEvents_CdromBurnStateChangeEventHandler([In, MarshalAs(UnmanagedType.Interface)] IWMPCdromBurn pCdromBurn, [In] WMPBurnState wmpbs);

  [ComVisible(false)]
  public delegate void _WMPOCXEvents_CdromMediaChangeEventHandler([In] int CdromNum);

  [ComVisible(false)]
  public delegate void _WMPOCXEvents_CdromRipMediaErrorEventHandler([In, MarshalAs(UnmanagedType.Interface)] IWMPCdromRip pCdromRip, [In, MarshalAs(UnmanagedType.IDispatch)] object pMedia);

  [ComVisible(false)]
  public delegate void _WMPOCXEvents_CdromRipStateChangeEventHandler([In, MarshalAs(UnmanagedType.Interface)] IWMPCdromRip pCdromRip, [In] WMPRipState wmprs);

  /// <summary>
  /// This delegate keeps the interface's short, short, int, int parameter types. Widening the
  /// shorts to int would make it disagree with the event signature.
  /// </summary>
  [ComVisible(false)]
  public delegate void _WMPOCXEvents_ClickEventHandler([In] short nButton, [In] short nShiftState, [In] int fX, [In] int fY);

  /// <summary>
  /// The typed IWMPSyncDevice and the raw HRESULT int match CreatePartnershipComplete in the
  /// interface exactly.
  /// </summary>
  [ComVisible(false)]
  public delegate void _WMPOCXEvents_CreatePartnershipCompleteEventHandler([In, MarshalAs(UnmanagedType.Interface)] IWMPSyncDevice pDevice, [In, MarshalAs(UnmanagedType.Error)] int hrResult);

  [ComVisible(false)]
  public delegate void _WMPOCXEvents_CurrentItemChangeEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object pdispMedia);

  [ComVisible(false)]
  public delegate void _WMPOCXEvents_CurrentMediaItemAvailableEventHandler([In, MarshalAs(UnmanagedType.BStr)] string bstrItemName);

  [ComVisible(false)]
  public delegate void _WMPOCXEvents_CurrentPlaylistChangeEventHandler([In] WMPPlaylistChangeEventType change);

  [ComVisible(false)]
  public delegate void _WMPOCXEvents_CurrentPlaylistItemAvailableEventHandler([In, MarshalAs(UnmanagedType.BStr)] string bstrItemName);

  [ComVisible(false)]
  public delegate void _WMPOCXEvents_DeviceConnectEventHandler([In, MarshalAs(UnmanagedType.Interface)] IWMPSyncDevice pDevice);

  [ComVisible(false)]
  public delegate void _WMPOCXEvents_DeviceDisconnectEventHandler([In, MarshalAs(UnmanagedType.Interface)] IWMPSyncDevice pDevice);

  /// <summary>
  /// Both estimate parameters stay 64-bit longs, matching DeviceEstimation, so large space values
  /// reach the handler without truncation.
  /// </summary>
  [ComVisible(false)]
  public delegate void _WMPOCXEvents_DeviceEstimationEventHandler([In, MarshalAs(UnmanagedType.Interface)] IWMPSyncDevice pDevice, [In, MarshalAs(UnmanagedType.Error)] int hrResult, [In] long qwEstimatedUsedSpace, [In] long qwEstimatedSpace);

  [ComVisible(false)]
  public delegate void _WMPOCXEvents_DeviceStatusChangeEventHandler([In, MarshalAs(UnmanagedType.Interface)] IWMPSyncDevice pDevice, [In] WMPDeviceStatus NewStatus);

  [ComVisible(false)]
  public delegate void _WMPOCXEvents_DeviceSyncErrorEventHandler([In, MarshalAs(UnmanagedType.Interface)] IWMPSyncDevice pDevice, [In, MarshalAs(UnmanagedType.IDispatch)] object pMedia);

  [ComVisible(false)]
  public delegate void _WMPOCXEvents_DeviceSyncStateChangeEventHandler([In, MarshalAs(UnmanagedType.Interface)] IWMPSyncDevice pDevice, [In] WMPSyncState NewState);

  [ComVisible(false)]
  public delegate void _WMPOCXEvents_DisconnectEventHandler([In] int Result);

  [ComVisible(false)]
  public delegate void _WMPOCXEvents_DomainChangeEventHandler([In, MarshalAs(UnmanagedType.BStr)] string strDomain);

  [ComVisible(false)]
  public delegate void _WMPOCXEvents_DoubleClickEventHandler([In] short nButton, [In] short nShiftState, [In] int fX, [In] int fY);

  [ComVisible(false)]
  public delegate void _WMPOCXEvents_DurationUnitChangeEventHandler([In] int NewDurationUnit);

  [ComVisible(false)]
  public delegate void _WMPOCXEvents_EndOfStreamEventHandler([In] int Result);

  /// <summary>
  /// This delegate has no parameters because the Error event carries none. Details of a failure are
  /// not passed through it.
  /// </summary>
  [ComVisible(false)]
  public delegate void _WMPOCXEvents_ErrorEventHandler();

  [ComVisible(false)]
  public delegate void _WMPOCXEvents_FolderScanStateChangeEventHandler([In] WMPFolderScanState wmpfss);

  [ComVisible(false)]
  public delegate void _WMPOCXEvents_KeyDownEventHandler([In] short nKeyCode, [In] short nShiftState);

  /// <summary>
  /// A single short is passed, matching KeyPress in the interface.
  /// </summary>
  [ComVisible(false)]
  public delegate void _WMPOCXEvents_KeyPressEventHandler([In] short nKeyAscii);

  [ComVisible(false)]
  public delegate void _WMPOCXEvents_KeyUpEventHandler([In] short nKeyCode, [In] short nShiftState);

  [ComVisible(false)]
  public delegate void _WMPOCXEvents_LibraryConnectEventHandler([In, MarshalAs(UnmanagedType.Interface)] IWMPLibrary pLibrary);

  [ComVisible(false)]
  public delegate void _WMPOCXEvents_LibraryDisconnectEventHandler([In, MarshalAs(UnmanagedType.Interface)] IWMPLibrary pLibrary);

  [ComVisible(false)]
  public delegate void _WMPOCXEvents_MarkerHitEventHandler([In] int MarkerNum);

  [ComVisible(false)]
  public delegate void _WMPOCXEvents_MediaChangeEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Item);

  [ComVisible(false)]
  public delegate void _WMPOCXEvents_MediaCollectionAttributeStringAddedEventHandler([In, MarshalAs(UnmanagedType.BStr)] string bstrAttribName, [In, MarshalAs(UnmanagedType.BStr)] string bstrAttribVal);

  /// <summary>
  /// The three string parameters must stay in the order name, old value, new value. All are
  /// strings, so a reorder would compile but mismatch the values.
  /// </summary>
  [ComVisible(false)]
  public delegate void _WMPOCXEvents_MediaCollectionAttributeStringChangedEventHandler([In, MarshalAs(UnmanagedType.BStr)] string bstrAttribName, [In, MarshalAs(UnmanagedType.BStr)] string bstrOldAttribVal, [In, MarshalAs(UnmanagedType.BStr)] string bstrNewAttribVal);

  [ComVisible(false)]
  public delegate void _WMPOCXEvents_MediaCollectionAttributeStringRemovedEventHandler([In, MarshalAs(UnmanagedType.BStr)] string bstrAttribName, [In, MarshalAs(UnmanagedType.BStr)] string bstrAttribVal);

  [ComVisible(false)]
  public delegate void _WMPOCXEvents_MediaCollectionChangeEventHandler();

  [ComVisible(false)]
  public delegate void _WMPOCXEvents_MediaCollectionMediaAddedEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object pdispMedia);

  [ComVisible(false)]
  public delegate void _WMPOCXEvents_MediaCollectionMediaRemovedEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object pdispMedia);

  [ComVisible(false)]
  public delegate void _WMPOCXEvents_MediaErrorEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object pMediaObject);

  /// <summary>
  /// The parameter order is string then bool, matching ModeChange in the interface.
  /// </summary>
  [ComVisible(false)]
  public delegate void _WMPOCXEvents_ModeChangeEventHandler([In, MarshalAs(UnmanagedType.BStr)] string ModeName, [In] bool NewValue);

  [ComVisible(false)]
  public delegate void _WMPOCXEvents_MouseDownEventHandler([In] short nButton, [In] short nShiftState, [In] int fX, [In] int fY);

  [ComVisible(false)]
  public delegate void _WMPOCXEvents_MouseMoveEventHandler([In] short nButton, [In] short nShiftState, [In] int fX, [In] int fY);

  [ComVisible(false)]
  public delegate void _WMPOCXEvents_MouseUpEventHandler([In] short nButton, [In] short nShiftState, [In] int fX, [In] int fY);

  [ComVisible(false)]
  public delegate void _WMPOCXEvents_NewStreamEventHandler();

  [ComVisible(false)]
  public delegate void _WMPOCXEvents_OpenPlaylistSwitchEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object pItem);

  /// <summary>
  /// NewState is a plain int here, just as in the interface, so the delegate adds no enum typing.
  /// </summary>
  [ComVisible(false)]
  public delegate void _WMPOCXEvents_OpenStateChangeEventHandler([In] int NewState);

  [ComVisible(false)]
  public delegate void _WMPOCXEvents_PlayStateChangeEventHandler([In] int NewState);

  [ComVisible(false)]
  public delegate void _WMPOCXEvents_PlayerDockedStateChangeEventHandler();

  [ComVisible(false)]
  public delegate void _WMPOCXEvents_PlayerReconnectEventHandler();

  /// <summary>
  /// Playlist stays an IDispatch-marshaled object, so handlers must cast it just as for the
  /// interface member.
  /// </summary>
  [ComVisible(false)]
  public delegate void _WMPOCXEvents_PlaylistChangeEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Playlist, [In] WMPPlaylistChangeEventType change);

  [ComVisible(false)]
  public delegate void _WMPOCXEvents_PlaylistCollectionChangeEventHandler();

  [ComVisible(false)]
  public delegate void _WMPOCXEvents_PlaylistCollectionPlaylistAddedEventHandler([In, MarshalAs(UnmanagedType.BStr)] string bstrPlaylistName);

  [ComVisible(false)]
  public delegate void _WMPOCXEvents_PlaylistCollectionPlaylistRemovedEventHandler([In, MarshalAs(UnmanagedType.BStr)] string bstrPlaylistName);

  [ComVisible(false)]
  public delegate void _WMPOCXEvents_PlaylistCollectionPlaylistSetAsDeletedEventHandler([In, MarshalAs(UnmanagedType.BStr)] string bstrPlaylistName, [In] bool varfIsDeleted);

  /// <summary>
  /// The old and new positions are doubles in that order, matching PositionChange; swapping them
  /// would invert the sign of any computed jump.
  /// </summary>
  [ComVisible(false)]
  public delegate void _WMPOCXEvents_PositionChangeEventHandler([In] double oldPosition, [In] double newPosition);

  /// <summary>
  /// The order is scType, then Param, both strings, as in the interface member; the compiler cannot
  /// catch a swap.
  /// </summary>
  [ComVisible(false)]
  public delegate void _WMPOCXEvents_ScriptCommandEventHandler([In, MarshalAs(UnmanagedType.BStr)] string scType, [In, MarshalAs(UnmanagedType.BStr)] string Param);

  [ComVisible(false)]
  public delegate void _WMPOCXEvents_StatusChangeEventHandler();

  /// <summary>
  /// The collection object is IDispatch-marshaled, the change is an enum, and lCollectionIndex is a
  /// 32-bit int, all matching StringCollectionChange.
  /// </summary>
  [ComVisible(false)]
  public delegate void _WMPOCXEvents_StringCollectionChangeEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object pdispStringCollection, [In] WMPStringCollectionChangeEventType change, [In] int lCollectionIndex);

  [ComVisible(false)]
  public delegate void _WMPOCXEvents_SwitchedToControlEventHandler();

  [ComVisible(false)]
  public delegate void _WMPOCXEvents_SwitchedToPlayerApplicationEventHandler();

  /// <summary>
  /// This delegate repeats Warning's order of two ints followed by the BSTR-marshaled description
  /// string.
  /// </summary>
  [ComVisible(false)]
  public delegate void _WMPOCXEvents_WarningEventHandler([In] int WarningType, [In] int Param, [In, MarshalAs(UnmanagedType.BStr)] string Description);
}
