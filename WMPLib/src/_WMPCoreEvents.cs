/*
 * Declares the dispatch source interface through which the player core reports its events, one
 * delegate type per event, a sink class that implements the interface, and the teardown step of
 * the event provider. When the COM object fires an event, it calls the sink's method for that
 * event. That method checks its own delegate field and, if a handler is set, calls it with the
 * same arguments. Each sink also carries a cookie in m_dwCookie. The provider keeps its sinks in
 * an ArrayList beside the connection point. Finalize walks that list under a lock, unadvises each
 * sink by its cookie, and then releases the connection point.
 */
using System;
using System.Collections;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;

namespace WMPLib
{
  /// <summary>
  /// Dispatch-only source interface of the player core. Its events are those the provider names;
  /// each has the signature and DispId that the same event has in _WMPOCXEvents.
  /// </summary>
  [ComImport, TypeLibType((short) 0x1010), Guid("D84CCA96-CCE2-11D2-9ECC-0000F8085981"), InterfaceType((short) 2)]
  public interface _WMPCoreEvents
  {
    /// <summary>
    /// Calls on a dispatch interface are matched by DispId, not by name or slot order. Reordering
    /// or renaming methods therefore does not change routing, but changing a DispId changes which
    /// incoming call lands on the method.
    /// </summary>
    [DispId(0x16be), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void DomainChange([In, MarshalAs(UnmanagedType.BStr)] string strDomain);
    /// <summary>
    /// Three arguments arrive in this order. The matching delegate type and the sink method below
    /// repeat exactly this list, so adding, removing or reordering a parameter here means changing
    /// all three together.
    /// </summary>
    [DispId(0x16c0), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void StringCollectionChange([In, MarshalAs(UnmanagedType.IDispatch)] object pdispStringCollection, [In] WMPStringCollectionChangeEventType change, [In] int lCollectionIndex);
    /// <summary>
    /// IDispatch marshaling hands the receiver a runtime callable wrapper typed as object, not a
    /// specific media interface. A caller must cast it to use it.
    /// </summary>
    [DispId(0x16c1), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void MediaCollectionMediaAdded([In, MarshalAs(UnmanagedType.IDispatch)] object pdispMedia);
    [DispId(0x16c2), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void MediaCollectionMediaRemoved([In, MarshalAs(UnmanagedType.IDispatch)] object pdispMedia);
    /// <summary>
    /// The state is a plain int, not an enum type, so the number crosses the boundary with no
    /// conversion and no check against a set of known values.
    /// </summary>
    [DispId(0x1389), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void OpenStateChange([In] int NewState);
    [DispId(0x13ed), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void PlayStateChange([In] int NewState);
    [DispId(0x13ee), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void AudioLanguageChange([In] int LangID);
    /// <summary>
    /// This event carries no arguments, so the call itself is the whole signal.
    /// </summary>
    [DispId(0x138a), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void StatusChange();
    /// <summary>
    /// Each BStr parameter is converted from a COM BSTR to a managed string on entry. A null BSTR
    /// arrives as a null string, so both values here may be null.
    /// </summary>
    [DispId(0x14b5), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void ScriptCommand([In, MarshalAs(UnmanagedType.BStr)] string scType, [In, MarshalAs(UnmanagedType.BStr)] string Param);
    [DispId(0x151b), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void NewStream();
    [DispId(0x1519), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void Disconnect([In] int Result);
    /// <summary>
    /// No MarshalAs is given for the bool, so the runtime's default COM rules for Boolean
    /// parameters apply.
    /// </summary>
    [DispId(0x151a), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void Buffering([In] bool Start);
    [DispId(0x157d), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void Error();
    /// <summary>
    /// Only the string needs a MarshalAs attribute, because the two ints cross the boundary as they
    /// are.
    /// </summary>
    [DispId(0x15e1), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void Warning([In] int WarningType, [In] int Param, [In, MarshalAs(UnmanagedType.BStr)] string Description);
    [DispId(0x1451), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void EndOfStream([In] int Result);
    /// <summary>
    /// Both positions are doubles passed by value. No conversion or rounding happens in marshaling.
    /// </summary>
    [DispId(0x1452), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void PositionChange([In] double oldPosition, [In] double newPosition);
    [DispId(0x1453), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void MarkerHit([In] int MarkerNum);
    [DispId(0x1454), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void DurationUnitChange([In] int NewDurationUnit);
    [DispId(0x1645), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void CdromMediaChange([In] int CdromNum);
    /// <summary>
    /// PlaylistChange and CurrentPlaylistChange share WMPPlaylistChangeEventType. This one also
    /// passes the playlist object, while the other passes only the kind of change.
    /// </summary>
    [DispId(0x16a9), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void PlaylistChange([In, MarshalAs(UnmanagedType.IDispatch)] object Playlist, [In] WMPPlaylistChangeEventType change);
    [DispId(0x16ac), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void CurrentPlaylistChange([In] WMPPlaylistChangeEventType change);
    [DispId(0x16ad), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void CurrentPlaylistItemAvailable([In, MarshalAs(UnmanagedType.BStr)] string bstrItemName);
    [DispId(0x16aa), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void MediaChange([In, MarshalAs(UnmanagedType.IDispatch)] object Item);
    [DispId(0x16ab), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void CurrentMediaItemAvailable([In, MarshalAs(UnmanagedType.BStr)] string bstrItemName);
    [DispId(0x16ae), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void CurrentItemChange([In, MarshalAs(UnmanagedType.IDispatch)] object pdispMedia);
    [DispId(0x16af), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void MediaCollectionChange();
    /// <summary>
    /// The added and removed events each carry a name and a value. The changed event further down
    /// carries a name, an old value and a new value, in that order.
    /// </summary>
    [DispId(0x16b0), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void MediaCollectionAttributeStringAdded([In, MarshalAs(UnmanagedType.BStr)] string bstrAttribName, [In, MarshalAs(UnmanagedType.BStr)] string bstrAttribVal);
    [DispId(0x16b1), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void MediaCollectionAttributeStringRemoved([In, MarshalAs(UnmanagedType.BStr)] string bstrAttribName, [In, MarshalAs(UnmanagedType.BStr)] string bstrAttribVal);
    [DispId(0x16bc), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void MediaCollectionAttributeStringChanged([In, MarshalAs(UnmanagedType.BStr)] string bstrAttribName, [In, MarshalAs(UnmanagedType.BStr)] string bstrOldAttribVal, [In, MarshalAs(UnmanagedType.BStr)] string bstrNewAttribVal);
    [DispId(0x16b2), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void PlaylistCollectionChange();
    [DispId(0x16b3), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void PlaylistCollectionPlaylistAdded([In, MarshalAs(UnmanagedType.BStr)] string bstrPlaylistName);
    [DispId(0x16b4), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void PlaylistCollectionPlaylistRemoved([In, MarshalAs(UnmanagedType.BStr)] string bstrPlaylistName);
    /// <summary>
    /// Like ModeChange below, this pairs a BStr name with a bool flag.
    /// </summary>
    [DispId(0x16ba), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void PlaylistCollectionPlaylistSetAsDeleted([In, MarshalAs(UnmanagedType.BStr)] string bstrPlaylistName, [In] bool varfIsDeleted);
    [DispId(0x16bb), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void ModeChange([In, MarshalAs(UnmanagedType.BStr)] string ModeName, [In] bool NewValue);
    [DispId(0x16bd), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void MediaError([In, MarshalAs(UnmanagedType.IDispatch)] object pMediaObject);
    /// <summary>
    /// The item arrives as an IDispatch wrapper typed object, like every other IDispatch parameter
    /// in this interface.
    /// </summary>
    [DispId(0x16bf), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
    void OpenPlaylistSwitch([In, MarshalAs(UnmanagedType.IDispatch)] object pItem);
  }

  /// <summary>
  /// Each delegate mirrors one interface method parameter for parameter, marshaling attributes
  /// included, so the sink can pass its arguments straight through. ComVisible(false) keeps these
  /// types out of what COM sees of the assembly.
  /// </summary>
  [ComVisible(false)]
  public delegate void _WMPCoreEvents_DomainChangeEventHandler([In, MarshalAs(UnmanagedType.BStr)] string strDomain);

  /// <summary>
  /// The parameter order must stay identical to the interface method, because the sink forwards its
  /// arguments by position.
  /// </summary>
  [ComVisible(false)]
  public delegate void _WMPCoreEvents_StringCollectionChangeEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object pdispStringCollection, [In] WMPStringCollectionChangeEventType change, [In] int lCollectionIndex);

  [ComVisible(false)]
  public delegate void _WMPCoreEvents_MediaCollectionMediaAddedEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object pdispMedia);

  [ComVisible(false)]
  public delegate void _WMPCoreEvents_MediaCollectionMediaRemovedEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object pdispMedia);

  [ComVisible(false)]
  public delegate void _WMPCoreEvents_OpenStateChangeEventHandler([In] int NewState);

  [ComVisible(false)]
  public delegate void _WMPCoreEvents_PlayStateChangeEventHandler([In] int NewState);

  [ComVisible(false)]
  public delegate void _WMPCoreEvents_AudioLanguageChangeEventHandler([In] int LangID);

  /// <summary>
  /// Parameterless delegates like this one serve events that carry no data at all.
  /// </summary>
  [ComVisible(false)]
  public delegate void _WMPCoreEvents_StatusChangeEventHandler();

  [ComVisible(false)]
  public delegate void _WMPCoreEvents_ScriptCommandEventHandler([In, MarshalAs(UnmanagedType.BStr)] string scType, [In, MarshalAs(UnmanagedType.BStr)] string Param);

  [ComVisible(false)]
  public delegate void _WMPCoreEvents_NewStreamEventHandler();

  [ComVisible(false)]
  public delegate void _WMPCoreEvents_DisconnectEventHandler([In] int Result);

  [ComVisible(false)]
  public delegate void _WMPCoreEvents_BufferingEventHandler([In] bool Start);

  /// <summary>
  /// A handler of this type receives no error details. It can only react to the fact that the call
  /// happened.
  /// </summary>
  [ComVisible(false)]
  public delegate void _WMPCoreEvents_ErrorEventHandler();

  [ComVisible(false)]
  public delegate void _WMPCoreEvents_WarningEventHandler([In] int WarningType, [In] int Param, [In, MarshalAs(UnmanagedType.BStr)] string Description);

  [ComVisible(false)]
  public delegate void _WMPCoreEvents_EndOfStreamEventHandler([In] int Result);

  /// <summary>
  /// Example: a call with 12.5 and 30.0 reaches a handler of this type as oldPosition 12.5 and
  /// newPosition 30.0, in that order.
  /// </summary>
  [ComVisible(false)]
  public delegate void _WMPCoreEvents_PositionChangeEventHandler([In] double oldPosition, [In] double newPosition);

  [ComVisible(false)]
  public delegate void _WMPCoreEvents_MarkerHitEventHandler([In] int MarkerNum);

  [ComVisible(false)]
  public delegate void _WMPCoreEvents_DurationUnitChangeEventHandler([In] int NewDurationUnit);

  [ComVisible(false)]
  public delegate void _WMPCoreEvents_CdromMediaChangeEventHandler([In] int CdromNum);

  [ComVisible(false)]
  public delegate void _WMPCoreEvents_PlaylistChangeEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Playlist, [In] WMPPlaylistChangeEventType change);

  [ComVisible(false)]
  public delegate void _WMPCoreEvents_CurrentPlaylistChangeEventHandler([In] WMPPlaylistChangeEventType change);

  [ComVisible(false)]
  public delegate void _WMPCoreEvents_CurrentPlaylistItemAvailableEventHandler([In, MarshalAs(UnmanagedType.BStr)] string bstrItemName);

  [ComVisible(false)]
  public delegate void _WMPCoreEvents_MediaChangeEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object Item);

  [ComVisible(false)]
  public delegate void _WMPCoreEvents_CurrentMediaItemAvailableEventHandler([In, MarshalAs(UnmanagedType.BStr)] string bstrItemName);

  [ComVisible(false)]
  public delegate void _WMPCoreEvents_CurrentItemChangeEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object pdispMedia);

  [ComVisible(false)]
  public delegate void _WMPCoreEvents_MediaCollectionChangeEventHandler();

  [ComVisible(false)]
  public delegate void _WMPCoreEvents_MediaCollectionAttributeStringAddedEventHandler([In, MarshalAs(UnmanagedType.BStr)] string bstrAttribName, [In, MarshalAs(UnmanagedType.BStr)] string bstrAttribVal);

  [ComVisible(false)]
  public delegate void _WMPCoreEvents_MediaCollectionAttributeStringRemovedEventHandler([In, MarshalAs(UnmanagedType.BStr)] string bstrAttribName, [In, MarshalAs(UnmanagedType.BStr)] string bstrAttribVal);

  /// <summary>
  /// The two value strings are kept apart by position alone, so a handler that swaps them reads the
  /// change backwards.
  /// </summary>
  [ComVisible(false)]
  public delegate void _WMPCoreEvents_MediaCollectionAttributeStringChangedEventHandler([In, MarshalAs(UnmanagedType.BStr)] string bstrAttribName, [In, MarshalAs(UnmanagedType.BStr)] string bstrOldAttribVal, [In, MarshalAs(UnmanagedType.BStr)] string bstrNewAttribVal);

  [ComVisible(false)]
  public delegate void _WMPCoreEvents_PlaylistCollectionChangeEventHandler();

  [ComVisible(false)]
  public delegate void _WMPCoreEvents_PlaylistCollectionPlaylistAddedEventHandler([In, MarshalAs(UnmanagedType.BStr)] string bstrPlaylistName);

  [ComVisible(false)]
  public delegate void _WMPCoreEvents_PlaylistCollectionPlaylistRemovedEventHandler([In, MarshalAs(UnmanagedType.BStr)] string bstrPlaylistName);

  [ComVisible(false)]
  public delegate void _WMPCoreEvents_PlaylistCollectionPlaylistSetAsDeletedEventHandler([In, MarshalAs(UnmanagedType.BStr)] string bstrPlaylistName, [In] bool varfIsDeleted);

  [ComVisible(false)]
  public delegate void _WMPCoreEvents_ModeChangeEventHandler([In, MarshalAs(UnmanagedType.BStr)] string ModeName, [In] bool NewValue);

  [ComVisible(false)]
  public delegate void _WMPCoreEvents_MediaErrorEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object pMediaObject);

  /// <summary>
  /// This is the last of the delegates, one per method of the interface above, each named after the
  /// interface and its event.
  /// </summary>
  [ComVisible(false)]
  public delegate void _WMPCoreEvents_OpenPlaylistSwitchEventHandler([In, MarshalAs(UnmanagedType.IDispatch)] object pItem);

  /// <summary>
  /// The runtime finds the provider of a source interface through this attribute and creates it
  /// with the player object when a handler is first added.
  /// </summary>
  [ComEventInterface(typeof(_WMPCoreEvents), typeof(_WMPCoreEvents_EventProvider)), ComVisible(false)]
  public interface _WMPCoreEvents_Event
  {
  }

  /// <summary>
  /// ClassInterfaceType.None gives COM no class interface, so a caller reaches the sink only
  /// through _WMPCoreEvents. FHidden marks the type as hidden in a type library.
  /// </summary>
  [TypeLibType(TypeLibTypeFlags.FHidden), ClassInterface(ClassInterfaceType.None)]
  public sealed class _WMPCoreEvents_SinkHelper : _WMPCoreEvents
  {
    /// <summary>
    /// Finalize passes this value to Unadvise, so it must hold the cookie the connection point
    /// returned when this sink was advised.
    /// </summary>
    public int m_dwCookie;
    /// <summary>
    /// There is one field per event, and each stays null until code assigns a handler. The fields
    /// are public, so any code holding the sink can set, combine or clear a handler directly.
    /// </summary>
    public _WMPCoreEvents_DomainChangeEventHandler m_DomainChangeDelegate;
    public _WMPCoreEvents_StringCollectionChangeEventHandler m_StringCollectionChangeDelegate;
    public _WMPCoreEvents_MediaCollectionMediaAddedEventHandler m_MediaCollectionMediaAddedDelegate;
    public _WMPCoreEvents_MediaCollectionMediaRemovedEventHandler m_MediaCollectionMediaRemovedDelegate;
    public _WMPCoreEvents_OpenStateChangeEventHandler m_OpenStateChangeDelegate;
    public _WMPCoreEvents_PlayStateChangeEventHandler m_PlayStateChangeDelegate;
    public _WMPCoreEvents_AudioLanguageChangeEventHandler m_AudioLanguageChangeDelegate;
    public _WMPCoreEvents_StatusChangeEventHandler m_StatusChangeDelegate;
    public _WMPCoreEvents_ScriptCommandEventHandler m_ScriptCommandDelegate;
    public _WMPCoreEvents_NewStreamEventHandler m_NewStreamDelegate;
    public _WMPCoreEvents_DisconnectEventHandler m_DisconnectDelegate;
    public _WMPCoreEvents_BufferingEventHandler m_BufferingDelegate;
    public _WMPCoreEvents_ErrorEventHandler m_ErrorDelegate;
    public _WMPCoreEvents_WarningEventHandler m_WarningDelegate;
    public _WMPCoreEvents_EndOfStreamEventHandler m_EndOfStreamDelegate;
    public _WMPCoreEvents_PositionChangeEventHandler m_PositionChangeDelegate;
    public _WMPCoreEvents_MarkerHitEventHandler m_MarkerHitDelegate;
    public _WMPCoreEvents_DurationUnitChangeEventHandler m_DurationUnitChangeDelegate;
    public _WMPCoreEvents_CdromMediaChangeEventHandler m_CdromMediaChangeDelegate;
    public _WMPCoreEvents_PlaylistChangeEventHandler m_PlaylistChangeDelegate;
    public _WMPCoreEvents_CurrentPlaylistChangeEventHandler m_CurrentPlaylistChangeDelegate;
    public _WMPCoreEvents_CurrentPlaylistItemAvailableEventHandler m_CurrentPlaylistItemAvailableDelegate;
    public _WMPCoreEvents_MediaChangeEventHandler m_MediaChangeDelegate;
    public _WMPCoreEvents_CurrentMediaItemAvailableEventHandler m_CurrentMediaItemAvailableDelegate;
    public _WMPCoreEvents_CurrentItemChangeEventHandler m_CurrentItemChangeDelegate;
    public _WMPCoreEvents_MediaCollectionChangeEventHandler m_MediaCollectionChangeDelegate;
    public _WMPCoreEvents_MediaCollectionAttributeStringAddedEventHandler m_MediaCollectionAttributeStringAddedDelegate;
    public _WMPCoreEvents_MediaCollectionAttributeStringRemovedEventHandler m_MediaCollectionAttributeStringRemovedDelegate;
    public _WMPCoreEvents_MediaCollectionAttributeStringChangedEventHandler m_MediaCollectionAttributeStringChangedDelegate;
    public _WMPCoreEvents_PlaylistCollectionChangeEventHandler m_PlaylistCollectionChangeDelegate;
    public _WMPCoreEvents_PlaylistCollectionPlaylistAddedEventHandler m_PlaylistCollectionPlaylistAddedDelegate;
    public _WMPCoreEvents_PlaylistCollectionPlaylistRemovedEventHandler m_PlaylistCollectionPlaylistRemovedDelegate;
    public _WMPCoreEvents_PlaylistCollectionPlaylistSetAsDeletedEventHandler m_PlaylistCollectionPlaylistSetAsDeletedDelegate;
    public _WMPCoreEvents_ModeChangeEventHandler m_ModeChangeDelegate;
    public _WMPCoreEvents_MediaErrorEventHandler m_MediaErrorDelegate;
    public _WMPCoreEvents_OpenPlaylistSwitchEventHandler m_OpenPlaylistSwitchDelegate;

    /// <summary>
    /// The handler's exception is not caught here. At the COM boundary the runtime turns a managed
    /// exception into a failure result for the object that fired the event.
    /// </summary>
    public void DomainChange(string strDomain)
    {
      if (this.m_DomainChangeDelegate != null)
      {
        this.m_DomainChangeDelegate(strDomain);
      }
    }

    /// <summary>
    /// The three values reach the delegate in the declared order. The method adds nothing and drops
    /// nothing.
    /// </summary>
    public void StringCollectionChange(object pdispStringCollection, WMPStringCollectionChangeEventType change, int lCollectionIndex)
    {
      if (this.m_StringCollectionChangeDelegate != null)
      {
        this.m_StringCollectionChangeDelegate(pdispStringCollection, change, lCollectionIndex);
      }
    }

    public void MediaCollectionMediaAdded(object pdispMedia)
    {
      if (this.m_MediaCollectionMediaAddedDelegate != null)
      {
        this.m_MediaCollectionMediaAddedDelegate(pdispMedia);
      }
    }

    public void MediaCollectionMediaRemoved(object pdispMedia)
    {
      if (this.m_MediaCollectionMediaRemovedDelegate != null)
      {
        this.m_MediaCollectionMediaRemovedDelegate(pdispMedia);
      }
    }

    /// <summary>
    /// When no handler is set, the method returns at once and the state value is discarded.
    /// </summary>
    public void OpenStateChange(int NewState)
    {
      if (this.m_OpenStateChangeDelegate != null)
      {
        this.m_OpenStateChangeDelegate(NewState);
      }
    }

    public void PlayStateChange(int NewState)
    {
      if (this.m_PlayStateChangeDelegate != null)
      {
        this.m_PlayStateChangeDelegate(NewState);
      }
    }

    public void AudioLanguageChange(int LangID)
    {
      if (this.m_AudioLanguageChangeDelegate != null)
      {
        this.m_AudioLanguageChangeDelegate(LangID);
      }
    }

    /// <summary>
    /// Without arguments, the only possible effect is calling the handler, if one is set.
    /// </summary>
    public void StatusChange()
    {
      if (this.m_StatusChangeDelegate != null)
      {
        this.m_StatusChangeDelegate();
      }
    }

    public void ScriptCommand(string scType, string Param)
    {
      if (this.m_ScriptCommandDelegate != null)
      {
        this.m_ScriptCommandDelegate(scType, Param);
      }
    }

    public void NewStream()
    {
      if (this.m_NewStreamDelegate != null)
      {
        this.m_NewStreamDelegate();
      }
    }

    public void Disconnect(int Result)
    {
      if (this.m_DisconnectDelegate != null)
      {
        this.m_DisconnectDelegate(Result);
      }
    }

    /// <summary>
    /// A true followed by a false reaches the handler as two separate calls. Nothing here merges or
    /// filters repeated values.
    /// </summary>
    public void Buffering(bool Start)
    {
      if (this.m_BufferingDelegate != null)
      {
        this.m_BufferingDelegate(Start);
      }
    }

    public void Error()
    {
      if (this.m_ErrorDelegate != null)
      {
        this.m_ErrorDelegate();
      }
    }

    /// <summary>
    /// The string may be null, since it comes from a BSTR, and it is forwarded without a check.
    /// </summary>
    public void Warning(int WarningType, int Param, string Description)
    {
      if (this.m_WarningDelegate != null)
      {
        this.m_WarningDelegate(WarningType, Param, Description);
      }
    }

    public void EndOfStream(int Result)
    {
      if (this.m_EndOfStreamDelegate != null)
      {
        this.m_EndOfStreamDelegate(Result);
      }
    }

    /// <summary>
    /// Positions are forwarded as given. If newPosition is smaller than oldPosition, the handler
    /// still receives both unchanged.
    /// </summary>
    public void PositionChange(double oldPosition, double newPosition)
    {
      if (this.m_PositionChangeDelegate != null)
      {
        this.m_PositionChangeDelegate(oldPosition, newPosition);
      }
    }

    public void MarkerHit(int MarkerNum)
    {
      if (this.m_MarkerHitDelegate != null)
      {
        this.m_MarkerHitDelegate(MarkerNum);
      }
    }

    public void DurationUnitChange(int NewDurationUnit)
    {
      if (this.m_DurationUnitChangeDelegate != null)
      {
        this.m_DurationUnitChangeDelegate(NewDurationUnit);
      }
    }

    public void CdromMediaChange(int CdromNum)
    {
      if (this.m_CdromMediaChangeDelegate != null)
      {
        this.m_CdromMediaChangeDelegate(CdromNum);
      }
    }

    /// <summary>
    /// The enum value is passed as received, even one outside the declared members, because nothing
    /// here compares it.
    /// </summary>
    public void PlaylistChange(object Playlist, WMPPlaylistChangeEventType change)
    {
      if (this.m_PlaylistChangeDelegate != null)
      {
        this.m_PlaylistChangeDelegate(Playlist, change);
      }
    }

    public void CurrentPlaylistChange(WMPPlaylistChangeEventType change)
    {
      if (this.m_CurrentPlaylistChangeDelegate != null)
      {
        this.m_CurrentPlaylistChangeDelegate(change);
      }
    }

    public void CurrentPlaylistItemAvailable(string bstrItemName)
    {
      if (this.m_CurrentPlaylistItemAvailableDelegate != null)
      {
        this.m_CurrentPlaylistItemAvailableDelegate(bstrItemName);
      }
    }

    /// <summary>
    /// Item is forwarded as the object wrapper created during marshaling. The sink never casts it.
    /// </summary>
    public void MediaChange(object Item)
    {
      if (this.m_MediaChangeDelegate != null)
      {
        this.m_MediaChangeDelegate(Item);
      }
    }

    public void CurrentMediaItemAvailable(string bstrItemName)
    {
      if (this.m_CurrentMediaItemAvailableDelegate != null)
      {
        this.m_CurrentMediaItemAvailableDelegate(bstrItemName);
      }
    }

    public void CurrentItemChange(object pdispMedia)
    {
      if (this.m_CurrentItemChangeDelegate != null)
      {
        this.m_CurrentItemChangeDelegate(pdispMedia);
      }
    }

    public void MediaCollectionChange()
    {
      if (this.m_MediaCollectionChangeDelegate != null)
      {
        this.m_MediaCollectionChangeDelegate();
      }
    }

    public void MediaCollectionAttributeStringAdded(string bstrAttribName, string bstrAttribVal)
    {
      if (this.m_MediaCollectionAttributeStringAddedDelegate != null)
      {
        this.m_MediaCollectionAttributeStringAddedDelegate(bstrAttribName, bstrAttribVal);
      }
    }

    public void MediaCollectionAttributeStringRemoved(string bstrAttribName, string bstrAttribVal)
    {
      if (this.m_MediaCollectionAttributeStringRemovedDelegate != null)
      {
        this.m_MediaCollectionAttributeStringRemovedDelegate(bstrAttribName, bstrAttribVal);
      }
    }

    /// <summary>
    /// Example: an attribute value changing from A to B arrives as (name, "A", "B") and reaches the
    /// handler in that same order.
    /// </summary>
    public void MediaCollectionAttributeStringChanged(string bstrAttribName, string bstrOldAttribVal, string bstrNewAttribVal)
    {
      if (this.m_MediaCollectionAttributeStringChangedDelegate != null)
      {
        this.m_MediaCollectionAttributeStringChangedDelegate(bstrAttribName, bstrOldAttribVal, bstrNewAttribVal);
      }
    }

    public void PlaylistCollectionChange()
    {
      if (this.m_PlaylistCollectionChangeDelegate != null)
      {
        this.m_PlaylistCollectionChangeDelegate();
      }
    }

    public void PlaylistCollectionPlaylistAdded(string bstrPlaylistName)
    {
      if (this.m_PlaylistCollectionPlaylistAddedDelegate != null)
      {
        this.m_PlaylistCollectionPlaylistAddedDelegate(bstrPlaylistName);
      }
    }

    public void PlaylistCollectionPlaylistRemoved(string bstrPlaylistName)
    {
      if (this.m_PlaylistCollectionPlaylistRemovedDelegate != null)
      {
        this.m_PlaylistCollectionPlaylistRemovedDelegate(bstrPlaylistName);
      }
    }

    /// <summary>
    /// The name and flag are forwarded together, and the sink draws no conclusion from the flag.
    /// </summary>
    public void PlaylistCollectionPlaylistSetAsDeleted(string bstrPlaylistName, bool varfIsDeleted)
    {
      if (this.m_PlaylistCollectionPlaylistSetAsDeletedDelegate != null)
      {
        this.m_PlaylistCollectionPlaylistSetAsDeletedDelegate(bstrPlaylistName, varfIsDeleted);
      }
    }

    public void ModeChange(string ModeName, bool NewValue)
    {
      if (this.m_ModeChangeDelegate != null)
      {
        this.m_ModeChangeDelegate(ModeName, NewValue);
      }
    }

    /// <summary>
    /// The media object is passed on untyped. Any inspection of the error is up to the handler.
    /// </summary>
    public void MediaError(object pMediaObject)
    {
      if (this.m_MediaErrorDelegate != null)
      {
        this.m_MediaErrorDelegate(pMediaObject);
      }
    }

    /// <summary>
    /// This is the last event method. Like the rest, it returns nothing to the caller except
    /// through an exception thrown by the handler.
    /// </summary>
    public void OpenPlaylistSwitch(object pItem)
    {
      if (this.m_OpenPlaylistSwitchDelegate != null)
      {
        this.m_OpenPlaylistSwitchDelegate(pItem);
      }
    }

    /// <summary>
    /// Only this assembly can construct a sink. The fields already default to 0 and null, so these
    /// assignments restate the defaults, and a new sink forwards nothing until a handler is set.
    /// </summary>
    internal _WMPCoreEvents_SinkHelper()
    {
      this.m_dwCookie = 0;
      this.m_DomainChangeDelegate = null;
      this.m_StringCollectionChangeDelegate = null;
      this.m_MediaCollectionMediaAddedDelegate = null;
      this.m_MediaCollectionMediaRemovedDelegate = null;
      this.m_OpenStateChangeDelegate = null;
      this.m_PlayStateChangeDelegate = null;
      this.m_AudioLanguageChangeDelegate = null;
      this.m_StatusChangeDelegate = null;
      this.m_ScriptCommandDelegate = null;
      this.m_NewStreamDelegate = null;
      this.m_DisconnectDelegate = null;
      this.m_BufferingDelegate = null;
      this.m_ErrorDelegate = null;
      this.m_WarningDelegate = null;
      this.m_EndOfStreamDelegate = null;
      this.m_PositionChangeDelegate = null;
      this.m_MarkerHitDelegate = null;
      this.m_DurationUnitChangeDelegate = null;
      this.m_CdromMediaChangeDelegate = null;
      this.m_PlaylistChangeDelegate = null;
      this.m_CurrentPlaylistChangeDelegate = null;
      this.m_CurrentPlaylistItemAvailableDelegate = null;
      this.m_MediaChangeDelegate = null;
      this.m_CurrentMediaItemAvailableDelegate = null;
      this.m_CurrentItemChangeDelegate = null;
      this.m_MediaCollectionChangeDelegate = null;
      this.m_MediaCollectionAttributeStringAddedDelegate = null;
      this.m_MediaCollectionAttributeStringRemovedDelegate = null;
      this.m_MediaCollectionAttributeStringChangedDelegate = null;
      this.m_PlaylistCollectionChangeDelegate = null;
      this.m_PlaylistCollectionPlaylistAddedDelegate = null;
      this.m_PlaylistCollectionPlaylistRemovedDelegate = null;
      this.m_PlaylistCollectionPlaylistSetAsDeletedDelegate = null;
      this.m_ModeChangeDelegate = null;
      this.m_MediaErrorDelegate = null;
      this.m_OpenPlaylistSwitchDelegate = null;
    }
  }

  internal sealed partial class _WMPCoreEvents_EventProvider : _WMPCoreEvents_Event
  {
    private IConnectionPointContainer m_ConnectionPointContainer;
    /// <summary>
    /// This field is null when no connection is held and is set back to null by Finalize. Finalize
    /// treats it as the sign that there is something to undo.
    /// </summary>
    private IConnectionPoint m_ConnectionPoint;
    /// <summary>
    /// These are the sinks attached through the connection point. Finalize casts each element to
    /// _WMPCoreEvents_SinkHelper, so an element of any other type makes the loop throw
    /// InvalidCastException.
    /// </summary>
    private ArrayList m_aEventSinkHelpers;

    /// <summary>
    /// Dispose runs this: every sink still advised is unadvised by its cookie and the connection
    /// point is released, so both fields are null again as after the last remove. It is a plain
    /// method, not a destructor, so the collector never calls it.
    /// </summary>
    private void Finalize()
    {
      // Locking on the provider object serializes this method with any other code that locks the
      // same instance, so the list and the connection point do not change mid-loop.
      lock (this)
      {
        // With no connection point held, the method does no work. A second call after a completed
        // one finds null here and returns.
        if (this.m_ConnectionPoint != null)
        {
          // Example: with two sinks whose cookies are 5 and 9, this calls Unadvise(5) and then
          // Unadvise(9) in list order. If an Unadvise call throws, the loop stops there, the
          // release below is skipped, and the lock is released as the exception leaves.
          foreach (_WMPCoreEvents_SinkHelper sinkHelper in this.m_aEventSinkHelpers)
          {
            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
          }
          // ReleaseComObject decrements the runtime wrapper's reference count on the connection
          // point. The field must not be used afterwards, which is why it is cleared next.
          Marshal.ReleaseComObject(this.m_ConnectionPoint);
          this.m_ConnectionPoint = null;
          // Only the field is cleared and the list itself is left as it was. Dropping the
          // reference leaves the provider holding no sinks.
          this.m_aEventSinkHelpers = null;
        }
      }
    }
  }
}
