/*
 * Declares the managed shape of the player and control interfaces, and the coclass interfaces that
 * tie each one to its class. The versioned interfaces form chains: IWMPPlayer to IWMPPlayer4,
 * IWMPSettings to IWMPSettings2 and IWMPMedia to IWMPMedia3. Each later link redeclares its base's
 * members with new before or among its own, so a class that implements them explicitly supplies
 * each member once for every interface that declares it. Many interfaces are empty because they
 * appear only as the types of parameters, properties and results. The control interfaces fix
 * DispIds, and the coclass interfaces at the end name their class with CoClass.
 */
namespace WMPLib
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Interfaces that WindowsMediaPlayerClass implements explicitly: each holds exactly the members the
    /// class implements for it, in the class's order. The code fixes none of their interface IDs, so
    /// they carry no Guid and are not ComImport; a derived interface redeclares its base's members
    /// with new, as IWMPCore2 does.
    /// </summary>
    public interface IWMPPlayer
    {
        /// <summary>
        /// Only close and launchURL carry DispIds in the player chain, 3 and 12, and each
        /// redeclaration repeats them. The other player members get no fixed id from this code.
        /// </summary>
        [DispId(3)]
        void close();
        /// <summary>
        /// BStr on both accessors makes the string cross as a COM BSTR in each direction, and In
        /// marks the setter's value as input only.
        /// </summary>
        string URL { [return: MarshalAs(UnmanagedType.BStr)] get; [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        /// <summary>
        /// openState and playState are read-only and return the WMPOpenState and WMPPlayState
        /// enums.
        /// </summary>
        WMPOpenState openState { get; }
        WMPPlayState playState { get; }
        /// <summary>
        /// Interface marshaling passes these objects as COM interface pointers typed as the
        /// declared interfaces.
        /// </summary>
        IWMPControls controls { [return: MarshalAs(UnmanagedType.Interface)] get; }
        IWMPSettings settings { [return: MarshalAs(UnmanagedType.Interface)] get; }
        /// <summary>
        /// currentMedia can be set as well as read, and both directions pass an interface pointer.
        /// </summary>
        IWMPMedia currentMedia { [return: MarshalAs(UnmanagedType.Interface)] get; [param: In, MarshalAs(UnmanagedType.Interface)] set; }
        IWMPMediaCollection mediaCollection { [return: MarshalAs(UnmanagedType.Interface)] get; }
        IWMPPlaylistCollection playlistCollection { [return: MarshalAs(UnmanagedType.Interface)] get; }
        string versionInfo { [return: MarshalAs(UnmanagedType.BStr)] get; }
        [DispId(12)]
        void launchURL([In, MarshalAs(UnmanagedType.BStr)] string bstrURL);
        IWMPNetwork network { [return: MarshalAs(UnmanagedType.Interface)] get; }
        IWMPPlaylist currentPlaylist { [return: MarshalAs(UnmanagedType.Interface)] get; [param: In, MarshalAs(UnmanagedType.Interface)] set; }
        IWMPCdromCollection cdromCollection { [return: MarshalAs(UnmanagedType.Interface)] get; }
        IWMPClosedCaption closedCaption { [return: MarshalAs(UnmanagedType.Interface)] get; }
        /// <summary>
        /// isOnline is a read-only bool.
        /// </summary>
        bool isOnline { get; }
        IWMPError Error { [return: MarshalAs(UnmanagedType.Interface)] get; }
        string status { [return: MarshalAs(UnmanagedType.BStr)] get; }
        /// <summary>
        /// enabled's setter marks its value In, while fullScreen and enableContextMenu declare
        /// their setters with no attribute.
        /// </summary>
        bool enabled { get; [param: In] set; }
        bool fullScreen { get; set; }
        bool enableContextMenu { get; set; }
        string uiMode { [return: MarshalAs(UnmanagedType.BStr)] get; [param: In, MarshalAs(UnmanagedType.BStr)] set; }
    }

    /// <summary>
    /// Repeats every IWMPPlayer member with new, in the same order, then adds stretchToFit and
    /// windowlessVideo. To keep this pattern, a member added to IWMPPlayer is also repeated here
    /// and in IWMPPlayer3.
    /// </summary>
    public interface IWMPPlayer2 : IWMPPlayer
    {
        /// <summary>
        /// new hides IWMPPlayer.close, but both remain separate interface members, so an explicit
        /// implementation needs IWMPPlayer.close and IWMPPlayer2.close.
        /// </summary>
        [DispId(3)]
        new void close();
        new string URL { [return: MarshalAs(UnmanagedType.BStr)] get; [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        new WMPOpenState openState { get; }
        new WMPPlayState playState { get; }
        new IWMPControls controls { [return: MarshalAs(UnmanagedType.Interface)] get; }
        new IWMPSettings settings { [return: MarshalAs(UnmanagedType.Interface)] get; }
        new IWMPMedia currentMedia { [return: MarshalAs(UnmanagedType.Interface)] get; [param: In, MarshalAs(UnmanagedType.Interface)] set; }
        new IWMPMediaCollection mediaCollection { [return: MarshalAs(UnmanagedType.Interface)] get; }
        new IWMPPlaylistCollection playlistCollection { [return: MarshalAs(UnmanagedType.Interface)] get; }
        new string versionInfo { [return: MarshalAs(UnmanagedType.BStr)] get; }
        [DispId(12)]
        new void launchURL([In, MarshalAs(UnmanagedType.BStr)] string bstrURL);
        new IWMPNetwork network { [return: MarshalAs(UnmanagedType.Interface)] get; }
        new IWMPPlaylist currentPlaylist { [return: MarshalAs(UnmanagedType.Interface)] get; [param: In, MarshalAs(UnmanagedType.Interface)] set; }
        new IWMPCdromCollection cdromCollection { [return: MarshalAs(UnmanagedType.Interface)] get; }
        new IWMPClosedCaption closedCaption { [return: MarshalAs(UnmanagedType.Interface)] get; }
        new bool isOnline { get; }
        new IWMPError Error { [return: MarshalAs(UnmanagedType.Interface)] get; }
        new string status { [return: MarshalAs(UnmanagedType.BStr)] get; }
        new bool enabled { get; [param: In] set; }
        new bool fullScreen { get; set; }
        new bool enableContextMenu { get; set; }
        new string uiMode { [return: MarshalAs(UnmanagedType.BStr)] get; [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        /// <summary>
        /// These two are new at this level, so they take no new modifier because no base declares
        /// them.
        /// </summary>
        bool stretchToFit { get; [param: In] set; }
        bool windowlessVideo { get; [param: In] set; }
    }

    /// <summary>
    /// Third link in the player chain: it repeats every IWMPPlayer2 member with new and adds dvd.
    /// </summary>
    public interface IWMPPlayer3 : IWMPPlayer2
    {
        [DispId(3)]
        new void close();
        new string URL { [return: MarshalAs(UnmanagedType.BStr)] get; [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        new WMPOpenState openState { get; }
        new WMPPlayState playState { get; }
        new IWMPControls controls { [return: MarshalAs(UnmanagedType.Interface)] get; }
        new IWMPSettings settings { [return: MarshalAs(UnmanagedType.Interface)] get; }
        new IWMPMedia currentMedia { [return: MarshalAs(UnmanagedType.Interface)] get; [param: In, MarshalAs(UnmanagedType.Interface)] set; }
        new IWMPMediaCollection mediaCollection { [return: MarshalAs(UnmanagedType.Interface)] get; }
        new IWMPPlaylistCollection playlistCollection { [return: MarshalAs(UnmanagedType.Interface)] get; }
        new string versionInfo { [return: MarshalAs(UnmanagedType.BStr)] get; }
        [DispId(12)]
        new void launchURL([In, MarshalAs(UnmanagedType.BStr)] string bstrURL);
        new IWMPNetwork network { [return: MarshalAs(UnmanagedType.Interface)] get; }
        new IWMPPlaylist currentPlaylist { [return: MarshalAs(UnmanagedType.Interface)] get; [param: In, MarshalAs(UnmanagedType.Interface)] set; }
        new IWMPCdromCollection cdromCollection { [return: MarshalAs(UnmanagedType.Interface)] get; }
        new IWMPClosedCaption closedCaption { [return: MarshalAs(UnmanagedType.Interface)] get; }
        new bool isOnline { get; }
        new IWMPError Error { [return: MarshalAs(UnmanagedType.Interface)] get; }
        new string status { [return: MarshalAs(UnmanagedType.BStr)] get; }
        /// <summary>
        /// dvd sits between status and enabled, following the class's member order instead of being
        /// added at the end.
        /// </summary>
        IWMPDVD dvd { [return: MarshalAs(UnmanagedType.Interface)] get; }
        new bool enabled { get; [param: In] set; }
        new bool fullScreen { get; set; }
        new bool enableContextMenu { get; set; }
        new string uiMode { [return: MarshalAs(UnmanagedType.BStr)] get; [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        new bool stretchToFit { get; [param: In] set; }
        new bool windowlessVideo { get; [param: In] set; }
    }

    /// <summary>
    /// Adds nothing. WindowsMediaPlayer extends this interface and through it inherits every member
    /// of the three earlier links.
    /// </summary>
    public interface IWMPPlayer4 : IWMPPlayer3
    {
    }

    public interface IWMPSettings
    {
        /// <summary>
        /// A C# indexer with no IndexerName attribute, so its accessor is named get_Item. It is
        /// read-only and takes the item name as a BSTR.
        /// </summary>
        bool this[[In, MarshalAs(UnmanagedType.BStr)] string bstrItem] { get; }
    }

    /// <summary>
    /// Repeats the indexer with new, then adds the rest of the settings.
    /// </summary>
    public interface IWMPSettings2 : IWMPSettings
    {
        new bool this[[In, MarshalAs(UnmanagedType.BStr)] string bstrItem] { get; }
        bool autoStart { get; [param: In] set; }
        /// <summary>
        /// baseURL and defaultFrame are read-write strings marshaled as BSTR in both directions.
        /// </summary>
        string baseURL { [return: MarshalAs(UnmanagedType.BStr)] get; [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        string defaultFrame { [return: MarshalAs(UnmanagedType.BStr)] get; [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        bool invokeURLs { get; [param: In] set; }
        bool mute { get; [param: In] set; }
        /// <summary>
        /// playCount, rate, balance and volume are plain numbers, and these declarations set no
        /// range for them.
        /// </summary>
        int playCount { get; [param: In] set; }
        double rate { get; [param: In] set; }
        int balance { get; [param: In] set; }
        int volume { get; [param: In] set; }
        /// <summary>
        /// getMode reads a bool for a mode name, and setMode writes one, passing both arguments as
        /// In.
        /// </summary>
        bool getMode([In, MarshalAs(UnmanagedType.BStr)] string bstrMode);
        void setMode([In, MarshalAs(UnmanagedType.BStr)] string bstrMode, [In] bool varfMode);
        bool enableErrorDialogs { get; [param: In] set; }
    }

    /// <summary>
    /// First media link: name, attributeCount and the item-info pair.
    /// </summary>
    public interface IWMPMedia
    {
        string name { [return: MarshalAs(UnmanagedType.BStr)] get; [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        int attributeCount { get; }
        [return: MarshalAs(UnmanagedType.BStr)]
        string getItemInfo([In, MarshalAs(UnmanagedType.BStr)] string bstrItemName);
        void setItemInfo([In, MarshalAs(UnmanagedType.BStr)] string bstrItemName, [In, MarshalAs(UnmanagedType.BStr)] string bstrVal);
    }

    public interface IWMPMedia2 : IWMPMedia
    {
        /// <summary>
        /// New in IWMPMedia2: a read-only bool indexer keyed by another IWMPMedia, placed first as
        /// in the class.
        /// </summary>
        bool this[[In, MarshalAs(UnmanagedType.Interface)] IWMPMedia pIWMPMedia] { get; }
        string sourceURL { [return: MarshalAs(UnmanagedType.BStr)] get; }
        new string name { [return: MarshalAs(UnmanagedType.BStr)] get; [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        int imageSourceWidth { get; }
        int imageSourceHeight { get; }
        int markerCount { get; }
        /// <summary>
        /// getMarkerTime and getMarkerName both take a marker number. These declarations do not fix
        /// whether numbering starts at 0 or 1.
        /// </summary>
        double getMarkerTime([In] int MarkerNum);
        [return: MarshalAs(UnmanagedType.BStr)]
        string getMarkerName([In] int MarkerNum);
        double duration { get; }
        string durationString { [return: MarshalAs(UnmanagedType.BStr)] get; }
        /// <summary>
        /// attributeCount, getItemInfo and setItemInfo come from IWMPMedia and are redeclared with
        /// new among the new members, keeping the class's order.
        /// </summary>
        new int attributeCount { get; }
        [return: MarshalAs(UnmanagedType.BStr)]
        string getAttributeName([In] int lIndex);
        [return: MarshalAs(UnmanagedType.BStr)]
        new string getItemInfo([In, MarshalAs(UnmanagedType.BStr)] string bstrItemName);
        new void setItemInfo([In, MarshalAs(UnmanagedType.BStr)] string bstrItemName, [In, MarshalAs(UnmanagedType.BStr)] string bstrVal);
        [return: MarshalAs(UnmanagedType.BStr)]
        string getItemInfoByAtom([In] int lAtom);
        bool isMemberOf([In, MarshalAs(UnmanagedType.Interface)] IWMPPlaylist pPlaylist);
        bool isReadOnlyItem([In, MarshalAs(UnmanagedType.BStr)] string bstrItemName);
        IWMPErrorItem Error { [return: MarshalAs(UnmanagedType.Interface)] get; }
    }

    /// <summary>
    /// Third media link: it repeats every IWMPMedia2 member with new and adds nothing.
    /// </summary>
    public interface IWMPMedia3 : IWMPMedia2
    {
        new bool this[[In, MarshalAs(UnmanagedType.Interface)] IWMPMedia pIWMPMedia] { get; }
        new string sourceURL { [return: MarshalAs(UnmanagedType.BStr)] get; }
        new string name { [return: MarshalAs(UnmanagedType.BStr)] get; [param: In, MarshalAs(UnmanagedType.BStr)] set; }
        new int imageSourceWidth { get; }
        new int imageSourceHeight { get; }
        new int markerCount { get; }
        new double getMarkerTime([In] int MarkerNum);
        [return: MarshalAs(UnmanagedType.BStr)]
        new string getMarkerName([In] int MarkerNum);
        new double duration { get; }
        new string durationString { [return: MarshalAs(UnmanagedType.BStr)] get; }
        new int attributeCount { get; }
        [return: MarshalAs(UnmanagedType.BStr)]
        new string getAttributeName([In] int lIndex);
        [return: MarshalAs(UnmanagedType.BStr)]
        new string getItemInfo([In, MarshalAs(UnmanagedType.BStr)] string bstrItemName);
        new void setItemInfo([In, MarshalAs(UnmanagedType.BStr)] string bstrItemName, [In, MarshalAs(UnmanagedType.BStr)] string bstrVal);
        [return: MarshalAs(UnmanagedType.BStr)]
        new string getItemInfoByAtom([In] int lAtom);
        new bool isMemberOf([In, MarshalAs(UnmanagedType.Interface)] IWMPPlaylist pPlaylist);
        new bool isReadOnlyItem([In, MarshalAs(UnmanagedType.BStr)] string bstrItemName);
        new IWMPErrorItem Error { [return: MarshalAs(UnmanagedType.Interface)] get; }
    }

    /// <summary>
    /// Extends the empty IWMPMediaCollection, so none of these members take new.
    /// </summary>
    public interface IWMPMediaCollection2 : IWMPMediaCollection
    {
        /// <summary>
        /// The @ is C#'s verbatim prefix, and the member's name is add.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        IWMPMedia @add([In, MarshalAs(UnmanagedType.BStr)] string bstrURL);
        [return: MarshalAs(UnmanagedType.Interface)]
        IWMPPlaylist getAll();
        [return: MarshalAs(UnmanagedType.Interface)]
        IWMPPlaylist getByName([In, MarshalAs(UnmanagedType.BStr)] string bstrName);
        [return: MarshalAs(UnmanagedType.Interface)]
        IWMPPlaylist getByGenre([In, MarshalAs(UnmanagedType.BStr)] string bstrGenre);
        [return: MarshalAs(UnmanagedType.Interface)]
        IWMPPlaylist getByAuthor([In, MarshalAs(UnmanagedType.BStr)] string bstrAuthor);
        [return: MarshalAs(UnmanagedType.Interface)]
        IWMPPlaylist getByAlbum([In, MarshalAs(UnmanagedType.BStr)] string bstrAlbum);
        [return: MarshalAs(UnmanagedType.Interface)]
        IWMPPlaylist getByAttribute([In, MarshalAs(UnmanagedType.BStr)] string bstrAttribute, [In, MarshalAs(UnmanagedType.BStr)] string bstrValue);
        void remove([In, MarshalAs(UnmanagedType.Interface)] IWMPMedia pItem, [In] bool varfDeleteFile);
        [return: MarshalAs(UnmanagedType.Interface)]
        IWMPStringCollection getAttributeStringCollection([In, MarshalAs(UnmanagedType.BStr)] string bstrAttribute, [In, MarshalAs(UnmanagedType.BStr)] string bstrMediaType);
        int getMediaAtom([In, MarshalAs(UnmanagedType.BStr)] string bstrItemName);
        void setDeleted([In, MarshalAs(UnmanagedType.Interface)] IWMPMedia pItem, [In] bool varfIsDeleted);
        bool isDeleted([In, MarshalAs(UnmanagedType.Interface)] IWMPMedia pItem);
    }

    /// <summary>
    /// Both lookups return IWMPPlaylistArray, which is declared here without members.
    /// </summary>
    public interface IWMPPlaylistCollection
    {
        [return: MarshalAs(UnmanagedType.Interface)]
        IWMPPlaylistArray getAll();
        [return: MarshalAs(UnmanagedType.Interface)]
        IWMPPlaylistArray getByName([In, MarshalAs(UnmanagedType.BStr)] string bstrName);
    }

    public interface IWMPStringCollection
    {
    }

    /// <summary>
    /// Adds count and Item to the empty base. Item is a method that takes an index, not an indexer,
    /// so callers write Item(i).
    /// </summary>
    public interface IWMPStringCollection2 : IWMPStringCollection
    {
        int count { get; }
        [return: MarshalAs(UnmanagedType.BStr)]
        string Item([In] int lIndex);
    }

    /// <summary>
    /// Only a read-only BSTR URL is declared.
    /// </summary>
    public interface IWMPMetadataPicture
    {
        string URL { [return: MarshalAs(UnmanagedType.BStr)] get; }
    }

    /// <summary>
    /// Only a read-only BSTR Description is declared.
    /// </summary>
    public interface IWMPMetadataText
    {
        string Description { [return: MarshalAs(UnmanagedType.BStr)] get; }
    }

    /// <summary>
    /// Used only as parameter, property and return types here, so declared with no members; the
    /// small ones hold no member that WindowsMediaPlayerClass lacks.
    /// </summary>
    public interface IWMPSyncDevice
    {
    }

    /// <summary>
    /// Extends IWMPSyncDevice and adds nothing.
    /// </summary>
    public interface IWMPSyncDevice2 : IWMPSyncDevice
    {
    }

    public interface IWMPCdromBurn
    {
    }

    public interface IWMPLibrary
    {
    }

    public interface IWMPQuery
    {
    }

    public interface IWMPNetwork
    {
    }

    public interface IWMPPlaylistArray
    {
    }

    public interface IWMPPlaylist
    {
    }

    public interface IWMPMediaCollection
    {
    }

    public interface IWMPErrorItem
    {
    }

    public interface IWMPClosedCaption
    {
    }

    /// <summary>
    /// The control interfaces hold what their classes implement, with the same DispIds.
    /// </summary>
    public interface IWMPListBoxCtrl
    {
        /// <summary>
        /// DispIds run from 6111 upward with 6119 to 6121 absent, so an id cannot be worked out
        /// from a member's position.
        /// </summary>
        [DispId(6111)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string getItem([In] int nPos);
        [DispId(6112)]
        void insertItem([In] int nPos, [In, MarshalAs(UnmanagedType.BStr)] string newVal);
        [DispId(6113)]
        void appendItem([In, MarshalAs(UnmanagedType.BStr)] string newVal);
        [DispId(6114)]
        void replaceItem([In] int nPos, [In, MarshalAs(UnmanagedType.BStr)] string newVal);
        [DispId(6115)]
        void deleteItem([In] int nPos);
        [DispId(6116)]
        void deleteAll();
        /// <summary>
        /// findItem and getNextSelectedItem both take a start index and return an int. Nothing here
        /// fixes the value returned when no item is found.
        /// </summary>
        [DispId(6117)]
        int findItem([In] int nStartIndex, [In, MarshalAs(UnmanagedType.BStr)] string newVal);
        [DispId(6118)]
        int getNextSelectedItem([In] int nStartIndex);
        [DispId(6122)]
        void setSelectedState([In] int nPos, [In] bool vbSelected);
        [DispId(6123)]
        void show();
        [DispId(6124)]
        void dismiss();
    }

    /// <summary>
    /// 6307 is absent between checkRadioItem at 6306 and show at 6308.
    /// </summary>
    public interface IWMPMenuCtrl
    {
        [DispId(6301)]
        void deleteAllItems();
        [DispId(6302)]
        void appendItem([In] int nID, [In, MarshalAs(UnmanagedType.BStr)] string bstrItem);
        [DispId(6303)]
        void appendSeparator();
        [DispId(6304)]
        void enableItem([In] int nID, [In] bool newVal);
        [DispId(6305)]
        void checkItem([In] int nID, [In] bool newVal);
        [DispId(6306)]
        void checkRadioItem([In] int nID, [In] bool newVal);
        /// <summary>
        /// This show returns an int, unlike IWMPListBoxCtrl.show, which returns nothing.
        /// </summary>
        [DispId(6308)]
        int show();
        [DispId(6309)]
        void showEx([In] int nID);
    }

    /// <summary>
    /// 5627 and 5638 to 5644 are not used, so ids are not consecutive here either.
    /// </summary>
    public interface IWMPPlaylistCtrl
    {
        [DispId(5623)]
        void copy();
        [DispId(5624)]
        void abortCopy();
        [DispId(5625)]
        void deleteSelected();
        [DispId(5626)]
        void deleteSelectedFromLibrary();
        [DispId(5628)]
        void moveSelectedUp();
        [DispId(5629)]
        void moveSelectedDown();
        [DispId(5630)]
        void addSelectedToPlaylist([In, MarshalAs(UnmanagedType.Interface)] IWMPPlaylist pdispPlaylist);
        [DispId(5631)]
        int getNextSelectedItem([In] int nStartIndex);
        [DispId(5632)]
        int getNextCheckedItem([In] int nStartIndex);
        [DispId(5633)]
        void setSelectedState([In] int nIndex, [In] bool vbSelected);
        [DispId(5634)]
        void setCheckedState([In] int nIndex, [In] bool vbChecked);
        [DispId(5635)]
        void sortColumn([In] int nIndex);
        [DispId(5636)]
        void setColumnResizeMode([In] int nIndex, [In, MarshalAs(UnmanagedType.BStr)] string newMode);
        [DispId(5637)]
        void setColumnWidth([In] int nIndex, [In] int nWidth);
        /// <summary>
        /// SpecialName sets the metadata flag that property accessors carry. No property is
        /// declared around this method, and it takes an item index.
        /// </summary>
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(5645)]
        [SpecialName]
        IWMPPlaylist get_itemPlaylist([In] int nIndex);
        /// <summary>
        /// The four methods ending in 2 take the same parameters as their counterparts at 5631 to
        /// 5634, under ids 5646 to 5649.
        /// </summary>
        [DispId(5646)]
        int getNextSelectedItem2([In] int nStartIndex);
        [DispId(5647)]
        int getNextCheckedItem2([In] int nStartIndex);
        [DispId(5648)]
        void setSelectedState2([In] int nIndex, [In] bool vbSelected);
        [DispId(5649)]
        void setCheckedState2([In] int nIndex, [In] bool vbChecked);
    }

    public interface IWMPRegionalButton
    {
        [DispId(5344)]
        void Click();
    }

    public interface IWMPRegionalButtonCtrl
    {
        /// <summary>
        /// createButton and getButton return IDispatch pointers typed as object, so a caller needs
        /// a cast or late binding to use the result.
        /// </summary>
        [DispId(5312)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object createButton();
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [DispId(5313)]
        object getButton([In] int nButton);
        /// <summary>
        /// This Click takes a button number, while IWMPRegionalButton.Click at 5344 takes none.
        /// </summary>
        [DispId(5314)]
        void Click([In] int nButton);
    }

    public interface IWMPSkinList
    {
        [DispId(6050)]
        void updateBasketColumns();
        [DispId(6051)]
        void highContrastChange();
    }

    public interface IWMPAutoMenuCtrl
    {
        /// <summary>
        /// show here takes a BSTR argument and returns nothing.
        /// </summary>
        [DispId(6501)]
        void show([In, MarshalAs(UnmanagedType.BStr)] string newVal);
    }

    /// <summary>
    /// Coclass interfaces: each extends its class's own interface (and its _Event interface where the
    /// class lists one) and names its class. Where that interface is declared here with its ID, the
    /// coclass interface shares it.
    /// </summary>
    [CoClass(typeof(WindowsMediaPlayerClass))]
    public interface WindowsMediaPlayer : IWMPPlayer4, _WMPOCXEvents_Event
    {
    }

    /// <summary>
    /// Names WMPListBoxCtrlClass and adds no members to IWMPListBoxCtrl.
    /// </summary>
    [CoClass(typeof(WMPListBoxCtrlClass))]
    public interface WMPListBoxCtrl : IWMPListBoxCtrl
    {
    }

    [CoClass(typeof(WMPMenuCtrlClass))]
    public interface WMPMenuCtrl : IWMPMenuCtrl
    {
    }

    [CoClass(typeof(WMPPlaylistCtrlClass))]
    public interface WMPPlaylistCtrl : IWMPPlaylistCtrl
    {
    }

    /// <summary>
    /// Also extends IWMPRegionalButtonEvents_Event, whose ComEventInterface attribute names the
    /// regional button's source interface and event provider.
    /// </summary>
    [CoClass(typeof(WMPRegionalButtonClass))]
    public interface WMPRegionalButton : IWMPRegionalButton, IWMPRegionalButtonEvents_Event
    {
    }

    [CoClass(typeof(WMPRegionalButtonCtrlClass))]
    public interface WMPRegionalButtonCtrl : IWMPRegionalButtonCtrl
    {
    }

    [CoClass(typeof(WMPSkinListClass))]
    public interface WMPSkinList : IWMPSkinList
    {
    }

    /// <summary>
    /// ComImport, Guid and CoClass together let C# code write new WMPVideoSettingsCtrl(), which
    /// creates WMPVideoSettingsCtrlClass and returns it typed as this interface.
    /// </summary>
    [ComImport, Guid("07EC23DA-EF73-4BDE-A40F-F269E0B7AFD6"), CoClass(typeof(WMPVideoSettingsCtrlClass))]
    public interface WMPVideoSettingsCtrl : IWMPVideoSettingsCtrl
    {
    }

    [CoClass(typeof(WMPAutoMenuCtrlClass))]
    public interface WMPAutoMenuCtrl : IWMPAutoMenuCtrl
    {
    }

    /// <summary>
    /// Same pattern: new WMPDolbyDigitalSettingsCtrl() creates WMPDolbyDigitalSettingsCtrlClass.
    /// </summary>
    [ComImport, Guid("bbd6801a-a1d4-4d05-9f2d-29e0024c3fd9"), CoClass(typeof(WMPDolbyDigitalSettingsCtrlClass))]
    public interface WMPDolbyDigitalSettingsCtrl : IWMPDolbyDigitalSettingsCtrl
    {
    }

    [ComImport, Guid("70E1217C-C617-4cfd-BD8A-69CA2043E70B"), CoClass(typeof(WMPEditCtrlClass))]
    public interface WMPEditCtrl : IWMPEditCtrl
    {
    }

    /// <summary>
    /// Named WMPEffects, but its base is IWMPEffectsCtrl and its class is WMPEffectsClass.
    /// </summary>
    [ComImport, Guid("A9EFAB80-0A60-4C3F-BBD1-4558DD2A9769"), CoClass(typeof(WMPEffectsClass))]
    public interface WMPEffects : IWMPEffectsCtrl
    {
    }

    /// <summary>
    /// new WMPEqualizerSettingsCtrl() creates WMPEqualizerSettingsCtrlClass through the CoClass
    /// attribute.
    /// </summary>
    [ComImport, Guid("2BD3716F-A914-49FB-8655-996D5F495498"), CoClass(typeof(WMPEqualizerSettingsCtrlClass))]
    public interface WMPEqualizerSettingsCtrl : IWMPEqualizerSettingsCtrl
    {
    }
}
