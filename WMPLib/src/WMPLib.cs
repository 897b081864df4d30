/*
 * Declares managed wrappers for COM objects from the WMPLib type library. Each class marked
 * ComImport carries a CLSID in its Guid attribute, so constructing it with new asks COM to create
 * that object. Each extern method marked InternalCall has no managed body; the runtime forwards it
 * to the matching member of the COM object, with the DispId giving the dispatch identifier for
 * calls made through IDispatch. The enums name the integer codes for open, play, playlist-change,
 * rip, string-collection and sync states, so each numeric value must stay exactly as written.
 */
namespace WMPLib {
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// ComImport plus Guid makes new WMPListBoxCtrlClass() activate that CLSID through COM;
    /// ClassInterfaceType.None means no class interface is generated, so callers reach these
    /// members through IWMPListBoxCtrl or WMPListBoxCtrl.
    /// </summary>
    [ComImport]
    [Guid("FC1880CF-83B9-43A7-A066-C44CE8C82583")]
    [ClassInterface(ClassInterfaceType.None)]
    public class WMPListBoxCtrlClass : IWMPListBoxCtrl, WMPListBoxCtrl {
        /// <summary>
        /// The BSTR returned by the COM object is copied into a managed string, and the interop
        /// marshaler then frees the native BSTR.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(6111)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string getItem([In] int nPos);

