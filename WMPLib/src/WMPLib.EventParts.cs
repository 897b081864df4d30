/*
 * Holds more pieces of the event plumbing for the player and its controls. For the button control,
 * IWMPButtonCtrlEvents_Event uses ComEventInterface to name its source interface and
 * IWMPButtonCtrlEvents_EventProvider. That provider's Finalize locks the instance, unadvises each
 * listed sink by its cookie, releases the connection point and nulls the connection point and list
 * fields. The sink helper declarations here hold only state: a cookie and one delegate field per
 * event, each field holding the handlers for that event or null when there are none.
 * _WMPOCXEvents_Event is empty and has no ComEventInterface attribute, so GetCustomAttribute
 * returns null for it.
 */
using System;
using System.Collections;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;

namespace WMPLib
{
  /// <summary>
  /// A caller reads this attribute to find the button's provider: SourceInterface gives
  /// IWMPButtonCtrlEvents, and EventProvider gives the type to create.
  /// </summary>
  [ComEventInterface(typeof(IWMPButtonCtrlEvents), typeof(IWMPButtonCtrlEvents_EventProvider)), ComVisible(false)]
  public interface IWMPButtonCtrlEvents_Event
  {
  }

  internal sealed partial class IWMPButtonCtrlEvents_EventProvider
  {
    /// <summary>
    /// Container from which the connection point is obtained. Finalize leaves it set.
    /// </summary>
    private IConnectionPointContainer m_ConnectionPointContainer;
    /// <summary>
    /// Connection point on which the button's sinks are advised. Null means there is nothing to
    /// unadvise or release.
    /// </summary>
    private IConnectionPoint m_ConnectionPoint;
    /// <summary>
    /// Advised sink helpers. Each element is cast to IWMPButtonCtrlEvents_SinkHelper when Finalize
    /// walks the list.
    /// </summary>
    private ArrayList m_aEventSinkHelpers;

    /// <summary>
    /// Dispose runs this: every sink still advised is unadvised by its cookie and the connection
    /// point is released, so both fields are null again as after the last remove. It is a plain
    /// method, not a destructor, so the collector never calls it.
    /// </summary>
    private void Finalize()
    {
      // Locks on the provider instance, so code that locks the same instance cannot run while the
      // sinks are being unadvised.
      lock (this)
      {
        if (this.m_ConnectionPoint != null)
        {
          // foreach casts each element to IWMPButtonCtrlEvents_SinkHelper. Any other object in the
          // list throws InvalidCastException, and the loop ends before the release.
          foreach (IWMPButtonCtrlEvents_SinkHelper sinkHelper in this.m_aEventSinkHelpers)
          {
            // Unadvise needs the same cookie the helper stored for its advise.
            this.m_ConnectionPoint.Unadvise(sinkHelper.m_dwCookie);
          }
          // For an object that is not a COM object this throws ArgumentException, which leaves
          // both fields below set.
          Marshal.ReleaseComObject(this.m_ConnectionPoint);
          // Nulling the connection point makes a second Finalize call skip the whole block.
          this.m_ConnectionPoint = null;
          this.m_aEventSinkHelpers = null;
        }
      }
    }
  }

  /// <summary>
  /// The player control's events interface. WindowsMediaPlayerClass has no events of its own, so it
  /// is empty.
  /// </summary>
  [ComVisible(false)]
  public interface _WMPOCXEvents_Event
  {
  }

  public sealed partial class IWMPButtonCtrlEvents_SinkHelper
  {
    /// <summary>
    /// Cookie for this helper's advise. The provider's Finalize passes it to Unadvise.
    /// </summary>
    public int m_dwCookie;
    /// <summary>
    /// Handlers for the button's onclick. Null when none are attached.
    /// </summary>
    public IWMPButtonCtrlEvents_onclickEventHandler m_onclickDelegate;
  }

  public sealed partial class IWMPVideoCtrlEvents_SinkHelper
  {
    /// <summary>
    /// Cookie for the video control helper's advise, used when it is unadvised.
    /// </summary>
    public int m_dwCookie;
    /// <summary>
    /// Handler fields for the start and end of video. Each is null until a handler is attached.
    /// </summary>
    public IWMPVideoCtrlEvents_onvideostartEventHandler m_onvideostartDelegate;
    public IWMPVideoCtrlEvents_onvideoendEventHandler m_onvideoendDelegate;
  }

