/*
 * Declares the managed view of a COM event-sink interface for a media player, so .NET code can
 * implement it and receive notifications about opening, playback, playlists, the media collection,
 * user input and sync devices. The player makes every call and the implementer only handles it.
 * Each method matches one slot in the unmanaged vtable, so the declaration order is the binary
 * contract. Strings, dispatch objects, device interfaces and HRESULTs are converted at the
 * boundary by the marshaling attributes on each parameter.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace WMPLib
{
	/// <summary>
	/// ComImport with this Guid ties the interface to an existing COM IID, and InterfaceIsIUnknown
	/// binds calls through the vtable rather than IDispatch. Every inherited method is therefore
	/// declared again here with new, because interop lays out a COM interface's slots only from its
	/// own declared members. Adding, removing or reordering a member shifts every later slot and
	/// sends the player's calls to the wrong handlers.
	/// </summary>
	[ComImport]
	[Guid("1E7601FA-47EA-4107-9EA9-9004ED9684FF")]
	[InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
	public interface IWMPEvents2 : IWMPEvents
	{
		/// <summary>
		/// PreserveSig keeps the raw signature, so no HRESULT is turned into an exception. An
		/// exception thrown from a handler still crosses back into the player, so handlers should
		/// catch their own errors. NewState arrives as a plain int and is not mapped to an enum
		/// here.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		new void OpenStateChange([In] int NewState);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		new void PlayStateChange([In] int NewState);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		new void AudioLanguageChange([In] int LangID);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		new void StatusChange();

		/// <summary>
		/// BStr marshaling converts each COM BSTR into a managed string for the call, so both
		/// arguments reach the handler as ordinary strings.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		new void ScriptCommand([In][MarshalAs(UnmanagedType.BStr)] string scType, [In][MarshalAs(UnmanagedType.BStr)] string Param);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		new void NewStream();

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		new void Disconnect([In] int Result);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		new void Buffering([In] bool Start);

		/// <summary>
		/// Takes no arguments, so a handler that needs details of the error has to query the player
		/// separately.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		new void Error();

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		new void Warning([In] int WarningType, [In] int Param, [In][MarshalAs(UnmanagedType.BStr)] string Description);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		new void EndOfStream([In] int Result);

		/// <summary>
		/// Both positions are doubles, so a handler can compare the old and new values to tell a
		/// forward seek from a backward one.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		new void PositionChange([In] double oldPosition, [In] double newPosition);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		new void MarkerHit([In] int MarkerNum);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		new void DurationUnitChange([In] int NewDurationUnit);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		new void CdromMediaChange([In] int CdromNum);

		/// <summary>
		/// The playlist arrives as a late-bound IDispatch object typed as object. A handler must
		/// cast it or use dynamic access, and its type is not checked here.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		new void PlaylistChange([In][MarshalAs(UnmanagedType.IDispatch)] object Playlist, [In] WMPPlaylistChangeEventType change);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		new void CurrentPlaylistChange([In] WMPPlaylistChangeEventType change);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		new void CurrentPlaylistItemAvailable([In][MarshalAs(UnmanagedType.BStr)] string bstrItemName);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		new void MediaChange([In][MarshalAs(UnmanagedType.IDispatch)] object Item);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		new void CurrentMediaItemAvailable([In][MarshalAs(UnmanagedType.BStr)] string bstrItemName);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		new void CurrentItemChange([In][MarshalAs(UnmanagedType.IDispatch)] object pdispMedia);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		new void MediaCollectionChange();

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		new void MediaCollectionAttributeStringAdded([In][MarshalAs(UnmanagedType.BStr)] string bstrAttribName, [In][MarshalAs(UnmanagedType.BStr)] string bstrAttribVal);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		new void MediaCollectionAttributeStringRemoved([In][MarshalAs(UnmanagedType.BStr)] string bstrAttribName, [In][MarshalAs(UnmanagedType.BStr)] string bstrAttribVal);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		new void MediaCollectionAttributeStringChanged([In][MarshalAs(UnmanagedType.BStr)] string bstrAttribName, [In][MarshalAs(UnmanagedType.BStr)] string bstrOldAttribVal, [In][MarshalAs(UnmanagedType.BStr)] string bstrNewAttribVal);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		new void PlaylistCollectionChange();

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		new void PlaylistCollectionPlaylistAdded([In][MarshalAs(UnmanagedType.BStr)] string bstrPlaylistName);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		new void PlaylistCollectionPlaylistRemoved([In][MarshalAs(UnmanagedType.BStr)] string bstrPlaylistName);

		/// <summary>
		/// Bool parameters on a COM interface default to VARIANT_BOOL marshaling, so any nonzero
		/// value from the player arrives as true.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		new void PlaylistCollectionPlaylistSetAsDeleted([In][MarshalAs(UnmanagedType.BStr)] string bstrPlaylistName, [In] bool varfIsDeleted);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		new void ModeChange([In][MarshalAs(UnmanagedType.BStr)] string ModeName, [In] bool NewValue);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		new void MediaError([In][MarshalAs(UnmanagedType.IDispatch)] object pMediaObject);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		new void OpenPlaylistSwitch([In][MarshalAs(UnmanagedType.IDispatch)] object pItem);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		new void DomainChange([In][MarshalAs(UnmanagedType.BStr)] string strDomain);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		new void SwitchedToPlayerApplication();

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		new void SwitchedToControl();

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		new void PlayerDockedStateChange();

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		new void PlayerReconnect();

		/// <summary>
		/// The button and shift-state values are 16-bit shorts while the coordinates are 32-bit
		/// ints. These widths must match the unmanaged signature exactly, or the following
		/// arguments are read from the wrong stack offsets.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		new void Click([In] short nButton, [In] short nShiftState, [In] int fX, [In] int fY);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		new void DoubleClick([In] short nButton, [In] short nShiftState, [In] int fX, [In] int fY);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		new void KeyDown([In] short nKeyCode, [In] short nShiftState);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		new void KeyPress([In] short nKeyAscii);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		new void KeyUp([In] short nKeyCode, [In] short nShiftState);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		new void MouseDown([In] short nButton, [In] short nShiftState, [In] int fX, [In] int fY);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		new void MouseMove([In] short nButton, [In] short nShiftState, [In] int fX, [In] int fY);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		new void MouseUp([In] short nButton, [In] short nShiftState, [In] int fX, [In] int fY);

		/// <summary>
		/// The device is marshaled as a typed COM interface rather than IDispatch, so the handler
		/// receives an IWMPSyncDevice it can call directly.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		new void DeviceConnect([MarshalAs(UnmanagedType.Interface)][In] IWMPSyncDevice pDevice);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		new void DeviceDisconnect([MarshalAs(UnmanagedType.Interface)][In] IWMPSyncDevice pDevice);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		new void DeviceStatusChange([MarshalAs(UnmanagedType.Interface)][In] IWMPSyncDevice pDevice, [In] WMPDeviceStatus NewStatus);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		new void DeviceSyncStateChange([MarshalAs(UnmanagedType.Interface)][In] IWMPSyncDevice pDevice, [In] WMPSyncState NewState);

		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		new void DeviceSyncError([MarshalAs(UnmanagedType.Interface)][In] IWMPSyncDevice pDevice, [In][MarshalAs(UnmanagedType.IDispatch)] object pMedia);

		/// <summary>
		/// UnmanagedType.Error passes hrResult as an HRESULT held in an int. Zero or a positive
		/// value means success and a negative value means failure. Because PreserveSig is set, a
		/// failing value never turns into an exception on the managed side.
		/// </summary>
		[MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
		new void CreatePartnershipComplete([MarshalAs(UnmanagedType.Interface)][In] IWMPSyncDevice pDevice, [In][MarshalAs(UnmanagedType.Error)] int hrResult);
	}
}
