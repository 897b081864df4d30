/*
 * Declares the managed bindings through which .NET code reaches the Windows Media Player COM
 * library for device sync, video events and settings, window control, edit and effects controls,
 * and the enums those calls exchange. None of the members has a body: every interface member and
 * every extern class method is marked InternalCall, so the runtime forwards each call to the COM
 * object behind the reference. Interfaces are bound either by vtable slot (dual) or by DispId
 * through IDispatch. The classes are coclass wrappers that pair a generic interface with a product
 * interface. Enum values are the integers that cross the COM boundary.
 */
namespace WMPLib {


    /// <summary>
    /// Dual interface whose members are called by vtable slot in declaration order, so reordering,
    /// inserting or removing a member shifts every later slot and calls the wrong native method.
    /// COM interop does not lay out the base interface's slots for a ComImport interface, so the
    /// members it needs are declared here, filling slots from the first one after IDispatch.
    /// TypeLibType 256 is TypeLibTypeFlags.FOleAutomation. Failing HRESULTs surface as exceptions,
    /// because no member sets PreserveSig.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("B22C85F9-263C-4372-A0DA-B518DB9B4098")]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsDual)]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(256)))]
    public interface IWMPSyncDevice3 : WMPLib.IWMPSyncDevice2 {
        
        /// <summary>
        /// Read-write string, marshalled as a BSTR both ways. The getter and setter share DispId
        /// 1610678272 for late-bound callers, while early-bound calls use the two consecutive
        /// vtable slots in the order the accessors appear.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610678272)]
        string friendlyName {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            set;
        }
        
        /// <summary>
        /// Read-only; the interface exposes no setter, so this value can only come from the COM
        /// side.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610678274)]
        string deviceName {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }
        
        /// <summary>
        /// Read-only BSTR identifier. Compare two device objects with isIdentical rather than with
        /// reference equality, because each wrapper is a separate runtime callable wrapper.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610678275)]
        string deviceId {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
            get;
        }
        
        /// <summary>
        /// Plain int with no marshalling attribute; its range is set by the native object, not
        /// checked here.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610678276)]
        int partnershipIndex {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        [System.Runtime.InteropServices.DispIdAttribute(1610678277)]
        bool connected {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Returned as a 32-bit value and cast to WMPDeviceStatus. A native value outside the
        /// declared members still arrives as an unnamed enum value, so switches over it need a
        /// default branch.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610678278)]
        WMPLib.WMPDeviceStatus status {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Same conversion as status, but into WMPSyncState, an enum declared outside this excerpt.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610678279)]
        WMPLib.WMPSyncState syncState {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Read-only int. Its scale is whatever the native object reports, and nothing in this
        /// binding clamps it.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610678280)]
        int progress {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Looks up one named attribute of the device: the name goes in as a BSTR and the value
        /// comes back as a BSTR. It pairs with setItemInfo, which writes through the same
        /// name-keyed scheme.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        string getItemInfo([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string bstrItemName) ;
        
        /// <summary>
        /// The bool flag is passed by value with the interop default for bool and no explicit
        /// MarshalAs. The method has no DispId, so early-bound calls go through its vtable slot.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void createPartnership([System.Runtime.InteropServices.In()] bool vbShowUI) ;
        
        /// <summary>
        /// Takes no arguments and returns nothing; success or failure shows only as a normal return
        /// or an exception from a failed HRESULT.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void deletePartnership() ;
        
        /// <summary>
        /// Name kept exactly as declared. Binding goes by vtable position, so the casing of this
        /// name and of stop has no effect on which native method runs.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void Start() ;
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void stop() ;
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void showSettings() ;
        
        /// <summary>
        /// Accepts the base IWMPSyncDevice, so a device obtained from IWMPSyncServices.getDevice
        /// can be compared without first casting it to this interface. The result comes back as a
        /// bool.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        bool isIdentical([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] WMPLib.IWMPSyncDevice pDevice) ;
        
        /// <summary>
        /// Both arguments go in as BSTRs: a name and the value to store under it. getItemInfo reads
        /// values back by the same name.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void setItemInfo([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string bstrItemName, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string bstrVal) ;
        
        /// <summary>
        /// Takes two playlist interface pointers and returns nothing. Any size figure is therefore
        /// not available from this call's return value.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void estimateSyncSize([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] WMPLib.IWMPPlaylist pNonRulePlaylist, [System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)] WMPLib.IWMPPlaylist pRulesPlaylist) ;
        
        /// <summary>
        /// Counterpart to estimateSyncSize; it takes no arguments and returns nothing.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void cancelEstimation() ;
    }


    /// <summary>
    /// Two-member dual interface for enumerating devices: read deviceCount, then call getDevice
    /// with an index. It carries the same FOleAutomation (256) type-library flag as the sync device
    /// interface.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(256)))]
    [System.Runtime.InteropServices.GuidAttribute("8B5050FF-E0A4-4808-B3A8-893A9E1ED894")]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsDual)]
    public interface IWMPSyncServices {
        