        /// <summary>
        /// The managed string is converted to a BSTR for the duration of the call, and the position
        /// is passed through unchanged as a 32-bit int.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(6112)]
        public virtual extern void insertItem([In] int nPos, [In, MarshalAs(UnmanagedType.BStr)] string newVal);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(6113)]
        public virtual extern void appendItem([In, MarshalAs(UnmanagedType.BStr)] string newVal);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(6114)]
        public virtual extern void replaceItem([In] int nPos, [In, MarshalAs(UnmanagedType.BStr)] string newVal);

        [DispId(6115)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void deleteItem([In] int nPos);

        [DispId(6116)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void deleteAll();

        [DispId(6117)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int findItem([In] int nStartIndex, [In, MarshalAs(UnmanagedType.BStr)] string newVal);

        [DispId(6118)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int getNextSelectedItem([In] int nStartIndex);

        /// <summary>
        /// With no MarshalAs, a bool parameter on a COM call crosses as VARIANT_BOOL, so true
        /// arrives as -1 and false as 0.
        /// </summary>
        [DispId(6122)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void setSelectedState([In] int nPos, [In] bool vbSelected);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(6123)]
        public virtual extern void show();

        [DispId(6124)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void dismiss();
    }

    /// <summary>
    /// Wraps a COM menu object in the same way as the list box class above; enableItem, checkItem,
    /// checkRadioItem and showEx each take an nID parameter of the same int type that appendItem
    /// accepts with each item's text.
    /// </summary>
    [ComImport]
    [Guid("BAB3768B-8883-4AEC-9F9B-E14C947913EF")]
    [ClassInterface(ClassInterfaceType.None)]
    public class WMPMenuCtrlClass : IWMPMenuCtrl, WMPMenuCtrl {
        [DispId(6301)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void deleteAllItems();

        [DispId(6302)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void appendItem([In] int nID, [In, MarshalAs(UnmanagedType.BStr)] string bstrItem);
        
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(6303)]
        public virtual extern void appendSeparator();

        [DispId(6304)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void enableItem([In] int nID, [In] bool newVal);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(6305)]
        public virtual extern void checkItem([In] int nID, [In] bool newVal);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(6306)]
        public virtual extern void checkRadioItem([In] int nID, [In] bool newVal);
        
        /// <summary>
        /// Unlike the list box show, this one returns an int from the COM object.
        /// </summary>
        [DispId(6308)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int show();

        [DispId(6309)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void showEx([In] int nID);        
    }

    /// <summary>
    /// The explicit values match the integer codes passed across COM; renumbering or inserting a
    /// member would make incoming codes map to the wrong names.
    /// </summary>
    public enum WMPOpenState {
        wmposUndefined = 0,
        wmposPlaylistChanging = 1,
        wmposPlaylistLocating = 2,
        wmposPlaylistConnecting = 3,
        wmposPlaylistLoading = 4,
        wmposPlaylistOpening = 5,
        wmposPlaylistOpenNoMedia = 6,
        wmposPlaylistChanged = 7,
        wmposMediaChanging = 8,
        wmposMediaLocating = 9,
        wmposMediaConnecting = 10,
        wmposMediaLoading = 11,
        wmposMediaOpening = 12,
        wmposMediaOpen = 13,
        wmposBeginCodecAcquisition = 14,
        wmposEndCodecAcquisition = 15,
        wmposBeginLicenseAcquisition = 16,
        wmposEndLicenseAcquisition = 17,
        wmposBeginIndividualization = 18,
        wmposEndIndividualization = 19,
        wmposMediaWaiting = 20,
        wmposOpeningUnknownURL = 21
    }

    /// <summary>
    /// wmppsLast holds 12, one past the highest of the other members; plain integers received from
    /// COM are cast to this type, so the values must not shift.
    /// </summary>
    public enum WMPPlayState {
        wmppsUndefined = 0,
        wmppsStopped = 1,
        wmppsPaused = 2,
        wmppsPlaying = 3,
        wmppsScanForward = 4,
        wmppsScanReverse = 5,
        wmppsBuffering = 6,
        wmppsWaiting = 7,
        wmppsMediaEnded = 8,
        wmppsTransitioning = 9,
        wmppsReady = 10,
        wmppsReconnecting = 11,
        wmppsLast = 12
    }

    /// <summary>
    /// Values run 0 through 11 with no gaps, and wmplcLast follows every other member numerically.
    /// </summary>
    public enum WMPPlaylistChangeEventType {
        wmplcUnknown = 0,
        wmplcClear = 1,
        wmplcInfoChange = 2,
        wmplcMove = 3,
        wmplcDelete = 4,
        wmplcInsert = 5,
        wmplcAppend = 6,
        wmplcPrivate = 7,
        wmplcNameChange = 8,
        wmplcMorph = 9,
        wmplcSort = 10,
        wmplcLast = 11
    }

    /// <summary>
    /// Wraps a COM playlist control; the attribute order differs from the classes above, but the
    /// meaning of ComImport, ClassInterface and Guid is the same.
    /// </summary>
    [ComImport]
    [ClassInterface(ClassInterfaceType.None)]
    [Guid("5F9CFD93-8CAD-11D3-9A7E-00C04F8EFB70")]
    public class WMPPlaylistCtrlClass : IWMPPlaylistCtrl, WMPPlaylistCtrl {
        [DispId(5623)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void copy();

        [DispId(5624)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void abortCopy();
        
        [DispId(5625)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void deleteSelected();

        [DispId(5626)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void deleteSelectedFromLibrary();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(5628)]
        public virtual extern void moveSelectedUp();

        [DispId(5629)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void moveSelectedDown();

        /// <summary>
        /// The playlist argument is passed to the COM object as a raw interface pointer, not
        /// wrapped in a VARIANT.
        /// </summary>
        [DispId(5630)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void addSelectedToPlaylist([In, MarshalAs(UnmanagedType.Interface)] IWMPPlaylist pdispPlaylist);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(5631)]
        public virtual extern int getNextSelectedItem([In] int nStartIndex);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(5632)]
        public virtual extern int getNextCheckedItem([In] int nStartIndex);

        [DispId(5633)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void setSelectedState([In] int nIndex, [In] bool vbSelected);
        
        [DispId(5634)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void setCheckedState([In] int nIndex, [In] bool vbChecked);

        [DispId(5635)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void sortColumn([In] int nIndex);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(5636)]
        public virtual extern void setColumnResizeMode([In] int nIndex, [In, MarshalAs(UnmanagedType.BStr)] string newMode);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(5637)]
        public virtual extern void setColumnWidth([In] int nIndex, [In] int nWidth);

        /// <summary>
        /// SpecialName flags the get_ method as an accessor-style member, the way compilers emit
        /// property getters, while it is still called with an int index like a normal method.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(5645)]
        [SpecialName]
        public virtual extern IWMPPlaylist get_itemPlaylist([In] int nIndex);

        /// <summary>
        /// The members with a 2 suffix have their own DispIds from 5646 to 5649, separate from the
        /// unsuffixed ones from 5631 to 5634, so the COM object dispatches each pair to different
        /// entry points.
        /// </summary>
        [DispId(5646)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int getNextSelectedItem2([In] int nStartIndex);

        [DispId(5647)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int getNextCheckedItem2([In] int nStartIndex);

        [DispId(5648)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void setSelectedState2([In] int nIndex, [In] bool vbSelected);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(5649)]
        public virtual extern void setCheckedState2([In] int nIndex, [In] bool vbChecked);
    }

    /// <summary>
    /// The ComSourceInterfaces string lists source interfaces separated by null characters and ends
    /// in a double null; it connects IWMPRegionalButtonEvents to IWMPRegionalButtonEvents_Event so
    /// managed event handlers can subscribe to the COM object's connection point.
    /// </summary>
    [ComImport]
    [Guid("09AEFF11-69EF-11D3-BD4D-00C04F6EA5AE")]
    [ComSourceInterfaces("WMPLib.IWMPRegionalButtonEvents\0\0")]
    [ClassInterface(ClassInterfaceType.None)]
    public class WMPRegionalButtonClass : IWMPRegionalButton, WMPRegionalButton, IWMPRegionalButtonEvents_Event {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(5344)]
        public virtual extern void Click();
    }

    [ComImport]
    [ClassInterface(ClassInterfaceType.None)]
    [Guid("AE3B6831-25A9-11D3-BD41-00C04F6EA5AE")]
    public class WMPRegionalButtonCtrlClass : IWMPRegionalButtonCtrl, WMPRegionalButtonCtrl {
        /// <summary>
        /// The returned object is marshaled as an IDispatch pointer, so callers cast it to the
        /// interface they need, and that cast performs a QueryInterface on the COM object.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(5312)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object createButton();

        [return: MarshalAs(UnmanagedType.IDispatch)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(5313)]
        public virtual extern object getButton([In] int nButton);

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(5314)]
        public virtual extern void Click([In] int nButton);
    }

    /// <summary>
    /// Values 0 to 2 match the integer codes passed across COM.
    /// </summary>
    public enum WMPRipState {
        wmprsUnknown = 0,
        wmprsRipping = 1,
        wmprsStopped = 2
    }
    
    /// <summary>
    /// Wraps a COM object whose two members take no arguments and return nothing, so all of their
    /// effect stays inside the COM object.
    /// </summary>
    [ComImport]
    [ClassInterface(ClassInterfaceType.None)]
    [Guid("A8A55FAC-82EA-4BD7-BD7B-11586A4D99E4")]
    public class WMPSkinListClass : IWMPSkinList, WMPSkinList {
        [DispId(6050)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void updateBasketColumns();

        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(6051)]
        public virtual extern void highContrastChange();
    }
    
    /// <summary>
    /// The values from 0 to 6 come from COM as plain integers; a received value outside this range
    /// still casts to the enum type without error.
    /// </summary>
    public enum WMPStringCollectionChangeEventType {
        wmpsccetUnknown = 0,
        wmpsccetInsert = 1,
        wmpsccetChange = 2,
        wmpsccetDelete = 3,
        wmpsccetClear = 4,
        wmpsccetBeginUpdates = 5,
        wmpsccetEndUpdates = 6
    }

    /// <summary>
    /// wmpssLast holds 4, after every other member, and the values must match the codes passed
    /// across COM.
    /// </summary>
    public enum WMPSyncState {
        wmpssUnknown = 0,
        wmpssSynchronizing = 1,
        wmpssStopped = 2,
        wmpssEstimating = 3,
        wmpssLast = 4
    }
    
    /// <summary>
    /// Wraps a COM video settings object that exposes only a reset call with dispatch identifier
    /// 5904.
    /// </summary>
    [ComImport]
    [ClassInterface(ClassInterfaceType.None)]
    [Guid("AE7BFAFE-DCC8-4A73-92C8-CC300CA88859")]
    public class WMPVideoSettingsCtrlClass : IWMPVideoSettingsCtrl, WMPVideoSettingsCtrl {
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(5904)]
        public virtual extern void reset();
    }
}
