/*
 * A runtime-callable wrapper for a COM player object. Creating an instance activates the COM class
 * named by the Guid, and every member is an extern stub whose call the .NET runtime forwards to
 * that object. On the way, strings are marshaled as BSTRs, booleans by COM rules and interface
 * results as wrapped COM pointers. One object stands behind many interfaces: player, controls,
 * settings, playlist, media, collections, errors, DVD, captions and string collections. Public
 * virtual members implement any listed interface member with a matching signature; explicit
 * Interface.member stubs cover names repeated across interface generations or differing only in
 * return type. The class declares no fields, so every piece of state, and any rule on call order,
 * belongs to the COM object.
 */
namespace WMPLib
{
    using System;
    using System.ComponentModel;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// ComImport with the Guid makes `new WindowsMediaPlayerClass()` ask the runtime to create the
    /// COM object instead of running managed constructor code. ClassInterfaceType.None means no
    /// class interface is generated, so COM-side callers see only the interfaces in the base list.
    /// ComSourceInterfaces names _WMPOCXEvents as the outgoing event interface in a list whose
    /// entries end in null characters, with a final double null closing the list. FCanCreate marks
    /// the type as one that can be instantiated.
    /// </summary>
    [ComImport, ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("6BF52A52-394A-11D3-B153-00C04F79FAA6"), ComSourceInterfaces("WMPLib._WMPOCXEvents\0\0")]
    public class WindowsMediaPlayerClass : IWMPPlayer4, WindowsMediaPlayer, _WMPOCXEvents_Event, IWMPPlayer3, IWMPPlayer2, IWMPPlayer, IWMPControls, IWMPSettings, IWMPPlaylist, IWMPMedia, IWMPMediaCollection, IWMPPlaylistCollection, IWMPCdromCollection, IWMPError, IWMPErrorItem, IWMPErrorItem2, IWMPClosedCaption, IWMPDVD, IWMPControls2, IWMPMedia2, IWMPMedia3, IWMPMetadataPicture, IWMPMetadataText, IWMPSettings2, IWMPControls3, IWMPClosedCaption2, IWMPMediaCollection2, IWMPStringCollection2
    {
        /// <summary>
        /// IWMPPlayer3, IWMPPlayer2 and IWMPPlayer each get their own explicit close below, so this
        /// public close is what a call on the class reaches, together with any other listed
        /// interface declaring close(). DispId sets the dispatch identifier that late-bound
        /// IDispatch callers use, so changing it makes such calls resolve to a different member.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(3)]
        public virtual extern void close();
        /// <summary>
        /// The [In] BStr string is copied into a BSTR for the call and nothing is copied back; a
        /// null string goes across as a null BSTR. Calls made through IWMPPlayer3, IWMPPlayer2 or
        /// IWMPPlayer use their own explicit launchURL stubs further down.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(12)]
        public virtual extern void launchURL([In, MarshalAs(UnmanagedType.BStr)] string bstrURL);
        /// <summary>
        /// This is the two-argument overload taking a name and a URL. The one-argument newPlaylist
        /// further down is chosen when only a name is passed, since C# resolves between them by
        /// argument count. The returned interface pointer is wrapped in a runtime-callable wrapper,
        /// whose COM reference is released when the wrapper is collected or handed to
        /// Marshal.ReleaseComObject.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x29)]
        public virtual extern IWMPPlaylist newPlaylist([In, MarshalAs(UnmanagedType.BStr)] string bstrName, [In, MarshalAs(UnmanagedType.BStr)] string bstrURL);
        /// <summary>
        /// Returns an IWMPMedia interface for the given URL string. The class also implements
        /// IWMPMedia itself, but the value returned here is whatever object the COM side hands
        /// back, wrapped by the runtime.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x2a)]
        public virtual extern IWMPMedia newMedia([In, MarshalAs(UnmanagedType.BStr)] string bstrURL);
        /// <summary>
        /// Takes a single BSTR URL and returns nothing. Like the other DispId-marked members at the
        /// top, its dispatch identifier is fixed by the attribute.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x1c)]
        public virtual extern void openPlayer([In, MarshalAs(UnmanagedType.BStr)] string bstrURL);

