/*
 * Receives event calls for a slider control and for the player control through two sink classes.
 * Each class implements an event interface and relays every incoming call to a matching delegate
 * field. A method checks only its own delegate: when one is set, it invokes it with the arguments
 * unchanged, and when none is set, the call returns and the event is dropped. The internal
 * constructors set a cookie field to zero and every delegate field to null, so a new sink ignores
 * all events until delegates are assigned. The two classes share no state, and each touches only
 * its own cookie and delegate fields.
 */
namespace WMPLib {
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public sealed partial class IWMPSliderCtrlEvents_SinkHelper : WMPLib.IWMPCustomSliderCtrlEvents {
        /// <summary>
        /// Drag start arrives with no arguments. With m_ondragbeginDelegate null the method simply
        /// returns, so the caller sees a normal return whether or not a handler is attached.
        /// </summary>
        public void ondragbegin() {
            // If the field holds a combined delegate, invoking it runs every attached handler in
            // order. An exception from any handler stops the remaining ones and propagates out of
            // this method to whoever raised the event.
            if (m_ondragbeginDelegate != null)
            {
                this.m_ondragbeginDelegate();
                return;
            }
        }
        /// <summary>
        /// Paired with ondragbegin and built the same way. Each is relayed independently, so a
        /// handler for one never runs for the other.
        /// </summary>
        public void ondragend() {
            if (m_ondragendDelegate != null)
            {
                this.m_ondragendDelegate();
                return;
            }
        }
        /// <summary>
        /// The event carries no value, so a handler that needs the slider's new position has to
        /// obtain it some other way than from this call.
        /// </summary>
        public void onpositionchange() {
            if (m_onpositionchangeDelegate != null)
            {
                this.m_onpositionchangeDelegate();
                return;
            }
        }
        /// <summary>
        /// Being internal, only code in this assembly can create the sink. Every delegate starts
        /// null, so any event that arrives before assignment is silently ignored.
        /// </summary>
        internal IWMPSliderCtrlEvents_SinkHelper() {
            // The cookie starts at zero. The methods here never read it; it only holds a value set
            // outside this constructor.
            this.m_dwCookie = 0;
            this.m_ondragbeginDelegate = null;
            this.m_ondragendDelegate = null;
            this.m_onpositionchangeDelegate = null;
        }
    }
    [System.Runtime.InteropServices.TypeLibType(System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    [System.Runtime.InteropServices.ClassInterface(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public sealed partial class _WMPOCXEvents_SinkHelper : WMPLib._WMPOCXEvents {
        /// <summary>
        /// The domain string is handed on exactly as received. A null or empty value reaches the
        /// handler unchanged, because nothing here inspects it.
        /// </summary>
        public void DomainChange(string strDomain) {
            if (m_DomainChangeDelegate != null)
            {
                this.m_DomainChangeDelegate(strDomain);
                return;
            }
        }
        /// <summary>
        /// Carries no arguments. Like every method in this class, it is a no-op until its own
        /// delegate is set.
        /// </summary>
        public void SwitchedToPlayerApplication() {
            if (m_SwitchedToPlayerApplicationDelegate != null)
            {
                this.m_SwitchedToPlayerApplicationDelegate();
                return;
            }
        }
        /// <summary>
        /// The counterpart of SwitchedToPlayerApplication. The two use separate delegate fields, so
        /// one handler can be attached without the other.
        /// </summary>
        public void SwitchedToControl() {
            if (m_SwitchedToControlDelegate != null)
            {
                this.m_SwitchedToControlDelegate();
                return;
            }
        }
        /// <summary>
        /// No arguments are passed, so a handler learns only that the docked state changed, not
        /// which state is now current.
        /// </summary>
        public void PlayerDockedStateChange() {
            if (m_PlayerDockedStateChangeDelegate != null)
            {
                this.m_PlayerDockedStateChangeDelegate();
                return;
            }
        }
        /// <summary>
        /// Relayed with no data; the handler gets just the notification.
        /// </summary>
        public void PlayerReconnect() {
            if (m_PlayerReconnectDelegate != null)
            {
                this.m_PlayerReconnectDelegate();
                return;
            }
        }
        /// <summary>
        /// All four values pass through untouched. For example, Click(1, 0, 10, 20) with a handler
        /// set calls it with (1, 0, 10, 20); with no handler, nothing happens.
        /// </summary>
        public void Click(short nButton, short nShiftState, int fX, int fY) {
            if (m_ClickDelegate != null)
            {
                this.m_ClickDelegate(nButton, nShiftState, fX, fY);
                return;
            }
        }
        /// <summary>
        /// Same four-argument shape as Click, relayed through its own delegate, so a double click
        /// does not also reach the Click handler from here.
        /// </summary>
        public void DoubleClick(short nButton, short nShiftState, int fX, int fY) {
            if (m_DoubleClickDelegate != null)
            {
                this.m_DoubleClickDelegate(nButton, nShiftState, fX, fY);
                return;
            }
        }
        /// <summary>
        /// Key code and shift state are forwarded as shorts with no translation into any managed
        /// key type.
        /// </summary>
        public void KeyDown(short nKeyCode, short nShiftState) {
            if (m_KeyDownDelegate != null)
            {
                this.m_KeyDownDelegate(nKeyCode, nShiftState);
                return;
            }
        }
        /// <summary>
        /// Only one short is forwarded, with no shift state, unlike KeyDown and KeyUp.
        /// </summary>
        public void KeyPress(short nKeyAscii) {
            if (m_KeyPressDelegate != null)
            {
                this.m_KeyPressDelegate(nKeyAscii);
                return;
            }
        }
        /// <summary>
        /// Mirrors KeyDown with a separate delegate, so down and up handlers can be attached
        /// independently.
        /// </summary>
        public void KeyUp(short nKeyCode, short nShiftState) {
            if (m_KeyUpDelegate != null)
            {
                this.m_KeyUpDelegate(nKeyCode, nShiftState);
                return;
            }
        }
        /// <summary>
        /// Button, shift state and coordinates are passed on unchanged, in the same order as Click.
        /// </summary>
        public void MouseDown(short nButton, short nShiftState, int fX, int fY) {
            if (m_MouseDownDelegate != null)
            {
                this.m_MouseDownDelegate(nButton, nShiftState, fX, fY);
                return;
            }
        }
        /// <summary>
        /// Uses the same argument order as MouseDown. Any conversion of the raw values is left to
        /// the handler.
        /// </summary>
        public void MouseMove(short nButton, short nShiftState, int fX, int fY) {
            if (m_MouseMoveDelegate != null)
            {
                this.m_MouseMoveDelegate(nButton, nShiftState, fX, fY);
                return;
            }
        }
        /// <summary>
        /// Completes the mouse trio; each of down, move and up has its own delegate field.
        /// </summary>
        public void MouseUp(short nButton, short nShiftState, int fX, int fY) {
            if (m_MouseUpDelegate != null)
            {
                this.m_MouseUpDelegate(nButton, nShiftState, fX, fY);
                return;
            }
        }
        /// <summary>
        /// The device reference received is the same reference handed to the handler; this method
        /// does not wrap or test it.
        /// </summary>
        public void DeviceConnect(WMPLib.IWMPSyncDevice pDevice) {
            if (m_DeviceConnectDelegate != null)
            {
                this.m_DeviceConnectDelegate(pDevice);
                return;
            }
        }
        /// <summary>
        /// Relays the disconnect with the same device parameter type as DeviceConnect.
        /// </summary>
        public void DeviceDisconnect(WMPLib.IWMPSyncDevice pDevice) {
            if (m_DeviceDisconnectDelegate != null)
            {
                this.m_DeviceDisconnectDelegate(pDevice);
                return;
            }
        }
        /// <summary>
        /// The status enum is not range-checked, so any numeric value it holds reaches the handler
        /// as is.
        /// </summary>
        public void DeviceStatusChange(WMPLib.IWMPSyncDevice pDevice, WMPLib.WMPDeviceStatus NewStatus) {
            if (m_DeviceStatusChangeDelegate != null)
            {
                this.m_DeviceStatusChangeDelegate(pDevice, NewStatus);
                return;
            }
        }
        /// <summary>
        /// The sync state goes through unvalidated, together with the device it applies to.
        /// </summary>
        public void DeviceSyncStateChange(WMPLib.IWMPSyncDevice pDevice, WMPLib.WMPSyncState NewState) {
            if (m_DeviceSyncStateChangeDelegate != null)
            {
                this.m_DeviceSyncStateChangeDelegate(pDevice, NewState);
                return;
            }
        }
        /// <summary>
        /// The media argument is typed as object and is not cast here, so the handler must cast it
        /// to whatever interface it expects.
        /// </summary>
        public void DeviceSyncError(WMPLib.IWMPSyncDevice pDevice, object pMedia) {
            if (m_DeviceSyncErrorDelegate != null)
            {
                this.m_DeviceSyncErrorDelegate(pDevice, pMedia);
                return;
            }
        }
        /// <summary>
        /// The result code is forwarded as a plain int and is never turned into an exception here.
        /// For example, a value of 0 or a negative value both just reach the handler as that
        /// number.
        /// </summary>
        public void CreatePartnershipComplete(WMPLib.IWMPSyncDevice pDevice, int hrResult) {
            if (m_CreatePartnershipCompleteDelegate != null)
            {
                this.m_CreatePartnershipCompleteDelegate(pDevice, hrResult);
                return;
            }
        }
        /// <summary>
        /// Both 64-bit sizes pass through unchanged. For example, used 500 and total 2000 reach the
        /// handler as (device, hrResult, 500, 2000), with no check that used does not exceed total.
        /// </summary>
        public void DeviceEstimation(WMPLib.IWMPSyncDevice pDevice, int hrResult, long qwEstimatedUsedSpace, long qwEstimatedSpace) {
            if (m_DeviceEstimationDelegate != null)
            {
                this.m_DeviceEstimationDelegate(pDevice, hrResult, qwEstimatedUsedSpace, qwEstimatedSpace);
                return;
            }
        }
        /// <summary>
        /// The rip object and its new state are handed on together, so the handler can tell which
        /// rip changed.
        /// </summary>
        public void CdromRipStateChange(WMPLib.IWMPCdromRip pCdromRip, WMPLib.WMPRipState wmprs) {
            if (m_CdromRipStateChangeDelegate != null)
            {
                this.m_CdromRipStateChangeDelegate(pCdromRip, wmprs);
                return;
            }
        }
        /// <summary>
        /// As with DeviceSyncError, the media arrives as an uncast object.
        /// </summary>
        public void CdromRipMediaError(WMPLib.IWMPCdromRip pCdromRip, object pMedia) {
            if (m_CdromRipMediaErrorDelegate != null)
            {
                this.m_CdromRipMediaErrorDelegate(pCdromRip, pMedia);
                return;
            }
        }
        /// <summary>
        /// Burn state changes use a delegate separate from rip state changes, though both follow
        /// the same pattern.
        /// </summary>
        public void CdromBurnStateChange(WMPLib.IWMPCdromBurn pCdromBurn, WMPLib.WMPBurnState wmpbs) {
            if (m_CdromBurnStateChangeDelegate != null)
            {
                this.m_CdromBurnStateChangeDelegate(pCdromBurn, wmpbs);
                return;
            }
        }
        /// <summary>
        /// Burn media errors are split from general burn errors, which come through CdromBurnError
        /// instead.
        /// </summary>
        public void CdromBurnMediaError(WMPLib.IWMPCdromBurn pCdromBurn, object pMedia) {
            if (m_CdromBurnMediaErrorDelegate != null)
            {
                this.m_CdromBurnMediaErrorDelegate(pCdromBurn, pMedia);
                return;
            }
        }
        /// <summary>
        /// The error code travels as a raw int, and no exception is raised here.
        /// </summary>
        public void CdromBurnError(WMPLib.IWMPCdromBurn pCdromBurn, int hrError) {
            if (m_CdromBurnErrorDelegate != null)
            {
                this.m_CdromBurnErrorDelegate(pCdromBurn, hrError);
                return;
            }
        }
        /// <summary>
        /// The library reference is forwarded unchanged; LibraryDisconnect uses the same parameter
        /// type.
        /// </summary>
        public void LibraryConnect(WMPLib.IWMPLibrary pLibrary) {
            if (m_LibraryConnectDelegate != null)
            {
                this.m_LibraryConnectDelegate(pLibrary);
                return;
            }
        }
        /// <summary>
        /// Relayed through its own field, independent of LibraryConnect.
        /// </summary>
        public void LibraryDisconnect(WMPLib.IWMPLibrary pLibrary) {
            if (m_LibraryDisconnectDelegate != null)
            {
                this.m_LibraryDisconnectDelegate(pLibrary);
                return;
            }
        }
        /// <summary>
        /// Only the new scan state is passed; no folder is named in the call.
        /// </summary>
        public void FolderScanStateChange(WMPLib.WMPFolderScanState wmpfss) {
            if (m_FolderScanStateChangeDelegate != null)
            {
                this.m_FolderScanStateChangeDelegate(wmpfss);
                return;
            }
        }
        /// <summary>
        /// The collection, change kind and index are forwarded in order. The index is not checked
        /// against any collection size here.
        /// </summary>
        public void StringCollectionChange(object pdispStringCollection, WMPLib.WMPStringCollectionChangeEventType change, int lCollectionIndex) {
            if (m_StringCollectionChangeDelegate != null)
            {
                this.m_StringCollectionChangeDelegate(pdispStringCollection, change, lCollectionIndex);
                return;
            }
        }
        /// <summary>
        /// Added media comes as an uncast object, just like removed media below.
        /// </summary>
        public void MediaCollectionMediaAdded(object pdispMedia) {
            if (m_MediaCollectionMediaAddedDelegate != null)
            {
                this.m_MediaCollectionMediaAddedDelegate(pdispMedia);
                return;
            }
        }
        /// <summary>
        /// Pairs with MediaCollectionMediaAdded, with its own delegate field.
        /// </summary>
        public void MediaCollectionMediaRemoved(object pdispMedia) {
            if (m_MediaCollectionMediaRemovedDelegate != null)
            {
                this.m_MediaCollectionMediaRemovedDelegate(pdispMedia);
                return;
            }
        }
        /// <summary>
        /// The new state arrives as a plain int, not an enum, so the handler works with the number
        /// directly.
        /// </summary>
        public void OpenStateChange(int NewState) {
            if (m_OpenStateChangeDelegate != null)
            {
                this.m_OpenStateChangeDelegate(NewState);
                return;
            }
        }
        /// <summary>
        /// Like OpenStateChange, the state is forwarded as a raw int with no mapping to named
        /// values.
        /// </summary>
        public void PlayStateChange(int NewState) {
            if (m_PlayStateChangeDelegate != null)
            {
                this.m_PlayStateChangeDelegate(NewState);
                return;
            }
        }
        /// <summary>
        /// The language ID is relayed as a plain int without lookup.
        /// </summary>
        public void AudioLanguageChange(int LangID) {
            if (m_AudioLanguageChangeDelegate != null)
            {
                this.m_AudioLanguageChangeDelegate(LangID);
                return;
            }
        }
        /// <summary>
        /// Carries no details; the handler only learns that the status changed.
        /// </summary>
        public void StatusChange() {
            if (m_StatusChangeDelegate != null)
            {
                this.m_StatusChangeDelegate();
                return;
            }
        }
        /// <summary>
        /// Both strings are forwarded in order, type first and then parameter, with nothing parsed
        /// or checked.
        /// </summary>
        public void ScriptCommand(string scType, string Param) {
            if (m_ScriptCommandDelegate != null)
            {
                this.m_ScriptCommandDelegate(scType, Param);
                return;
            }
        }
        /// <summary>
        /// A no-argument notification like StatusChange.
        /// </summary>
        public void NewStream() {
            if (m_NewStreamDelegate != null)
            {
                this.m_NewStreamDelegate();
                return;
            }
        }
        /// <summary>
        /// The result value goes to the handler unchanged.
        /// </summary>
        public void Disconnect(int Result) {
            if (m_DisconnectDelegate != null)
            {
                this.m_DisconnectDelegate(Result);
                return;
            }
        }
        /// <summary>
        /// One delegate receives both transitions. Start is true when buffering begins and false
        /// when it ends, so the handler must branch on it.
        /// </summary>
        public void Buffering(bool Start) {
            if (m_BufferingDelegate != null)
            {
                this.m_BufferingDelegate(Start);
                return;
            }
        }
        /// <summary>
        /// No error details are passed, so a handler has to obtain them another way.
        /// </summary>
        public void Error() {
            if (m_ErrorDelegate != null)
            {
                this.m_ErrorDelegate();
                return;
            }
        }
        /// <summary>
        /// Three values pass in order: warning type, parameter and description, with the
        /// description possibly null since it is not inspected.
        /// </summary>
        public void Warning(int WarningType, int Param, string Description) {
            if (m_WarningDelegate != null)
            {
                this.m_WarningDelegate(WarningType, Param, Description);
                return;
            }
        }
        /// <summary>
        /// The result is forwarded as an int, matching Disconnect.
        /// </summary>
        public void EndOfStream(int Result) {
            if (m_EndOfStreamDelegate != null)
            {
                this.m_EndOfStreamDelegate(Result);
                return;
            }
        }
        /// <summary>
        /// Both positions are forwarded as doubles. For example, a jump from 12.5 to 30.0 reaches
        /// the handler as (12.5, 30.0), and nothing here checks that they differ.
        /// </summary>
        public void PositionChange(double oldPosition, double newPosition) {
            if (m_PositionChangeDelegate != null)
            {
                this.m_PositionChangeDelegate(oldPosition, newPosition);
                return;
            }
        }
        /// <summary>
        /// The marker number is handed on without any check against a marker count.
        /// </summary>
        public void MarkerHit(int MarkerNum) {
            if (m_MarkerHitDelegate != null)
            {
                this.m_MarkerHitDelegate(MarkerNum);
                return;
            }
        }
        /// <summary>
        /// The new unit is relayed as a raw int.
        /// </summary>
        public void DurationUnitChange(int NewDurationUnit) {
            if (m_DurationUnitChangeDelegate != null)
            {
                this.m_DurationUnitChangeDelegate(NewDurationUnit);
                return;
            }
        }
        /// <summary>
        /// Only the drive number is passed; the handler must look up the new media itself.
        /// </summary>
        public void CdromMediaChange(int CdromNum) {
            if (m_CdromMediaChangeDelegate != null)
            {
                this.m_CdromMediaChangeDelegate(CdromNum);
                return;
            }
        }
        /// <summary>
        /// The playlist is an uncast object paired with a typed change kind; both are forwarded
        /// unchanged.
        /// </summary>
        public void PlaylistChange(object Playlist, WMPLib.WMPPlaylistChangeEventType change) {
            if (m_PlaylistChangeDelegate != null)
            {
                this.m_PlaylistChangeDelegate(Playlist, change);
                return;
            }
        }
        /// <summary>
        /// Unlike PlaylistChange, no playlist object is passed, only the change kind.
        /// </summary>
        public void CurrentPlaylistChange(WMPLib.WMPPlaylistChangeEventType change) {
            if (m_CurrentPlaylistChangeDelegate != null)
            {
                this.m_CurrentPlaylistChangeDelegate(change);
                return;
            }
        }
        /// <summary>
        /// Forwards the item name string with no check for null or empty.
        /// </summary>
        public void CurrentPlaylistItemAvailable(string bstrItemName) {
            if (m_CurrentPlaylistItemAvailableDelegate != null)
            {
                this.m_CurrentPlaylistItemAvailableDelegate(bstrItemName);
                return;
            }
        }
        /// <summary>
        /// The changed item arrives as an uncast object.
        /// </summary>
        public void MediaChange(object Item) {
            if (m_MediaChangeDelegate != null)
            {
                this.m_MediaChangeDelegate(Item);
                return;
            }
        }
        /// <summary>
        /// Same shape as CurrentPlaylistItemAvailable, but relayed through a separate delegate.
        /// </summary>
        public void CurrentMediaItemAvailable(string bstrItemName) {
            if (m_CurrentMediaItemAvailableDelegate != null)
            {
                this.m_CurrentMediaItemAvailableDelegate(bstrItemName);
                return;
            }
        }
        /// <summary>
        /// The new current item is an uncast object, like the media in MediaChange.
        /// </summary>
        public void CurrentItemChange(object pdispMedia) {
            if (m_CurrentItemChangeDelegate != null)
            {
                this.m_CurrentItemChangeDelegate(pdispMedia);
                return;
            }
        }
        /// <summary>
        /// A bare notification; the specific added, removed and attribute events below carry the
        /// details.
        /// </summary>
        public void MediaCollectionChange() {
            if (m_MediaCollectionChangeDelegate != null)
            {
                this.m_MediaCollectionChangeDelegate();
                return;
            }
        }
        /// <summary>
        /// The attribute name and value are forwarded in that order.
        /// </summary>
        public void MediaCollectionAttributeStringAdded(string bstrAttribName, string bstrAttribVal) {
            if (m_MediaCollectionAttributeStringAddedDelegate != null)
            {
                this.m_MediaCollectionAttributeStringAddedDelegate(bstrAttribName, bstrAttribVal);
                return;
            }
        }
        /// <summary>
        /// Same two-string shape as the Added event, with its own delegate.
        /// </summary>
        public void MediaCollectionAttributeStringRemoved(string bstrAttribName, string bstrAttribVal) {
            if (m_MediaCollectionAttributeStringRemovedDelegate != null)
            {
                this.m_MediaCollectionAttributeStringRemovedDelegate(bstrAttribName, bstrAttribVal);
                return;
            }
        }
        /// <summary>
        /// Three strings pass in order: name, old value, new value. The handler can compare the old
        /// and new values itself.
        /// </summary>
        public void MediaCollectionAttributeStringChanged(string bstrAttribName, string bstrOldAttribVal, string bstrNewAttribVal) {
            if (m_MediaCollectionAttributeStringChangedDelegate != null)
            {
                this.m_MediaCollectionAttributeStringChangedDelegate(bstrAttribName, bstrOldAttribVal, bstrNewAttribVal);
                return;
            }
        }
        /// <summary>
        /// A bare notification, paralleling MediaCollectionChange for playlists.
        /// </summary>
        public void PlaylistCollectionChange() {
            if (m_PlaylistCollectionChangeDelegate != null)
            {
                this.m_PlaylistCollectionChangeDelegate();
                return;
            }
        }
        /// <summary>
        /// The playlist name is handed on unchanged.
        /// </summary>
        public void PlaylistCollectionPlaylistAdded(string bstrPlaylistName) {
            if (m_PlaylistCollectionPlaylistAddedDelegate != null)
            {
                this.m_PlaylistCollectionPlaylistAddedDelegate(bstrPlaylistName);
                return;
            }
        }
        /// <summary>
        /// Mirrors PlaylistCollectionPlaylistAdded with a separate delegate.
        /// </summary>
        public void PlaylistCollectionPlaylistRemoved(string bstrPlaylistName) {
            if (m_PlaylistCollectionPlaylistRemovedDelegate != null)
            {
                this.m_PlaylistCollectionPlaylistRemovedDelegate(bstrPlaylistName);
                return;
            }
        }
        /// <summary>
        /// The flag tells the handler whether the playlist was marked deleted or unmarked; both
        /// cases use this one delegate.
        /// </summary>
        public void PlaylistCollectionPlaylistSetAsDeleted(string bstrPlaylistName, bool varfIsDeleted) {
            if (m_PlaylistCollectionPlaylistSetAsDeletedDelegate != null)
            {
                this.m_PlaylistCollectionPlaylistSetAsDeletedDelegate(bstrPlaylistName, varfIsDeleted);
                return;
            }
        }
        /// <summary>
        /// The mode name and its new boolean value are forwarded together, so one handler serves
        /// every mode.
        /// </summary>
        public void ModeChange(string ModeName, bool NewValue) {
            if (m_ModeChangeDelegate != null)
            {
                this.m_ModeChangeDelegate(ModeName, NewValue);
                return;
            }
        }
        /// <summary>
        /// The failing media object is passed uncast.
        /// </summary>
        public void MediaError(object pMediaObject) {
            if (m_MediaErrorDelegate != null)
            {
                this.m_MediaErrorDelegate(pMediaObject);
                return;
            }
        }
        /// <summary>
        /// The item is forwarded as an uncast object. This is the last event relayed by this sink.
        /// </summary>
        public void OpenPlaylistSwitch(object pItem) {
            if (m_OpenPlaylistSwitchDelegate != null)
            {
                this.m_OpenPlaylistSwitchDelegate(pItem);
                return;
            }
        }
        /// <summary>
        /// Every delegate starts null, so a sink that has just been built drops each of these
        /// events until a delegate is assigned to it.
        /// </summary>
        internal _WMPOCXEvents_SinkHelper() {
            // The cookie starts at zero, as in the slider sink's constructor. No method in this
            // class reads it.
            this.m_dwCookie = 0;
            this.m_DomainChangeDelegate = null;
            this.m_SwitchedToPlayerApplicationDelegate = null;
            this.m_SwitchedToControlDelegate = null;
            this.m_PlayerDockedStateChangeDelegate = null;
            this.m_PlayerReconnectDelegate = null;
            this.m_ClickDelegate = null;
            this.m_DoubleClickDelegate = null;
            this.m_KeyDownDelegate = null;
            this.m_KeyPressDelegate = null;
            this.m_KeyUpDelegate = null;
            this.m_MouseDownDelegate = null;
            this.m_MouseMoveDelegate = null;
            this.m_MouseUpDelegate = null;
            this.m_DeviceConnectDelegate = null;
            this.m_DeviceDisconnectDelegate = null;
            this.m_DeviceStatusChangeDelegate = null;
            this.m_DeviceSyncStateChangeDelegate = null;
            this.m_DeviceSyncErrorDelegate = null;
            this.m_CreatePartnershipCompleteDelegate = null;
            this.m_DeviceEstimationDelegate = null;
            this.m_CdromRipStateChangeDelegate = null;
            this.m_CdromRipMediaErrorDelegate = null;
            this.m_CdromBurnStateChangeDelegate = null;
            this.m_CdromBurnMediaErrorDelegate = null;
            this.m_CdromBurnErrorDelegate = null;
            this.m_LibraryConnectDelegate = null;
            this.m_LibraryDisconnectDelegate = null;
            this.m_FolderScanStateChangeDelegate = null;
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
}
