/*
 * Declares the COM vtable layout of an event interface. Its methods take playback states,
 * positions, strings, input coordinates, and device, disc and library objects, and they return
 * nothing. No method has a managed body: the runtime supplies interop stubs that bind each member
 * to one native slot. Slot numbers come only from the order of declaration, so reordering,
 * removing or inserting a member moves every later method onto a different native entry.
 */
using System;
using System.ComponentModel;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace WMPLib {
	/// <summary>
	/// The Guid is the interface identifier that QueryInterface matches, and it must equal the
	/// native IID; with a different value a cast to this interface fails with InvalidCastException.
	/// InterfaceIsIUnknown makes the interface reachable only through its vtable, never by
	/// IDispatch names, which is why no DispId attributes appear. The inherited members are
	/// restated because the runtime lays out a ComImport interface's vtable from its own declared
	/// members only, placed after the three IUnknown slots.
	/// </summary>
	[Guid("26DABCFA-306B-404D-9A6F-630A8405048D")]
	[InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
	[ComImport]
	public interface IWMPEvents4 : IWMPEvents3 {
		/// <summary>
		/// InternalCall with the Runtime code type leaves the body to the runtime's COM interop
		/// stub. PreserveSig keeps the signature exactly as written, so the native slot is taken to
		/// return nothing and no HRESULT is added or turned into an exception. Every method below
		/// carries this same pair. NewState is a plain int, so any value passes through unchecked.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void OpenStateChange([In] int NewState);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void PlayStateChange([In] int NewState);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void AudioLanguageChange([In] int LangID);
		/// <summary>
		/// A method with no parameters still owns a slot, and dropping it would shift every later
		/// method by one entry.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void StatusChange();
		/// <summary>
		/// Both strings are marshaled as BSTRs in the order type, then parameter. A null string
		/// reference crosses as a null BSTR.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void ScriptCommand([In, MarshalAs(UnmanagedType.BStr)] string scType, [In, MarshalAs(UnmanagedType.BStr)] string Param);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void NewStream();
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void Disconnect([In] int Result);
		/// <summary>
		/// Start has no MarshalAs, so it uses the runtime's default Boolean marshaling for COM
		/// interface methods.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void Buffering([In] bool Start);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void Error();
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void Warning([In] int WarningType, [In] int Param, [In, MarshalAs(UnmanagedType.BStr)] string Description);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void EndOfStream([In] int Result);
		/// <summary>
		/// Both positions are 8-byte doubles passed by value, old first. Because the two share a
		/// type, swapping them would still compile and bind, but the values would be silently
		/// exchanged.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void PositionChange([In] double oldPosition, [In] double newPosition);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void MarkerHit([In] int MarkerNum);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void DurationUnitChange([In] int NewDurationUnit);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void CdromMediaChange([In] int CdromNum);
		/// <summary>
		/// The playlist object crosses as an IDispatch pointer and arrives as a runtime callable
		/// wrapper. The change kind is passed as the enum's underlying integer, so a value outside
		/// the named members still arrives unaltered.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void PlaylistChange([In, MarshalAs(UnmanagedType.IDispatch)] object Playlist, [In] WMPPlaylistChangeEventType change);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void CurrentPlaylistChange([In] WMPPlaylistChangeEventType change);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void CurrentPlaylistItemAvailable([In, MarshalAs(UnmanagedType.BStr)] string bstrItemName);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void MediaChange([In, MarshalAs(UnmanagedType.IDispatch)] object Item);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void CurrentMediaItemAvailable([In, MarshalAs(UnmanagedType.BStr)] string bstrItemName);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void CurrentItemChange([In, MarshalAs(UnmanagedType.IDispatch)] object pdispMedia);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void MediaCollectionChange();
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void MediaCollectionAttributeStringAdded([In, MarshalAs(UnmanagedType.BStr)] string bstrAttribName, [In, MarshalAs(UnmanagedType.BStr)] string bstrAttribVal);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void MediaCollectionAttributeStringRemoved([In, MarshalAs(UnmanagedType.BStr)] string bstrAttribName, [In, MarshalAs(UnmanagedType.BStr)] string bstrAttribVal);
		/// <summary>
		/// Three BSTRs of the same type arrive in the order name, old value, new value. Only this
		/// order keeps old and new values distinct.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void MediaCollectionAttributeStringChanged([In, MarshalAs(UnmanagedType.BStr)] string bstrAttribName, [In, MarshalAs(UnmanagedType.BStr)] string bstrOldAttribVal, [In, MarshalAs(UnmanagedType.BStr)] string bstrNewAttribVal);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void PlaylistCollectionChange();
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void PlaylistCollectionPlaylistAdded([In, MarshalAs(UnmanagedType.BStr)] string bstrPlaylistName);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void PlaylistCollectionPlaylistRemoved([In, MarshalAs(UnmanagedType.BStr)] string bstrPlaylistName);
		/// <summary>
		/// This method pairs a BSTR name with a bool flag that uses default Boolean marshaling.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void PlaylistCollectionPlaylistSetAsDeleted([In, MarshalAs(UnmanagedType.BStr)] string bstrPlaylistName, [In] bool varfIsDeleted);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void ModeChange([In, MarshalAs(UnmanagedType.BStr)] string ModeName, [In] bool NewValue);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void MediaError([In, MarshalAs(UnmanagedType.IDispatch)] object pMediaObject);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void OpenPlaylistSwitch([In, MarshalAs(UnmanagedType.IDispatch)] object pItem);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void DomainChange([In, MarshalAs(UnmanagedType.BStr)] string strDomain);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void SwitchedToPlayerApplication();
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void SwitchedToControl();
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void PlayerDockedStateChange();
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void PlayerReconnect();
		/// <summary>
		/// Button and shift state are 16-bit shorts, and the coordinates are 32-bit ints.
		/// DoubleClick, MouseDown, MouseMove and MouseUp use this same four-parameter shape, so a
		/// mismatch in any one of them misreads the stack for that call.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void Click([In] short nButton, [In] short nShiftState, [In] int fX, [In] int fY);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void DoubleClick([In] short nButton, [In] short nShiftState, [In] int fX, [In] int fY);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void KeyDown([In] short nKeyCode, [In] short nShiftState);
		/// <summary>
		/// KeyPress takes a single 16-bit code and no shift state, unlike KeyDown and KeyUp.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void KeyPress([In] short nKeyAscii);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void KeyUp([In] short nKeyCode, [In] short nShiftState);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void MouseDown([In] short nButton, [In] short nShiftState, [In] int fX, [In] int fY);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void MouseMove([In] short nButton, [In] short nShiftState, [In] int fX, [In] int fY);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void MouseUp([In] short nButton, [In] short nShiftState, [In] int fX, [In] int fY);
		/// <summary>
		/// UnmanagedType.Interface passes a typed IWMPSyncDevice pointer rather than IDispatch. The
		/// object on the other side must therefore answer for that interface.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void DeviceConnect([In, MarshalAs(UnmanagedType.Interface)] IWMPSyncDevice pDevice);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void DeviceDisconnect([In, MarshalAs(UnmanagedType.Interface)] IWMPSyncDevice pDevice);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void DeviceStatusChange([In, MarshalAs(UnmanagedType.Interface)] IWMPSyncDevice pDevice, [In] WMPDeviceStatus NewStatus);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void DeviceSyncStateChange([In, MarshalAs(UnmanagedType.Interface)] IWMPSyncDevice pDevice, [In] WMPSyncState NewState);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void DeviceSyncError([In, MarshalAs(UnmanagedType.Interface)] IWMPSyncDevice pDevice, [In, MarshalAs(UnmanagedType.IDispatch)] object pMedia);
		/// <summary>
		/// UnmanagedType.Error marshals the int as an HRESULT. Under PreserveSig the result arrives
		/// as a plain value, never as an exception: zero means success and a negative value, with
		/// the high bit set, means failure.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void CreatePartnershipComplete([In, MarshalAs(UnmanagedType.Interface)] IWMPSyncDevice pDevice, [In, MarshalAs(UnmanagedType.Error)] int hrResult);
		/// <summary>
		/// A typed IWMPCdromRip pointer is followed by the rip state enum, which is passed as its
		/// underlying integer.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void CdromRipStateChange([In, MarshalAs(UnmanagedType.Interface)] IWMPCdromRip pCdromRip, [In] WMPRipState wmprs);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void CdromRipMediaError([In, MarshalAs(UnmanagedType.Interface)] IWMPCdromRip pCdromRip, [In, MarshalAs(UnmanagedType.IDispatch)] object pMedia);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void CdromBurnStateChange([In, MarshalAs(UnmanagedType.Interface)] IWMPCdromBurn pCdromBurn, [In] WMPBurnState wmpbs);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void CdromBurnMediaError([In, MarshalAs(UnmanagedType.Interface)] IWMPCdromBurn pCdromBurn, [In, MarshalAs(UnmanagedType.IDispatch)] object pMedia);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void CdromBurnError([In, MarshalAs(UnmanagedType.Interface)] IWMPCdromBurn pCdromBurn, [In, MarshalAs(UnmanagedType.Error)] int hrError);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void LibraryConnect([In, MarshalAs(UnmanagedType.Interface)] IWMPLibrary pLibrary);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void LibraryDisconnect([In, MarshalAs(UnmanagedType.Interface)] IWMPLibrary pLibrary);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void FolderScanStateChange([In] WMPFolderScanState wmpfss);
		/// <summary>
		/// The collection crosses as IDispatch, followed by an enum change kind and an int index.
		/// No range check applies to the index here.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void StringCollectionChange([In, MarshalAs(UnmanagedType.IDispatch)] object pdispStringCollection, [In] WMPStringCollectionChangeEventType change, [In] int lCollectionIndex);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void MediaCollectionMediaAdded([In, MarshalAs(UnmanagedType.IDispatch)] object pdispMedia);
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void MediaCollectionMediaRemoved([In, MarshalAs(UnmanagedType.IDispatch)] object pdispMedia);
		/// <summary>
		/// hrResult is an HRESULT as above, and the two 64-bit longs carry the estimated used space
		/// and the estimated total space. Declared last, this method occupies the final slot of the
		/// interface.
		/// </summary>
		[MethodImpl(MethodImplOptions.InternalCall, MethodCodeType = MethodCodeType.Runtime)]
		[PreserveSig]
		void DeviceEstimation([In, MarshalAs(UnmanagedType.Interface)] IWMPSyncDevice pDevice, [In, MarshalAs(UnmanagedType.Error)] int hrResult, [In] long qwEstimatedUsedSpace, [In] long qwEstimatedSpace);
	}
}