        /// <summary>
        /// An explicit implementation runs only through an IWMPPlayer3 reference, so
        /// `((IWMPPlayer3)p).close()` lands here while `p.close()` lands on the public close above.
        /// The runtime dispatches through IWMPPlayer3's own slot.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IWMPPlayer3.close();
        /// <summary>
        /// The setter hands in a BSTR. The getter receives a BSTR that the marshaler turns into a
        /// managed string and then frees, so callers never manage that memory.
        /// </summary>
        extern string IWMPPlayer3.URL { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        /// <summary>
        /// WMPOpenState and WMPPlayState marshal as their underlying integers. A value the enum
        /// does not name still arrives as a cast number rather than failing, so switch statements
        /// over it need a default branch.
        /// </summary>
        extern WMPOpenState IWMPPlayer3.openState { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        extern WMPPlayState IWMPPlayer3.playState { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        /// <summary>
        /// Each interface-typed getter returns a pointer that the runtime wraps. Casting the result
        /// to another interface issues QueryInterface, and an InvalidCastException is thrown if the
        /// object does not support it.
        /// </summary>
        extern IWMPControls IWMPPlayer3.controls { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        extern IWMPSettings IWMPPlayer3.settings { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        /// <summary>
        /// currentMedia can be both read and written. Passing a managed object that implements
        /// IWMPMedia makes the runtime expose it to COM through a COM-callable wrapper rather than
        /// passing it directly.
        /// </summary>
        extern IWMPMedia IWMPPlayer3.currentMedia { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In, MarshalAs(UnmanagedType.Interface)] set; }
        extern IWMPMediaCollection IWMPPlayer3.mediaCollection { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        extern IWMPPlaylistCollection IWMPPlayer3.playlistCollection { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        /// <summary>
        /// A read-only string returned as a BSTR and converted by the marshaler.
        /// </summary>
        extern string IWMPPlayer3.versionInfo { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IWMPPlayer3.launchURL([In, MarshalAs(UnmanagedType.BStr)] string bstrURL);
        extern IWMPNetwork IWMPPlayer3.network { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        /// <summary>
        /// Like currentMedia, this pair passes the playlist as an interface pointer in both
        /// directions, with the setter marked [In].
        /// </summary>
        extern IWMPPlaylist IWMPPlayer3.currentPlaylist { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In, MarshalAs(UnmanagedType.Interface)] set; }
        extern IWMPCdromCollection IWMPPlayer3.cdromCollection { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        extern IWMPClosedCaption IWMPPlayer3.closedCaption { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        /// <summary>
        /// Boolean members of COM interfaces marshal as VARIANT_BOOL by default, where true is -1
        /// and false is 0. The runtime maps any nonzero value to true.
        /// </summary>
        extern bool IWMPPlayer3.isOnline { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        /// <summary>
        /// Returns an IWMPError interface. This class lists IWMPError too, and its indexer and
        /// clearErrorQueue appear further down.
        /// </summary>
        extern IWMPError IWMPPlayer3.Error { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        extern string IWMPPlayer3.status { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        /// <summary>
        /// Unlike the IWMPPlayer2 block below, IWMPPlayer3's explicit set includes dvd.
        /// </summary>
        extern IWMPDVD IWMPPlayer3.dvd { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        /// <summary>
        /// The setter is marked [param: In], so the bool is passed by value into the call and
        /// nothing flows back.
        /// </summary>
        extern bool IWMPPlayer3.enabled { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In] set; }
        extern bool IWMPPlayer3.fullScreen { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        extern bool IWMPPlayer3.enableContextMenu { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// uiMode is a string in both directions and follows the BSTR rules described for URL.
        /// </summary>
        extern string IWMPPlayer3.uiMode { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        extern bool IWMPPlayer3.stretchToFit { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In] set; }
        /// <summary>
        /// stretchToFit and windowlessVideo appear in the IWMPPlayer3 and IWMPPlayer2 blocks but
        /// not in the IWMPPlayer block.
        /// </summary>
        extern bool IWMPPlayer3.windowlessVideo { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In] set; }

        /// <summary>
        /// This block repeats the IWMPPlayer3 members for IWMPPlayer2, without dvd. Each explicit
        /// stub is a separate mapping, so editing one interface's block leaves the other blocks
        /// unchanged.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IWMPPlayer2.close();
        extern string IWMPPlayer2.URL { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        extern WMPOpenState IWMPPlayer2.openState { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        extern WMPPlayState IWMPPlayer2.playState { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        extern IWMPControls IWMPPlayer2.controls { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        extern IWMPSettings IWMPPlayer2.settings { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        extern IWMPMedia IWMPPlayer2.currentMedia { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In, MarshalAs(UnmanagedType.Interface)] set; }
        extern IWMPMediaCollection IWMPPlayer2.mediaCollection { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        extern IWMPPlaylistCollection IWMPPlayer2.playlistCollection { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        extern string IWMPPlayer2.versionInfo { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IWMPPlayer2.launchURL([In, MarshalAs(UnmanagedType.BStr)] string bstrURL);
        extern IWMPNetwork IWMPPlayer2.network { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        extern IWMPPlaylist IWMPPlayer2.currentPlaylist { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In, MarshalAs(UnmanagedType.Interface)] set; }
        extern IWMPCdromCollection IWMPPlayer2.cdromCollection { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        extern IWMPClosedCaption IWMPPlayer2.closedCaption { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        extern bool IWMPPlayer2.isOnline { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        extern IWMPError IWMPPlayer2.Error { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        extern string IWMPPlayer2.status { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        extern bool IWMPPlayer2.enabled { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In] set; }
        extern bool IWMPPlayer2.fullScreen { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        extern bool IWMPPlayer2.enableContextMenu { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        extern string IWMPPlayer2.uiMode { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        extern bool IWMPPlayer2.stretchToFit { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In] set; }
        extern bool IWMPPlayer2.windowlessVideo { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In] set; }

        /// <summary>
        /// This is the shortest of the three player blocks: it has no dvd, stretchToFit or
        /// windowlessVideo.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IWMPPlayer.close();
        extern string IWMPPlayer.URL { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        extern WMPOpenState IWMPPlayer.openState { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        extern WMPPlayState IWMPPlayer.playState { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        extern IWMPControls IWMPPlayer.controls { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        extern IWMPSettings IWMPPlayer.settings { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        extern IWMPMedia IWMPPlayer.currentMedia { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In, MarshalAs(UnmanagedType.Interface)] set; }
        extern IWMPMediaCollection IWMPPlayer.mediaCollection { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        extern IWMPPlaylistCollection IWMPPlayer.playlistCollection { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        extern string IWMPPlayer.versionInfo { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IWMPPlayer.launchURL([In, MarshalAs(UnmanagedType.BStr)] string bstrURL);
        extern IWMPNetwork IWMPPlayer.network { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        extern IWMPPlaylist IWMPPlayer.currentPlaylist { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In, MarshalAs(UnmanagedType.Interface)] set; }
        extern IWMPCdromCollection IWMPPlayer.cdromCollection { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        extern IWMPClosedCaption IWMPPlayer.closedCaption { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        extern bool IWMPPlayer.isOnline { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        extern IWMPError IWMPPlayer.Error { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        extern string IWMPPlayer.status { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        extern bool IWMPPlayer.enabled { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In] set; }
        extern bool IWMPPlayer.fullScreen { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        extern bool IWMPPlayer.enableContextMenu { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] set; }
        extern string IWMPPlayer.uiMode { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }

        /// <summary>
        /// IWMPControls2 and IWMPControls3 get their own explicit play, stop, pause, fastForward,
        /// fastReverse, next and previous. These public methods therefore answer calls on the class
        /// itself and through any other listed interface with the same signatures.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void play();
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void stop();
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void pause();
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void fastForward();
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void fastReverse();
        /// <summary>
        /// next and previous take no arguments and return nothing. Any movement within a playlist
        /// happens inside the COM object.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void next();
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void previous();
        /// <summary>
        /// Takes an IWMPMedia as an [In] interface pointer. The explicit playItem stubs for
        /// IWMPControls2 and IWMPControls3 below handle calls made through those interfaces.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void playItem([In, MarshalAs(UnmanagedType.Interface)] IWMPMedia pIWMPMedia);

        /// <summary>
        /// A read-only bool indexer keyed by a BSTR, reachable only as `((IWMPSettings)obj)[name]`.
        /// IWMPSettings2, IWMPDVD, IWMPControls2 and IWMPControls3 declare indexers of the same
        /// shape, each implemented separately here, so the interface the caller casts to decides
        /// which one runs.
        /// </summary>
        extern bool IWMPSettings.this[[In, MarshalAs(UnmanagedType.BStr)] string bstrItem] { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        /// <summary>
        /// getMode reads a bool by mode name and setMode writes one. IWMPSettings2 has explicit
        /// copies of both below, so these public ones serve the class and the other listed
        /// interfaces.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool getMode([In, MarshalAs(UnmanagedType.BStr)] string bstrMode);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void setMode([In, MarshalAs(UnmanagedType.BStr)] string bstrMode, [In] bool varfMode);

        /// <summary>
        /// An ordinary method whose name follows the property-getter pattern; SpecialName flags it
        /// to tools as a special member. The index lacks [In], but an int passed by value marshals
        /// inward either way.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        public virtual extern IWMPMedia get_Item(int lIndex);
        /// <summary>
        /// This one-string overload of getItemInfo is distinct from the (int, string) overload near
        /// the end. IWMPMedia, IWMPMedia2 and IWMPMedia3 each map their own getItemInfo explicitly,
        /// so calls through those interfaces never reach this method.
        /// </summary>
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern string getItemInfo([In, MarshalAs(UnmanagedType.BStr)] string bstrName);
        /// <summary>
        /// Both the name and the value go in as BSTRs and nothing is returned. The explicit
        /// IWMPMedia variants below take the same pair.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void setItemInfo([In, MarshalAs(UnmanagedType.BStr)] string bstrName, [In, MarshalAs(UnmanagedType.BStr)] string bstrValue);
        /// <summary>
        /// Compares against another IWMPPlaylist and returns a bool. Like get_Item, it is flagged
        /// SpecialName.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), SpecialName]
        public virtual extern bool get_isIdentical([In, MarshalAs(UnmanagedType.Interface)] IWMPPlaylist pIWMPPlaylist);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void clear();
        /// <summary>
        /// insertItem takes a position and an item, appendItem takes only the item, and removeItem
        /// identifies the item by reference. Nothing on the managed side checks the index, so any
        /// range rule belongs to the COM object.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void insertItem([In] int lIndex, [In, MarshalAs(UnmanagedType.Interface)] IWMPMedia pIWMPMedia);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void appendItem([In, MarshalAs(UnmanagedType.Interface)] IWMPMedia pIWMPMedia);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void removeItem([In, MarshalAs(UnmanagedType.Interface)] IWMPMedia pIWMPMedia);
        /// <summary>
        /// Both indexes lack [In], which makes no difference for ints passed by value.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void moveItem(int lIndexOld, int lIndexNew);

        /// <summary>
        /// name is implemented explicitly for IWMPMedia, IWMPMedia2 and IWMPMedia3, so it never
        /// appears on the class surface; reading it needs a cast to one of those interfaces.
        /// </summary>
        extern string IWMPMedia.name { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        /// <summary>
        /// IWMPMedia2 and IWMPMedia3 map getMarkerTime and getMarkerName explicitly below. This
        /// public pair is what a call on the class reaches.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern double getMarkerTime([In] int MarkerNum);
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern string getMarkerName([In] int MarkerNum);
        /// <summary>
        /// attributeCount is explicit and read-only for IWMPMedia. IWMPMedia2 and IWMPMedia3 have
        /// their own explicit copies.
        /// </summary>
        extern int IWMPMedia.attributeCount { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern string getAttributeName([In] int lIndex);
        /// <summary>
        /// This has the same signature as the public getItemInfo(string). The explicit stub is what
        /// makes a call through IWMPMedia land here; without it, C# would bind IWMPMedia's member
        /// to the public method instead.
        /// </summary>
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern string IWMPMedia.getItemInfo([In, MarshalAs(UnmanagedType.BStr)] string bstrItemName);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IWMPMedia.setItemInfo([In, MarshalAs(UnmanagedType.BStr)] string bstrItemName, [In, MarshalAs(UnmanagedType.BStr)] string bstrVal);
        /// <summary>
        /// Takes an int rather than a name. Explicit IWMPMedia2 and IWMPMedia3 versions exist
        /// below, so this public one serves the class and the remaining interfaces.
        /// </summary>
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern string getItemInfoByAtom([In] int lAtom);
        /// <summary>
        /// isMemberOf takes an IWMPPlaylist and isReadOnlyItem takes an item name; both return
        /// bools marshaled as VARIANT_BOOL.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool isMemberOf([In, MarshalAs(UnmanagedType.Interface)] IWMPPlaylist pPlaylist);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool isReadOnlyItem([In, MarshalAs(UnmanagedType.BStr)] string bstrItemName);

        /// <summary>
        /// The @ prefix lets add be used as a plain identifier, so the member is still named add.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern IWMPMedia @add([In, MarshalAs(UnmanagedType.BStr)] string bstrURL);
        /// <summary>
        /// This public getAll returns IWMPPlaylist, while IWMPPlaylistCollection.getAll returns
        /// IWMPPlaylistArray with the same empty parameter list. C# cannot overload on return type
        /// alone, so the collection version has to be explicit, and a call on the class gets this
        /// one.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern IWMPPlaylist getAll();
        /// <summary>
        /// The return-type clash with IWMPPlaylistCollection.getByName is handled the same way as
        /// getAll: this public version returns IWMPPlaylist.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern IWMPPlaylist getByName([In, MarshalAs(UnmanagedType.BStr)] string bstrName);
        /// <summary>
        /// getByGenre, getByAuthor and getByAlbum each take one BSTR filter value and return an
        /// IWMPPlaylist.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern IWMPPlaylist getByGenre([In, MarshalAs(UnmanagedType.BStr)] string bstrGenre);
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern IWMPPlaylist getByAuthor([In, MarshalAs(UnmanagedType.BStr)] string bstrAuthor);
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern IWMPPlaylist getByAlbum([In, MarshalAs(UnmanagedType.BStr)] string bstrAlbum);
        /// <summary>
        /// Takes an attribute name and a value, both BSTRs. getByAttributeAndMediaType near the end
        /// adds a third string for media type.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern IWMPPlaylist getByAttribute([In, MarshalAs(UnmanagedType.BStr)] string bstrAttribute, [In, MarshalAs(UnmanagedType.BStr)] string bstrValue);
        /// <summary>
        /// Overloads remove(IWMPPlaylist) further down. The two differ in argument count, so
        /// passing null for the item still resolves unambiguously.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void remove([In, MarshalAs(UnmanagedType.Interface)] IWMPMedia pItem, [In] bool varfDeleteFile);
        /// <summary>
        /// Returns IWMPStringCollection. The class itself lists IWMPStringCollection2, whose
        /// members appear at the end.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern IWMPStringCollection getAttributeStringCollection([In, MarshalAs(UnmanagedType.BStr)] string bstrAttribute, [In, MarshalAs(UnmanagedType.BStr)] string bstrMediaType);
        /// <summary>
        /// Maps an item name to an int.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int getMediaAtom([In, MarshalAs(UnmanagedType.BStr)] string bstrItemName);
        /// <summary>
        /// setDeleted and isDeleted are overloaded on IWMPMedia and IWMPPlaylist with the same
        /// argument counts. A literal null argument, as in `setDeleted(null, true)`, is ambiguous
        /// and needs a cast to compile.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void setDeleted([In, MarshalAs(UnmanagedType.Interface)] IWMPMedia pItem, [In] bool varfIsDeleted);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool isDeleted([In, MarshalAs(UnmanagedType.Interface)] IWMPMedia pItem);

        /// <summary>
        /// The one-argument newPlaylist, chosen when only a name is passed.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern IWMPPlaylist newPlaylist([In, MarshalAs(UnmanagedType.BStr)] string bstrName);
        /// <summary>
        /// Explicit because it returns IWMPPlaylistArray where the public getAll returns
        /// IWMPPlaylist. Reaching it needs a cast to IWMPPlaylistCollection.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern IWMPPlaylistArray IWMPPlaylistCollection.getAll();
        /// <summary>
        /// Explicit for the same return-type reason as getAll.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern IWMPPlaylistArray IWMPPlaylistCollection.getByName([In, MarshalAs(UnmanagedType.BStr)] string bstrName);
        /// <summary>
        /// The playlist overload of remove, taking no delete flag.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void remove([In, MarshalAs(UnmanagedType.Interface)] IWMPPlaylist pItem);
        /// <summary>
        /// Playlist counterparts of setDeleted and isDeleted. See the null-argument note on the
        /// media overloads.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void setDeleted([In, MarshalAs(UnmanagedType.Interface)] IWMPPlaylist pItem, [In] bool varfIsDeleted);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool isDeleted([In, MarshalAs(UnmanagedType.Interface)] IWMPPlaylist pItem);
        /// <summary>
        /// Passes one IWMPPlaylist in and receives an IWMPPlaylist back, which may be a different
        /// wrapper from the argument.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern IWMPPlaylist importPlaylist([In, MarshalAs(UnmanagedType.Interface)] IWMPPlaylist pItem);

        /// <summary>
        /// count is explicit for both IWMPCdromCollection and IWMPStringCollection2, so `obj.count`
        /// does not compile; callers must cast to choose which count they mean.
        /// </summary>
        extern int IWMPCdromCollection.count { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        /// <summary>
        /// IWMPStringCollection2.Item(int) returns a string and is explicit, so a call to Item on
        /// the class reaches this IWMPCdrom-returning version.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern IWMPCdrom Item([In] int lIndex);
        /// <summary>
        /// Looks up a drive by a BSTR specifier and returns IWMPCdrom.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern IWMPCdrom getByDriveSpecifier([In, MarshalAs(UnmanagedType.BStr)] string bstrDriveSpecifier);

        /// <summary>
        /// clearErrorQueue and webHelp take no arguments and return nothing.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void clearErrorQueue();
        /// <summary>
        /// A read-only indexer keyed by int that returns IWMPErrorItem. It is reachable only
        /// through an IWMPError reference.
        /// </summary>
        extern IWMPErrorItem IWMPError.this[[In] int dwIndex] { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void webHelp();
        /// <summary>
        /// These IWMPErrorItem2 members are all explicit and read-only, so reading them needs a
        /// cast to IWMPErrorItem2.
        /// </summary>
        extern int IWMPErrorItem2.errorCode { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        extern string IWMPErrorItem2.errorDescription { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        /// <summary>
        /// UnmanagedType.Struct on an object marshals it as a VARIANT. The runtime boxes the
        /// contents by variant type, so VT_I4 arrives as int, VT_BSTR as string and VT_EMPTY as
        /// null.
        /// </summary>
        extern object IWMPErrorItem2.errorContext { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Struct)] get; }
        extern int IWMPErrorItem2.remedy { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        extern string IWMPErrorItem2.customUrl { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; }

        /// <summary>
        /// The IWMPDVD indexer has the same shape as the settings and controls indexers but is a
        /// separate mapping.
        /// </summary>
        extern bool IWMPDVD.this[[In, MarshalAs(UnmanagedType.BStr)] string bstrItem] { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        /// <summary>
        /// topMenu, titleMenu, back and resume are public, take no arguments, and are not
        /// implemented explicitly anywhere here.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void topMenu();
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void titleMenu();
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void back();
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void resume();

        /// <summary>
        /// This block gives IWMPControls2 its own explicit transport methods, so a call through
        /// IWMPControls2 never reaches the public play, stop and so on.
        /// </summary>
        extern bool IWMPControls2.this[[In, MarshalAs(UnmanagedType.BStr)] string bstrItem] { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IWMPControls2.play();
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IWMPControls2.stop();
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IWMPControls2.pause();
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IWMPControls2.fastForward();
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IWMPControls2.fastReverse();
        /// <summary>
        /// currentPosition is a double that can be read and written; currentPositionString is a
        /// read-only string.
        /// </summary>
        extern double IWMPControls2.currentPosition { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In] set; }
        extern string IWMPControls2.currentPositionString { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IWMPControls2.next();
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IWMPControls2.previous();
        /// <summary>
        /// currentItem passes IWMPMedia in both directions; currentMarker is a read/write int.
        /// </summary>
        extern IWMPMedia IWMPControls2.currentItem { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In, MarshalAs(UnmanagedType.Interface)] set; }
        extern int IWMPControls2.currentMarker { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In] set; }
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IWMPControls2.playItem([In, MarshalAs(UnmanagedType.Interface)] IWMPMedia pIWMPMedia);
        /// <summary>
        /// No explicit step appears in the IWMPControls2 block, while IWMPControls3 has one below.
        /// This public step is the one a call on the class reaches.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern void step([In] int lStep);

        /// <summary>
        /// A read-only bool indexer keyed by another IWMPMedia, so it is used as
        /// `((IWMPMedia2)m)[other]`.
        /// </summary>
        extern bool IWMPMedia2.this[[In, MarshalAs(UnmanagedType.Interface)] IWMPMedia pIWMPMedia] { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        /// <summary>
        /// sourceURL, imageSourceWidth, imageSourceHeight and markerCount are all read-only and
        /// exist only as explicit IWMPMedia2 and IWMPMedia3 members.
        /// </summary>
        extern string IWMPMedia2.sourceURL { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        extern string IWMPMedia2.name { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        extern int IWMPMedia2.imageSourceWidth { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        extern int IWMPMedia2.imageSourceHeight { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        extern int IWMPMedia2.markerCount { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern double IWMPMedia2.getMarkerTime([In] int MarkerNum);
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern string IWMPMedia2.getMarkerName([In] int MarkerNum);
        /// <summary>
        /// duration is a double and durationString a read-only BSTR.
        /// </summary>
        extern double IWMPMedia2.duration { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        extern string IWMPMedia2.durationString { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        extern int IWMPMedia2.attributeCount { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern string IWMPMedia2.getAttributeName([In] int lIndex);
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern string IWMPMedia2.getItemInfo([In, MarshalAs(UnmanagedType.BStr)] string bstrItemName);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IWMPMedia2.setItemInfo([In, MarshalAs(UnmanagedType.BStr)] string bstrItemName, [In, MarshalAs(UnmanagedType.BStr)] string bstrVal);
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern string IWMPMedia2.getItemInfoByAtom([In] int lAtom);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern bool IWMPMedia2.isMemberOf([In, MarshalAs(UnmanagedType.Interface)] IWMPPlaylist pPlaylist);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern bool IWMPMedia2.isReadOnlyItem([In, MarshalAs(UnmanagedType.BStr)] string bstrItemName);
        /// <summary>
        /// Returns IWMPErrorItem, whereas the player blocks' Error returns IWMPError.
        /// </summary>
        extern IWMPErrorItem IWMPMedia2.Error { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }

        /// <summary>
        /// IWMPMedia3 repeats IWMPMedia2's members one for one, each as a separate explicit stub.
        /// </summary>
        extern bool IWMPMedia3.this[[In, MarshalAs(UnmanagedType.Interface)] IWMPMedia pIWMPMedia] { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        extern string IWMPMedia3.sourceURL { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        extern string IWMPMedia3.name { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        extern int IWMPMedia3.imageSourceWidth { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        extern int IWMPMedia3.imageSourceHeight { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        extern int IWMPMedia3.markerCount { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern double IWMPMedia3.getMarkerTime([In] int MarkerNum);
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern string IWMPMedia3.getMarkerName([In] int MarkerNum);
        extern double IWMPMedia3.duration { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        extern string IWMPMedia3.durationString { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        extern int IWMPMedia3.attributeCount { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern string IWMPMedia3.getAttributeName([In] int lIndex);
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern string IWMPMedia3.getItemInfo([In, MarshalAs(UnmanagedType.BStr)] string bstrItemName);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IWMPMedia3.setItemInfo([In, MarshalAs(UnmanagedType.BStr)] string bstrItemName, [In, MarshalAs(UnmanagedType.BStr)] string bstrVal);
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern string IWMPMedia3.getItemInfoByAtom([In] int lAtom);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern bool IWMPMedia3.isMemberOf([In, MarshalAs(UnmanagedType.Interface)] IWMPPlaylist pPlaylist);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern bool IWMPMedia3.isReadOnlyItem([In, MarshalAs(UnmanagedType.BStr)] string bstrItemName);
        extern IWMPErrorItem IWMPMedia3.Error { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        /// <summary>
        /// This two-string overload is distinct from the three-argument getAttributeCountByType
        /// near the end, which adds a leading collection index.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int getAttributeCountByType([In, MarshalAs(UnmanagedType.BStr)] string bstrType, [In, MarshalAs(UnmanagedType.BStr)] string bstrLanguage);
        /// <summary>
        /// The result is a VARIANT boxed into object by its variant type, so callers test the
        /// runtime type before casting.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern object getItemInfoByType([In, MarshalAs(UnmanagedType.BStr)] string bstrType, [In, MarshalAs(UnmanagedType.BStr)] string bstrLanguage, [In] int lIndex);

        /// <summary>
        /// Read-only here, unlike the read/write URL on the player interfaces, which is a separate
        /// explicit member.
        /// </summary>
        extern string IWMPMetadataPicture.URL { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        extern string IWMPMetadataText.Description { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; }

        /// <summary>
        /// All IWMPSettings2 members are explicit, so volume, balance, rate and the rest need a
        /// cast to IWMPSettings2 to be read or set.
        /// </summary>
        extern bool IWMPSettings2.this[[In, MarshalAs(UnmanagedType.BStr)] string bstrItem] { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        extern bool IWMPSettings2.autoStart { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In] set; }
        extern string IWMPSettings2.baseURL { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        extern string IWMPSettings2.defaultFrame { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        extern bool IWMPSettings2.invokeURLs { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In] set; }
        extern bool IWMPSettings2.mute { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In] set; }
        extern int IWMPSettings2.playCount { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In] set; }
        extern double IWMPSettings2.rate { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In] set; }
        extern int IWMPSettings2.balance { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In] set; }
        extern int IWMPSettings2.volume { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In] set; }
        /// <summary>
        /// IWMPSettings2 gets its own getMode and setMode mappings, separate from the public pair
        /// above.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern bool IWMPSettings2.getMode([In, MarshalAs(UnmanagedType.BStr)] string bstrMode);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IWMPSettings2.setMode([In, MarshalAs(UnmanagedType.BStr)] string bstrMode, [In] bool varfMode);
        extern bool IWMPSettings2.enableErrorDialogs { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In] set; }
        /// <summary>
        /// Passes an access string and returns a bool.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool requestMediaAccessRights([In, MarshalAs(UnmanagedType.BStr)] string bstrDesiredAccess);

        /// <summary>
        /// IWMPControls3 repeats the IWMPControls2 members explicitly and adds step.
        /// </summary>
        extern bool IWMPControls3.this[[In, MarshalAs(UnmanagedType.BStr)] string bstrItem] { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IWMPControls3.play();
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IWMPControls3.stop();
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IWMPControls3.pause();
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IWMPControls3.fastForward();
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IWMPControls3.fastReverse();
        extern double IWMPControls3.currentPosition { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In] set; }
        extern string IWMPControls3.currentPositionString { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IWMPControls3.next();
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IWMPControls3.previous();
        extern IWMPMedia IWMPControls3.currentItem { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.Interface)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In, MarshalAs(UnmanagedType.Interface)] set; }
        extern int IWMPControls3.currentMarker { [MethodImpl(MethodImplOptions.InternalCall)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In] set; }
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IWMPControls3.playItem([In, MarshalAs(UnmanagedType.Interface)] IWMPMedia pIWMPMedia);
        /// <summary>
        /// This explicit step is used only through IWMPControls3.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IWMPControls3.step([In] int lStep);
        /// <summary>
        /// getAudioLanguageID takes an index and returns an int; getAudioLanguageDescription takes
        /// an index and returns a string.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int getAudioLanguageID([In] int lIndex);
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern string getAudioLanguageDescription([In] int lIndex);
        /// <summary>
        /// Takes an int language identifier and returns its name as a BSTR.
        /// </summary>
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern string getLanguageName([In] int lLangID);

        /// <summary>
        /// These four string properties are explicit for IWMPClosedCaption2, and each setter passes
        /// a BSTR in.
        /// </summary>
        extern string IWMPClosedCaption2.SAMIStyle { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        extern string IWMPClosedCaption2.SAMILang { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        extern string IWMPClosedCaption2.SAMIFileName { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        extern string IWMPClosedCaption2.captioningId { [MethodImpl(MethodImplOptions.InternalCall)] [return: MarshalAs(UnmanagedType.BStr)] get; [MethodImpl(MethodImplOptions.InternalCall)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        /// <summary>
        /// getSAMILangName, getSAMILangID and getSAMIStyleName each take an int index into lists
        /// kept by the COM object.
        /// </summary>
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern string getSAMILangName([In] int nIndex);
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int getSAMILangID([In] int nIndex);
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern string getSAMIStyleName([In] int nIndex);

        /// <summary>
        /// These IWMPMediaCollection2 stubs share signatures with the public collection methods
        /// above. Being explicit, they make calls through IWMPMediaCollection2 go through that
        /// interface's own slots.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern IWMPMedia IWMPMediaCollection2.@add([In, MarshalAs(UnmanagedType.BStr)] string bstrURL);
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern IWMPPlaylist IWMPMediaCollection2.getAll();
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern IWMPPlaylist IWMPMediaCollection2.getByName([In, MarshalAs(UnmanagedType.BStr)] string bstrName);
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern IWMPPlaylist IWMPMediaCollection2.getByGenre([In, MarshalAs(UnmanagedType.BStr)] string bstrGenre);
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern IWMPPlaylist IWMPMediaCollection2.getByAuthor([In, MarshalAs(UnmanagedType.BStr)] string bstrAuthor);
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern IWMPPlaylist IWMPMediaCollection2.getByAlbum([In, MarshalAs(UnmanagedType.BStr)] string bstrAlbum);
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern IWMPPlaylist IWMPMediaCollection2.getByAttribute([In, MarshalAs(UnmanagedType.BStr)] string bstrAttribute, [In, MarshalAs(UnmanagedType.BStr)] string bstrValue);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IWMPMediaCollection2.remove([In, MarshalAs(UnmanagedType.Interface)] IWMPMedia pItem, [In] bool varfDeleteFile);
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern IWMPStringCollection IWMPMediaCollection2.getAttributeStringCollection([In, MarshalAs(UnmanagedType.BStr)] string bstrAttribute, [In, MarshalAs(UnmanagedType.BStr)] string bstrMediaType);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern int IWMPMediaCollection2.getMediaAtom([In, MarshalAs(UnmanagedType.BStr)] string bstrItemName);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern void IWMPMediaCollection2.setDeleted([In, MarshalAs(UnmanagedType.Interface)] IWMPMedia pItem, [In] bool varfIsDeleted);
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern bool IWMPMediaCollection2.isDeleted([In, MarshalAs(UnmanagedType.Interface)] IWMPMedia pItem);
        /// <summary>
        /// createQuery is the only member here that yields an IWMPQuery, the type
        /// getPlaylistByQuery and getStringCollectionByQuery expect.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern IWMPQuery createQuery();
        /// <summary>
        /// Takes a query, a media type, a sort attribute and an ascending flag (VARIANT_BOOL), and
        /// returns an IWMPPlaylist.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern IWMPPlaylist getPlaylistByQuery([In, MarshalAs(UnmanagedType.Interface)] IWMPQuery pQuery, [In, MarshalAs(UnmanagedType.BStr)] string bstrMediaType, [In, MarshalAs(UnmanagedType.BStr)] string bstrSortAttribute, [In] bool fSortAscending);
        /// <summary>
        /// Same inputs as getPlaylistByQuery plus a leading attribute name, but returns an
        /// IWMPStringCollection.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern IWMPStringCollection getStringCollectionByQuery([In, MarshalAs(UnmanagedType.BStr)] string bstrAttribute, [In, MarshalAs(UnmanagedType.Interface)] IWMPQuery pQuery, [In, MarshalAs(UnmanagedType.BStr)] string bstrMediaType, [In, MarshalAs(UnmanagedType.BStr)] string bstrSortAttribute, [In] bool fSortAscending);
        /// <summary>
        /// Extends getByAttribute with a media-type string as the third argument.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern IWMPPlaylist getByAttributeAndMediaType([In, MarshalAs(UnmanagedType.BStr)] string bstrAttribute, [In, MarshalAs(UnmanagedType.BStr)] string bstrValue, [In, MarshalAs(UnmanagedType.BStr)] string bstrMediaType);

        /// <summary>
        /// count and Item are explicit for IWMPStringCollection2. Item here returns string, while
        /// the public Item returns IWMPCdrom.
        /// </summary>
        extern int IWMPStringCollection2.count { [MethodImpl(MethodImplOptions.InternalCall)] get; }
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        extern string IWMPStringCollection2.Item([In] int lIndex);
        /// <summary>
        /// Compares against another IWMPStringCollection2; the playlist comparison above is the
        /// separate get_isIdentical.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern bool isIdentical([In, MarshalAs(UnmanagedType.Interface)] IWMPStringCollection2 pIWMPStringCollection2);
        /// <summary>
        /// This overload takes a collection index before the item name, so it never clashes with
        /// the one-string getItemInfo.
        /// </summary>
        [return: MarshalAs(UnmanagedType.BStr)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern string getItemInfo([In] int lCollectionIndex, [In, MarshalAs(UnmanagedType.BStr)] string bstrItemName);
        /// <summary>
        /// A three-argument overload that selects a collection element by lCollectionIndex before
        /// applying the type and language strings.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern int getAttributeCountByType([In] int lCollectionIndex, [In, MarshalAs(UnmanagedType.BStr)] string bstrType, [In, MarshalAs(UnmanagedType.BStr)] string bstrLanguage);
        /// <summary>
        /// Returns a VARIANT boxed as object and picks both a collection element and an attribute
        /// index, so callers check the boxed type before using it.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Struct)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        public virtual extern object getItemInfoByType([In] int lCollectionIndex, [In, MarshalAs(UnmanagedType.BStr)] string bstrType, [In, MarshalAs(UnmanagedType.BStr)] string bstrLanguage, [In] int lAttributeIndex);
    }
}