        /// <summary>
        /// Read-only count, re-read from the native object on every access rather than cached, so
        /// it can differ between loop iterations.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(1610678272)]
        int deviceCount {
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Returns the base IWMPSyncDevice interface. Casting the result to IWMPSyncDevice3 issues
        /// a QueryInterface and throws InvalidCastException if the object does not support it. How
        /// lIndex relates to deviceCount is decided natively.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.Interface)]
        WMPLib.IWMPSyncDevice getDevice([System.Runtime.InteropServices.In()] int lIndex) ;
    }
    
    /// <summary>
    /// Dispatch-only interface (InterfaceIsIDispatch): calls go through IDispatch::Invoke using the
    /// DispIds 5720 and 5721 rather than vtable slots, so the DispId values, not the declaration
    /// order, must match the native type library. TypeLibType 4096 is FDispatchable.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(4096)))]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    [System.Runtime.InteropServices.GuidAttribute("A85C0477-714C-4A06-B9F6-7C8CA38B45DC")]
    public interface IWMPVideoCtrlEvents {
        
        /// <summary>
        /// Parameterless notification bound to DispId 5720; its signature matches
        /// IWMPVideoCtrlEvents_onvideostartEventHandler.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(5720)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void onvideostart() ;
        
        /// <summary>
        /// Parameterless notification bound to DispId 5721; its signature matches
        /// IWMPVideoCtrlEvents_onvideoendEventHandler.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(5721)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void onvideoend() ;
    }
    
    /// <summary>
    /// ComVisible(false) keeps this delegate out of COM registration. Its empty signature mirrors
    /// onvideoend, so a handler of this type matches that event method.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IWMPVideoCtrlEvents_onvideoendEventHandler();
    
    /// <summary>
    /// Same pattern as the onvideoend delegate, matching onvideostart.
    /// </summary>
    [System.Runtime.InteropServices.ComVisibleAttribute(false)]
    public delegate void IWMPVideoCtrlEvents_onvideostartEventHandler();
    
    /// <summary>
    /// TypeLibType 4160 is 4096 + 64, that is FDispatchable combined with FDual. No InterfaceType
    /// attribute is given, so the ComImport default, dual, applies and reset is bound by vtable
    /// slot.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(4160)))]
    [System.Runtime.InteropServices.GuidAttribute("07EC23DA-EF73-4BDE-A40F-F269E0B7AFD6")]
    public interface IWMPVideoSettingsCtrl {
        
        /// <summary>
        /// Single parameterless method. Its DispId, 5904, serves late-bound callers only.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(5904)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void reset() ;
    }
    
    /// <summary>
    /// Dual interface by default, with type-library flags 4160 (FDispatchable | FDual). Its members
    /// are called by vtable slot in the declared order, so the order of setWindowPos, the
    /// properties and openViewAlwaysOnTop must stay as it is.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(4160)))]
    [System.Runtime.InteropServices.GuidAttribute("43D5AE92-4332-477C-8883-E0B3B063C5D2")]
    public interface IWMPWindow {
        
        /// <summary>
        /// The parameter order is x, y, height, width, with height before width. Callers must pass
        /// the arguments in that order, because they travel by position.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3300)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void setWindowPos([System.Runtime.InteropServices.In()] int x, [System.Runtime.InteropServices.In()] int y, [System.Runtime.InteropServices.In()] int height, [System.Runtime.InteropServices.In()] int width) ;
        
