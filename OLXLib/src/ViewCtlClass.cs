/*
 * Declares the managed COM interop surface for a view control. ViewCtlClass is a runtime-created
 * COM object; its extern methods have no managed body, so each call goes to the COM object through
 * its interfaces. ViewCtl ties the interfaces together and names ViewCtlClass as its coclass, so
 * code can write new ViewCtl(). In the other direction, the COM object raises notifications
 * through the ViewCtlEvents dispinterface. ViewCtlEvents_Event republishes those notifications as
 * .NET events, through the provider type named in its ComEventInterface attribute.
 */
using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
namespace OLXLib
{
    /// <summary>
    /// Because of the CoClass attribute, the C# compiler turns new ViewCtl() into construction of
    /// ViewCtlClass. The result can be used both for its commands and for its events, since this
    /// interface inherits IViewCtl and ViewCtlEvents_Event.
    /// </summary>
    [ComImport, Guid("00067274-0000-0000-C000-000000000046"), CoClass(typeof(ViewCtlClass))]
    public interface ViewCtl : IViewCtl, ViewCtlEvents_Event
    {
    }
    /// <summary>
    /// ComImport with this GUID makes construction create the COM object registered under that
    /// class id. ClassInterfaceType.None means no generated class interface, so callers reach
    /// members only through the interfaces listed. ComSourceInterfaces names ViewCtlEvents as the
    /// interface the object calls back on.
    /// </summary>
    [ComImport, Guid("0006F063-0000-0000-C000-000000000046"), ClassInterface(ClassInterfaceType.None), TypeLibType(TypeLibTypeFlags.FCanCreate), ComSourceInterfaces(typeof(OLXLib.ViewCtlEvents))]
    public class ViewCtlClass : IViewCtl, ViewCtl, ViewCtlEvents_Event
    {
        /// <summary>
        /// InternalCall with MethodCodeType.Runtime means there is no IL body: the runtime routes
        /// the call to the wrapped COM object. The DispId is the number used for late-bound
        /// IDispatch calls and must match the type library. Here it is 8, and the ids rise by one
        /// per method through NewDistributionList at 50.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(8)]
        public virtual extern void Open();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(9)]
        public virtual extern void Reply();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(10)]
        public virtual extern void ReplyAll();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(11)]
        public virtual extern void Forward();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(12)]
        public virtual extern void ReplyInFolder();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(13)]
        public virtual extern void NewDefaultItem();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(14)]
        public virtual extern void NewOfficeDocument();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(15)]
        public virtual extern void SaveAs();
        /// <summary>
        /// Ids are written partly in hex and partly in decimal, but they stay contiguous. For
        /// example, 0x10 is 16 and follows SaveAs at 15; 0x1d is 29, which is followed by decimal
        /// 30.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x10)]
        public virtual extern void PrintItem();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x11)]
        public virtual extern void FlagItem();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x12)]
        public virtual extern void ForceUpdate();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x13)]
        public virtual extern void Categories();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(20)]
        public virtual extern void MarkAllAsRead();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x15)]
        public virtual extern void GoToToday();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x16)]
        public virtual extern void Delete();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x17)]
        public virtual extern void AdvancedFind();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x18)]
        public virtual extern void AddressBook();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x19)]
        public virtual extern void MoveItem();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x1a)]
        public virtual extern void NewForm();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x1b)]
        public virtual extern void NewMessage();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x1c)]
        public virtual extern void NewPost();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x1d)]
        public virtual extern void NewAppointment();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(30)]
        public virtual extern void NewMeetingRequest();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x1f)]
        public virtual extern void NewTask();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x20)]
        public virtual extern void NewTaskRequest();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x21)]
        public virtual extern void NewContact();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x22)]
        public virtual extern void NewJournalEntry();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x23)]
        public virtual extern void CustomizeView();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x24)]
        public virtual extern void Sort();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x25)]
        public virtual extern void GroupBy();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x26)]
        public virtual extern void ShowFields();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x27)]
        public virtual extern void CollapseAllGroups();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(40)]
        public virtual extern void ExpandAllGroups();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x29)]
        public virtual extern void CollapseGroup();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x2a)]
        public virtual extern void ExpandGroup();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x2b)]
        public virtual extern void AddToPFFavorites();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x2c)]
        public virtual extern void SynchFolder();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x2d)]
        public virtual extern void SendAndReceive();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x2e)]
        public virtual extern void MarkAsRead();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x2f)]
        public virtual extern void MarkAsUnread();
        /// <summary>
        /// The first argument is converted to a BSTR for the call. The enum value crosses the
        /// boundary as its underlying integer, so any value of OlxDefaultFolders, named or not, is
        /// passed on unchecked.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x30)]
        public virtual extern void OpenSharedDefaultFolder([In, MarshalAs(UnmanagedType.BStr)] string bstrRecipient, [In] OlxDefaultFolders FolderType);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x31)]
        public virtual extern void NewNote();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(50)]
        public virtual extern void NewDistributionList();
        /// <summary>
        /// TypeLibFuncFlags.FHidden marks the member as hidden in the type library, so it is omitted
        /// from object browsers but can still be called.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x33), TypeLibFunc(TypeLibFuncFlags.FHidden)]
        public virtual extern void AddressMessage([In, MarshalAs(UnmanagedType.IDispatch)] object pdispContainer);
        /// <summary>
        /// The argument is marshaled as an IDispatch pointer, so the object passed must be
        /// exposable to COM through IDispatch. The order of the attributes on this declaration has
        /// no effect.
        /// </summary>
        [DispId(0x34), TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void AddressMeeting([In, MarshalAs(UnmanagedType.IDispatch)] object pdispContainer);
        /// <summary>
        /// Hidden like the two methods above. The view name reaches the COM object as a BSTR with
        /// no managed-side checks.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(0x36), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void SaveView([In, MarshalAs(UnmanagedType.BStr)] string ViewName);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(0x37)]
        public virtual extern void SetDesignMode();
        /// <summary>
        /// The date is passed as a string (BSTR), not as a DateTime, so no managed conversion or
        /// validation happens before the call.
        /// </summary>
        [DispId(60), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void GoToDate([In, MarshalAs(UnmanagedType.BStr)] string newDate);
        /// <summary>
        /// ComAliasName records the typedef name used in the type library. At runtime the value is
        /// marshaled as the FR_REFRESHOPTIONS enum's underlying integer.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(0x42), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void RefreshFieldRegistry([In, ComAliasName("OLXLib.FR_REFRESHOPTIONS")] FR_REFRESHOPTIONS fro);
        /// <summary>
        /// The four Explorer* methods use ids in the 0xF000 range (0xf001 is 61441). This keeps
        /// them apart from the 8 to 0x42 range used by the command methods above. Their numbers are
        /// not in declaration order, which is harmless because dispatch goes by id.
        /// </summary>
        [DispId(0xf001), TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void ExplorerActivate();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), TypeLibFunc(TypeLibFuncFlags.FHidden), DispId(0xf007)]
        public virtual extern void ExplorerSelectionChange();
        [DispId(0xf004), TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void ExplorerViewSwitch();
        /// <summary>
        /// Because the flag is passed by ref, a value written to it during the call is visible to
        /// the caller once the call returns.
        /// </summary>
        [TypeLibFunc(TypeLibFuncFlags.FHidden), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0xf005)]
        public virtual extern void ExplorerBeforeViewSwitch([MarshalAs(UnmanagedType.BStr)] string bStrNewView, ref bool pVarCancel);
        /// <summary>
        /// The event accessors are also runtime-implemented. Adding or removing a handler is
        /// forwarded to the event provider declared on ViewCtlEvents_Event, which hooks the managed
        /// handler to the COM object's ViewCtlEvents callbacks.
        /// </summary>
        [method: MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern event ViewCtlEvents_BeforeViewSwitchEventHandler BeforeViewSwitch;
        [method: MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern event ViewCtlEvents_ViewSwitchEventHandler ViewSwitch;
        [method: MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern event ViewCtlEvents_ActivateEventHandler Activate;
        [method: MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern event ViewCtlEvents_SelectionChangeEventHandler SelectionChange;
    }
    /// <summary>
    /// The four delegates are ComVisible(false) because they exist only on the managed side as
    /// handler types. Their signatures mirror the matching ViewCtlEvents methods so the provider
    /// can forward arguments directly.
    /// </summary>
    [ComVisible(false)]
    public delegate void ViewCtlEvents_ActivateEventHandler();
    /// <summary>
    /// Cancel is a ref parameter, so a handler can overwrite it. The new value is what the event
    /// source sees after the handler returns.
    /// </summary>
    [ComVisible(false)]
    public delegate void ViewCtlEvents_BeforeViewSwitchEventHandler([In, MarshalAs(UnmanagedType.BStr)] string newView, [In] ref bool Cancel);
    [ComVisible(false)]
    public delegate void ViewCtlEvents_SelectionChangeEventHandler();
    [ComVisible(false)]
    public delegate void ViewCtlEvents_ViewSwitchEventHandler();
    /// <summary>
    /// ComEventInterface links this managed event interface to the source dispinterface
    /// ViewCtlEvents and to the provider type that performs the subscription plumbing. Each event
    /// here has the same name and parameter list as one method of ViewCtlEvents, and there are four
    /// of each.
    /// </summary>
    [ComEventInterface(typeof(ViewCtlEvents), typeof(ViewCtlEvents_EventProvider)), ComVisible(false)]
    public interface ViewCtlEvents_Event
    {
        event ViewCtlEvents_BeforeViewSwitchEventHandler BeforeViewSwitch;
        event ViewCtlEvents_ViewSwitchEventHandler ViewSwitch;
        event ViewCtlEvents_ActivateEventHandler Activate;
        event ViewCtlEvents_SelectionChangeEventHandler SelectionChange;
    }
    /// <summary>
    /// InterfaceIsIDispatch makes this a pure dispinterface, so the COM object invokes it through
    /// IDispatch::Invoke using the DispIds below. A sink that receives these calls is matched by
    /// id, not by method name or position.
    /// </summary>
    [ComImport, InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FDispatchable), Guid("BA4CF450-EE13-11D3-8C45-00C04F4C517C")]
    public interface ViewCtlEvents
    {
        /// <summary>
        /// Ids 4 and 5 are low, while Activate and SelectionChange use 0x414 (1044) and 0x40d
        /// (1037). The declaration order differs from numeric order, and only the ids determine
        /// which handler a callback reaches.
        /// </summary>
        [DispId(4), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void BeforeViewSwitch([In, MarshalAs(UnmanagedType.BStr)] string newView, [In] ref bool Cancel);
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(5)]
        void ViewSwitch();
        /// <summary>
        /// With PreserveSig the signature is used exactly as declared, so the runtime does not
        /// rewrite it into an HRESULT-returning form.
        /// </summary>
        [DispId(0x414), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Activate();
        [DispId(0x40d), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void SelectionChange();
    }
}