  public sealed partial class IWMPSliderCtrlEvents_SinkHelper
  {
    /// <summary>
    /// Cookie for the slider helper's advise.
    /// </summary>
    public int m_dwCookie;
    /// <summary>
    /// The slider helper's fields use the IWMPCustomSliderCtrlEvents delegate types named here, one
    /// each for drag begin, drag end and position change.
    /// </summary>
    public IWMPCustomSliderCtrlEvents_ondragbeginEventHandler m_ondragbeginDelegate;
    public IWMPCustomSliderCtrlEvents_ondragendEventHandler m_ondragendDelegate;
    public IWMPCustomSliderCtrlEvents_onpositionchangeEventHandler m_onpositionchangeDelegate;
  }

  public sealed partial class _WMPOCXEvents_SinkHelper
  {
    /// <summary>
    /// Cookie for the player helper's advise.
    /// </summary>
    public int m_dwCookie;
    /// <summary>
    /// From here on there is one handler field per player event, covering open and play state,
    /// media and playlist changes, input, devices, disc ripping and burning, and the library. A
    /// null field means that event has no handler.
    /// </summary>
    public _WMPOCXEvents_OpenStateChangeEventHandler m_OpenStateChangeDelegate;
    public _WMPOCXEvents_PlayStateChangeEventHandler m_PlayStateChangeDelegate;
    public _WMPOCXEvents_AudioLanguageChangeEventHandler m_AudioLanguageChangeDelegate;
    public _WMPOCXEvents_StatusChangeEventHandler m_StatusChangeDelegate;
    public _WMPOCXEvents_ScriptCommandEventHandler m_ScriptCommandDelegate;
    public _WMPOCXEvents_NewStreamEventHandler m_NewStreamDelegate;
    public _WMPOCXEvents_DisconnectEventHandler m_DisconnectDelegate;
    public _WMPOCXEvents_BufferingEventHandler m_BufferingDelegate;
    public _WMPOCXEvents_ErrorEventHandler m_ErrorDelegate;
    public _WMPOCXEvents_WarningEventHandler m_WarningDelegate;
    public _WMPOCXEvents_EndOfStreamEventHandler m_EndOfStreamDelegate;
    public _WMPOCXEvents_PositionChangeEventHandler m_PositionChangeDelegate;
    public _WMPOCXEvents_MarkerHitEventHandler m_MarkerHitDelegate;
    public _WMPOCXEvents_DurationUnitChangeEventHandler m_DurationUnitChangeDelegate;
    public _WMPOCXEvents_CdromMediaChangeEventHandler m_CdromMediaChangeDelegate;
    public _WMPOCXEvents_PlaylistChangeEventHandler m_PlaylistChangeDelegate;
    public _WMPOCXEvents_CurrentPlaylistChangeEventHandler m_CurrentPlaylistChangeDelegate;
    public _WMPOCXEvents_CurrentPlaylistItemAvailableEventHandler m_CurrentPlaylistItemAvailableDelegate;
    public _WMPOCXEvents_MediaChangeEventHandler m_MediaChangeDelegate;
    public _WMPOCXEvents_CurrentMediaItemAvailableEventHandler m_CurrentMediaItemAvailableDelegate;
    public _WMPOCXEvents_CurrentItemChangeEventHandler m_CurrentItemChangeDelegate;
    public _WMPOCXEvents_MediaCollectionChangeEventHandler m_MediaCollectionChangeDelegate;
    public _WMPOCXEvents_MediaCollectionAttributeStringAddedEventHandler m_MediaCollectionAttributeStringAddedDelegate;
    public _WMPOCXEvents_MediaCollectionAttributeStringRemovedEventHandler m_MediaCollectionAttributeStringRemovedDelegate;
    public _WMPOCXEvents_MediaCollectionAttributeStringChangedEventHandler m_MediaCollectionAttributeStringChangedDelegate;
    public _WMPOCXEvents_PlaylistCollectionChangeEventHandler m_PlaylistCollectionChangeDelegate;
    public _WMPOCXEvents_PlaylistCollectionPlaylistAddedEventHandler m_PlaylistCollectionPlaylistAddedDelegate;
    public _WMPOCXEvents_PlaylistCollectionPlaylistRemovedEventHandler m_PlaylistCollectionPlaylistRemovedDelegate;
    public _WMPOCXEvents_PlaylistCollectionPlaylistSetAsDeletedEventHandler m_PlaylistCollectionPlaylistSetAsDeletedDelegate;
    public _WMPOCXEvents_ModeChangeEventHandler m_ModeChangeDelegate;
    public _WMPOCXEvents_MediaErrorEventHandler m_MediaErrorDelegate;
    public _WMPOCXEvents_OpenPlaylistSwitchEventHandler m_OpenPlaylistSwitchDelegate;
    public _WMPOCXEvents_DomainChangeEventHandler m_DomainChangeDelegate;
    public _WMPOCXEvents_SwitchedToPlayerApplicationEventHandler m_SwitchedToPlayerApplicationDelegate;
    public _WMPOCXEvents_SwitchedToControlEventHandler m_SwitchedToControlDelegate;
    public _WMPOCXEvents_PlayerDockedStateChangeEventHandler m_PlayerDockedStateChangeDelegate;
    public _WMPOCXEvents_PlayerReconnectEventHandler m_PlayerReconnectDelegate;
    public _WMPOCXEvents_ClickEventHandler m_ClickDelegate;
    public _WMPOCXEvents_DoubleClickEventHandler m_DoubleClickDelegate;
    public _WMPOCXEvents_KeyDownEventHandler m_KeyDownDelegate;
    public _WMPOCXEvents_KeyPressEventHandler m_KeyPressDelegate;
    public _WMPOCXEvents_KeyUpEventHandler m_KeyUpDelegate;
    public _WMPOCXEvents_MouseDownEventHandler m_MouseDownDelegate;
    public _WMPOCXEvents_MouseMoveEventHandler m_MouseMoveDelegate;
    public _WMPOCXEvents_MouseUpEventHandler m_MouseUpDelegate;
    public _WMPOCXEvents_DeviceConnectEventHandler m_DeviceConnectDelegate;
    public _WMPOCXEvents_DeviceDisconnectEventHandler m_DeviceDisconnectDelegate;
    public _WMPOCXEvents_DeviceStatusChangeEventHandler m_DeviceStatusChangeDelegate;
    public _WMPOCXEvents_DeviceSyncStateChangeEventHandler m_DeviceSyncStateChangeDelegate;
    public _WMPOCXEvents_DeviceSyncErrorEventHandler m_DeviceSyncErrorDelegate;
    public _WMPOCXEvents_CreatePartnershipCompleteEventHandler m_CreatePartnershipCompleteDelegate;
    public _WMPOCXEvents_DeviceEstimationEventHandler m_DeviceEstimationDelegate;
    public _WMPOCXEvents_CdromRipStateChangeEventHandler m_CdromRipStateChangeDelegate;
    public _WMPOCXEvents_CdromRipMediaErrorEventHandler m_CdromRipMediaErrorDelegate;
    public _WMPOCXEvents_CdromBurnStateChangeEventHandler m_CdromBurnStateChangeDelegate;
    public _WMPOCXEvents_CdromBurnMediaErrorEventHandler m_CdromBurnMediaErrorDelegate;
    public _WMPOCXEvents_CdromBurnErrorEventHandler m_CdromBurnErrorDelegate;
    public _WMPOCXEvents_LibraryConnectEventHandler m_LibraryConnectDelegate;
    public _WMPOCXEvents_LibraryDisconnectEventHandler m_LibraryDisconnectDelegate;
    public _WMPOCXEvents_FolderScanStateChangeEventHandler m_FolderScanStateChangeDelegate;
    public _WMPOCXEvents_StringCollectionChangeEventHandler m_StringCollectionChangeDelegate;
    public _WMPOCXEvents_MediaCollectionMediaAddedEventHandler m_MediaCollectionMediaAddedDelegate;
    /// <summary>
    /// Last of the player's handler fields. Like the others, it starts out null.
    /// </summary>
    public _WMPOCXEvents_MediaCollectionMediaRemovedEventHandler m_MediaCollectionMediaRemovedDelegate;
  }
}