        /// <summary>
        /// The getter and setter both repeat DispId 3301, so late-bound get and put target the same
        /// member and are told apart only by the invoke kind.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3301)]
        int frameRate {
            [System.Runtime.InteropServices.DispIdAttribute(3301)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
            [System.Runtime.InteropServices.DispIdAttribute(3301)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            set;
        }
        
        /// <summary>
        /// Read-only int with no setter declared, so mouseX can be read but never written through
        /// this interface.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3302)]
        int mouseX {
            [System.Runtime.InteropServices.DispIdAttribute(3302)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Same arrangement as mouseX, under DispId 3303.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3303)]
        int mouseY {
            [System.Runtime.InteropServices.DispIdAttribute(3303)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            get;
        }
        
        /// <summary>
        /// Write-only property: the object assigned is marshalled as an IDispatch pointer, so it
        /// must be a late-bindable COM-visible object or a wrapper around one. No getter exists to
        /// read it back.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3304)]
        object onsizing {
            [System.Runtime.InteropServices.DispIdAttribute(3304)]
            [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [param: System.Runtime.InteropServices.In()]
            [param: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.IDispatch)]
            set;
        }
        
        /// <summary>
        /// Unlike most string parameters here, this BSTR has no In attribute, but it is still
        /// passed by value, so the callee's changes do not come back.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(3305)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void openViewAlwaysOnTop([System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string bstrViewID) ;
    }
    
    /// <summary>
    /// ComImport class whose Guid is the CLSID: constructing it with new makes the runtime create
    /// the COM object through that CLSID. ClassInterfaceType.None means the runtime generates no
    /// class interface, so the object is reached only through the two interfaces listed.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("6B28F900-8D64-4B80-9963-CC52DDD1FBB4")]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class WMPAutoMenuCtrlClass : WMPLib.IWMPAutoMenuCtrl, WMPLib.WMPAutoMenuCtrl {
        
        /// <summary>
        /// Extern virtual stub: the runtime routes it to the COM object's matching interface member
        /// rather than running managed code. It sends one BSTR in and returns nothing.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(6501)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void show([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string newVal) ;
    }
    
    /// <summary>
    /// Two-value format enum. Its integers, 0 and 1, are what the native side receives, so the
    /// values must not be renumbered.
    /// </summary>
    public enum WMPBurnFormat {
        
        wmpbfAudioCD = 0,
        
        wmpbfDataCD = 1,
    }
    
    /// <summary>
    /// Ten consecutive states numbered 0 to 9. The numbers, not the names, cross the COM boundary,
    /// so members must not be reordered or renumbered.
    /// </summary>
    public enum WMPBurnState {
        
        wmpbsUnknown = 0,
        
        wmpbsBusy = 1,
        
        wmpbsReady = 2,
        
        wmpbsWaitingForDisc = 3,
        
        wmpbsRefreshStatusPending = 4,
        
        wmpbsPreparingToBurn = 5,
        
        wmpbsBurning = 6,
        
        wmpbsStopped = 7,
        
        wmpbsErasing = 8,
        
        wmpbsDownloading = 9,
    }
    
    /// <summary>
    /// Values 0 to 6 as returned by IWMPSyncDevice3.status. wmpdsLast is the highest declared
    /// value, one above wmpdsNewDevice.
    /// </summary>
    public enum WMPDeviceStatus {
        
        wmpdsUnknown = 0,
        
        wmpdsPartnershipExists = 1,
        
        wmpdsPartnershipDeclined = 2,
        
        wmpdsPartnershipAnother = 3,
        
        wmpdsManualDevice = 4,
        
        wmpdsNewDevice = 5,
        
        wmpdsLast = 6,
    }
    
    /// <summary>
    /// Coclass wrapper created by CLSID like WMPAutoMenuCtrlClass; its only member is reset, under
    /// DispId 5950.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.GuidAttribute("1EA16D11-DCB1-41FE-BC17-42CDFBEF8F53")]
    public class WMPDolbyDigitalSettingsCtrlClass : WMPLib.IWMPDolbyDigitalSettingsCtrl, WMPLib.WMPDolbyDigitalSettingsCtrl {
        
        [System.Runtime.InteropServices.DispIdAttribute(5950)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void reset() ;
    }
    
    /// <summary>
    /// DefaultMember("value") makes reflection-based InvokeMember with an empty name target a
    /// member named value. None of the members listed in this class carries that name.
    /// </summary>
    [System.Reflection.DefaultMemberAttribute("value")]
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("6342FCED-25EA-4033-BDDB-D049A14382D3")]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class WMPEditCtrlClass : WMPLib.IWMPEditCtrl, WMPLib.WMPEditCtrl {
        
        /// <summary>
        /// Returns the text of line nIndex as a BSTR. Its index space is the same as the one used
        /// by getLineIndex and getLineFromChar.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(6012)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string getLine([System.Runtime.InteropServices.In()] int nIndex) ;
        
        /// <summary>
        /// getSelectionStart and getSelectionEnd report the two positions that setSelection takes
        /// as nStart and nEnd, and that replaceSelection then writes over.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(6013)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int getSelectionStart() ;
        
        [System.Runtime.InteropServices.DispIdAttribute(6014)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int getSelectionEnd() ;
        
        [System.Runtime.InteropServices.DispIdAttribute(6015)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void setSelection([System.Runtime.InteropServices.In()] int nStart, [System.Runtime.InteropServices.In()] int nEnd) ;
        
        /// <summary>
        /// Replaces the current selection, so a call to setSelection usually comes first to choose
        /// the range.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(6016)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void replaceSelection([System.Runtime.InteropServices.In()] [System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)] string newVal) ;
        
        /// <summary>
        /// Maps a line number to an int position. getLineFromChar is the reverse mapping, from a
        /// character position back to a line.
        /// </summary>
        [System.Runtime.InteropServices.DispIdAttribute(6017)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int getLineIndex([System.Runtime.InteropServices.In()] int nIndex) ;
        
        [System.Runtime.InteropServices.DispIdAttribute(6018)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern int getLineFromChar([System.Runtime.InteropServices.In()] int nPosition) ;
    }
    
    /// <summary>
    /// Coclass for the effects control. Besides the extern methods, it exposes get_effectType, the
    /// getter of an indexed property.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("47DEA830-D619-4154-B8D8-6B74845D6A2D")]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class WMPEffectsClass : WMPLib.IWMPEffectsCtrl, WMPLib.WMPEffects {
        
        [System.Runtime.InteropServices.DispIdAttribute(5502)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void next() ;
        
        [System.Runtime.InteropServices.DispIdAttribute(5503)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void previous() ;
        
        [System.Runtime.InteropServices.DispIdAttribute(5504)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void settings() ;
        
        [System.Runtime.InteropServices.DispIdAttribute(5509)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void nextEffect() ;
        
        [System.Runtime.InteropServices.DispIdAttribute(5510)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void previousEffect() ;
        
        [System.Runtime.InteropServices.DispIdAttribute(5511)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void nextPreset() ;
        
        [System.Runtime.InteropServices.DispIdAttribute(5512)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void previousPreset() ;
        
        /// <summary>
        /// SpecialName marks this as a property accessor. C# cannot declare a named property that
        /// takes an index, so the getter appears as a get_ method with an int argument and returns
        /// a BSTR.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialNameAttribute()]
        [System.Runtime.InteropServices.DispIdAttribute(5522)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string get_effectType([System.Runtime.InteropServices.In()] int index) ;
    }
    
    /// <summary>
    /// Equalizer coclass following the same wrapper pattern, with reset, preset navigation and an
    /// indexed presetTitle getter.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("93EB32F5-87B1-45AD-ACC6-0F2483DB83BB")]
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    public class WMPEqualizerSettingsCtrlClass : WMPLib.IWMPEqualizerSettingsCtrl, WMPLib.WMPEqualizerSettingsCtrl {
        
        [System.Runtime.InteropServices.DispIdAttribute(5814)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void reset() ;
        
        [System.Runtime.InteropServices.DispIdAttribute(5816)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void nextPreset() ;
        
        [System.Runtime.InteropServices.DispIdAttribute(5817)]
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void previousPreset() ;
        
        /// <summary>
        /// Indexed getter exposed as a method for the same reason as get_effectType: it takes an
        /// int index and returns the preset title as a BSTR.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [System.Runtime.CompilerServices.SpecialNameAttribute()]
        [System.Runtime.InteropServices.DispIdAttribute(5828)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string get_presetTitle([System.Runtime.InteropServices.In()] int iIndex) ;
    }
    
    /// <summary>
    /// Four scan states numbered 0 to 3. The values must match the native ones, because they are
    /// exchanged as integers.
    /// </summary>
    public enum WMPFolderScanState {
        
        wmpfssUnknown = 0,
        
        wmpfssScanning = 1,
        
        wmpfssUpdating = 2,
        
        wmpfssStopped = 3,
    }
    
    /// <summary>
    /// Six library kinds numbered 0 to 5, where wmpltAll is 1 and wmpltUnknown is 0. Code that maps
    /// these values must handle any integer the native side sends.
    /// </summary>
    public enum WMPLibraryType {
        
        wmpltUnknown = 0,
        
        wmpltAll = 1,
        
        wmpltLocal = 2,
        
        wmpltRemote = 3,
        
        wmpltDisc = 4,
        
        wmpltPortableDevice = 5,
    }
}
