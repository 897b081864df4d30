/*
 * Declares a COM interface by its interface ID so that managed code can receive callbacks from
 * native code through it. A managed class that implements it is handed to the native side, which
 * then invokes its methods directly through the interface's vtable. Each method returns void with
 * its signature preserved, so no HRESULT is converted to or from an exception. String parameters
 * cross as BSTRs, object parameters as IDispatch pointers, and the remaining parameters as plain
 * integer, floating-point or Boolean values.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace WMPLib
{
    /// <summary>
    /// Because the interface is based on IUnknown rather than IDispatch, calls arrive by vtable
    /// slot, not by name or dispatch ID. The declaration order of the methods below is therefore
    /// the binary contract: inserting, removing or reordering any of them shifts every later slot,
    /// so native calls would land on the wrong method with mismatched arguments. The GUID must
    /// likewise stay as written, because QueryInterface for that ID is how the native side finds
    /// this interface on an implementing object.
    /// </summary>
    [ComImport]
    [Guid("19A6627B-DA9E-47C1-BB23-00B5E668236A")]
    [InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
    public interface IWMPEvents
    {
        /// <summary>
        /// With PreserveSig the native slot has exactly this shape: one 32-bit integer in and
        /// nothing returned. The meaning of the integer codes is defined by the caller and is not
        /// interpreted here.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OpenStateChange(int NewState);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void PlayStateChange(int NewState);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void AudioLanguageChange(int LangID);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void StatusChange();
        /// <summary>
        /// Both strings are marshaled as BSTRs, so they arrive as ordinary managed strings; a null
        /// BSTR from the caller becomes null.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void ScriptCommand([MarshalAs(UnmanagedType.BStr)] string scType, [MarshalAs(UnmanagedType.BStr)] string Param);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void NewStream();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Disconnect(int Result);
        /// <summary>
        /// In COM interop a bool parameter defaults to VARIANT_BOOL, so a native -1 is seen as true
        /// and 0 as false; an explicit MarshalAs would be needed for any other width.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Buffering(bool Start);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Error();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Warning(int WarningType, int Param, [MarshalAs(UnmanagedType.BStr)] string Description);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void EndOfStream(int Result);
        /// <summary>
        /// Both positions are 64-bit doubles passed by value in slot order, with the old position
        /// first and the new one second.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void PositionChange(double oldPosition, double newPosition);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void MarkerHit(int MarkerNum);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void DurationUnitChange(int NewDurationUnit);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void CdromMediaChange(int CdromNum);
        /// <summary>
        /// The playlist arrives as an IDispatch-backed runtime callable wrapper, usable only
        /// through late binding or a cast to a matching interface. The enum crosses as its
        /// underlying integer value.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void PlaylistChange([MarshalAs(UnmanagedType.IDispatch)] object Playlist, WMPPlaylistChangeEventType change);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void CurrentPlaylistChange(WMPPlaylistChangeEventType change);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void CurrentPlaylistItemAvailable([MarshalAs(UnmanagedType.BStr)] string bstrItemName);
        /// <summary>
        /// Each IDispatch parameter on this interface, including this one, is wrapped by the
        /// runtime into a managed object; holding it keeps the native object referenced until the
        /// wrapper is released.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void MediaChange([MarshalAs(UnmanagedType.IDispatch)] object Item);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void CurrentMediaItemAvailable([MarshalAs(UnmanagedType.BStr)] string bstrItemName);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void CurrentItemChange([MarshalAs(UnmanagedType.IDispatch)] object pdispMedia);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void MediaCollectionChange();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void MediaCollectionAttributeStringAdded([MarshalAs(UnmanagedType.BStr)] string bstrAttribName, [MarshalAs(UnmanagedType.BStr)] string bstrAttribVal);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void MediaCollectionAttributeStringRemoved([MarshalAs(UnmanagedType.BStr)] string bstrAttribName, [MarshalAs(UnmanagedType.BStr)] string bstrAttribVal);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void MediaCollectionAttributeStringChanged([MarshalAs(UnmanagedType.BStr)] string bstrAttribName, [MarshalAs(UnmanagedType.BStr)] string bstrOldAttribVal, [MarshalAs(UnmanagedType.BStr)] string bstrNewAttribVal);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void PlaylistCollectionChange();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void PlaylistCollectionPlaylistAdded([MarshalAs(UnmanagedType.BStr)] string bstrPlaylistName);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void PlaylistCollectionPlaylistRemoved([MarshalAs(UnmanagedType.BStr)] string bstrPlaylistName);
        /// <summary>
        /// Mixes a BSTR with a Boolean; the Boolean follows the same VARIANT_BOOL rule as the other
        /// bool parameters.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void PlaylistCollectionPlaylistSetAsDeleted([MarshalAs(UnmanagedType.BStr)] string bstrPlaylistName, bool varfIsDeleted);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void ModeChange([MarshalAs(UnmanagedType.BStr)] string ModeName, bool NewValue);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void MediaError([MarshalAs(UnmanagedType.IDispatch)] object pMediaObject);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void OpenPlaylistSwitch([MarshalAs(UnmanagedType.IDispatch)] object pItem);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void DomainChange([MarshalAs(UnmanagedType.BStr)] string strDomain);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void SwitchedToPlayerApplication();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void SwitchedToControl();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void PlayerDockedStateChange();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void PlayerReconnect();
        /// <summary>
        /// The click and mouse methods share one slot shape: two 16-bit shorts followed by two
        /// 32-bit ints, so all four values must stay in this order and at these widths.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void Click(short nButton, short nShiftState, int fX, int fY);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void DoubleClick(short nButton, short nShiftState, int fX, int fY);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void KeyDown(short nKeyCode, short nShiftState);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void KeyPress(short nKeyAscii);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void KeyUp(short nKeyCode, short nShiftState);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void MouseDown(short nButton, short nShiftState, int fX, int fY);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void MouseMove(short nButton, short nShiftState, int fX, int fY);
        /// <summary>
        /// This is the last slot. Any new method must be appended after it, never inserted earlier,
        /// so that the existing slot positions stay unchanged.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void MouseUp(short nButton, short nShiftState, int fX, int fY);
    }
}
