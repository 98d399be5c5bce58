#pragma warning disable 1591
namespace OLXLib
{

    /// <summary>
    /// Helper class containg all event delegates of ViewCtlEvents event interface.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibType(
        System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    [System.Runtime.InteropServices.ClassInterface(
        System.Runtime.InteropServices.ClassInterfaceType.None)]
    public sealed class ViewCtlEvents_SinkHelper : OLXLib.ViewCtlEvents
    {

        /// <summary>
        /// A sink carries exactly one non-null delegate, set by the add method that created it. The
        /// other three stay null for the sink's whole life.
        /// </summary>
        public OLXLib.ViewCtlEvents_BeforeViewSwitchEventHandler
            m_BeforeViewSwitchDelegate;

        public OLXLib.ViewCtlEvents_ViewSwitchEventHandler
            m_ViewSwitchDelegate;

        public OLXLib.ViewCtlEvents_ActivateEventHandler
            m_ActivateDelegate;

        public OLXLib.ViewCtlEvents_SelectionChangeEventHandler
            m_SelectionChangeDelegate;

        /// <summary>
        /// Holds the cookie returned by Advise, which is needed for Unadvise. It stays 0 until
        /// Advise succeeds.
        /// </summary>
        public int m_dwCookie;

        public void BeforeViewSwitch(
            string newView,
            ref bool cancel)
        {
            // The control calls every advised sink for every event, so a sink registered for
            // another event also lands here; the null check makes that call a no-op.
            if (m_BeforeViewSwitchDelegate != null)
            {
                // cancel is passed by ref, so a handler that sets it true sends the cancellation
                // back to the control.
                m_BeforeViewSwitchDelegate(newView, ref cancel);
            }
        }

        public void ViewSwitch()
        {
            if (m_ViewSwitchDelegate != null)
            {
                m_ViewSwitchDelegate();
            }
        }

        public void Activate()
        {
            if (m_ActivateDelegate != null)
            {
                m_ActivateDelegate();
            }
        }

        public void SelectionChange()
        {
            if (m_SelectionChangeDelegate != null)
            {
                m_SelectionChangeDelegate();
            }
        }

        /// <summary>
        /// Only the provider creates sinks, and it does so once per registered handler.
        /// </summary>
        internal ViewCtlEvents_SinkHelper()
        {
            m_dwCookie = 0;
            m_BeforeViewSwitchDelegate = null;
            m_ViewSwitchDelegate = null;
            m_ActivateDelegate = null;
            m_SelectionChangeDelegate = null;
        }
    }

    /// <summary>
    /// Class handling COM connection point for ViewCtlEvents event interface.
    /// </summary>
    internal sealed partial class ViewCtlEvents_EventProvider :
        OLXLib.ViewCtlEvents_Event, System.IDisposable
    {

        private System.Runtime.InteropServices.ComTypes.IConnectionPointContainer
            m_ConnectionPointContainer;

        private System.Collections.ArrayList m_aEventSinkHelpers;

        private System.Runtime.InteropServices.ComTypes.IConnectionPoint
            m_ConnectionPoint;

        /// <summary>
        /// Called lazily from the first add, and again after the last handler is removed, because
        /// removal releases and clears the connection point.
        /// </summary>
        private void Init()
        {
            // This IID selects the event connection point on the container; FindConnectionPoint
            // takes it by ref as the COM signature requires.
            System.Guid tmpIID = typeof(OLXLib.ViewCtlEvents).GUID;
            m_ConnectionPointContainer.FindConnectionPoint(
                ref tmpIID, out m_ConnectionPoint);
            // A fresh list goes with the fresh connection point, so no cookie from an earlier
            // connection is ever unadvised on the new one.
            m_aEventSinkHelpers = new System.Collections.ArrayList();
        }

        /// <summary>
        /// Register BeforeViewSwitch event handler.
        /// </summary>
        /// <param name="handler">
        /// Event handler delegate.
        /// </param>
        public void add_BeforeViewSwitch(
            OLXLib.ViewCtlEvents_BeforeViewSwitchEventHandler handler)
        {
            // Every add and remove takes the lock on this same instance, so registration and the
            // lazy Init or teardown of the connection point never interleave.
            System.Threading.Monitor.Enter(this);
            try
            {
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                OLXLib.ViewCtlEvents_SinkHelper tmpSinkHelper =
                    new OLXLib.ViewCtlEvents_SinkHelper();
                // Advise runs before the sink is stored, so if it throws, nothing is added to the
                // list and no cookie is recorded.
                m_ConnectionPoint.Advise(tmpSinkHelper, out tmpSinkHelper.m_dwCookie);
                // The delegate is set only after Advise returns, so an event fired in between hits
                // the null check in the sink and is dropped.
                tmpSinkHelper.m_BeforeViewSwitchDelegate = handler;
                // Each registration gets its own sink and cookie. Adding the same handler twice
                // advises two sinks, and the handler then runs twice per event.
                m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Unregister BeforeViewSwitch event handler.
        /// </summary>
        /// <param name="handler">
        /// Event handler delegate.
        /// </param>
        public void remove_BeforeViewSwitch(
            OLXLib.ViewCtlEvents_BeforeViewSwitchEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // A null list means no handler is registered, so removing then does nothing and
                // throws nothing. An unknown handler also leaves everything unchanged.
                if (m_aEventSinkHelpers != null)
                {
                    int tmpCount = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < tmpCount; i++)
                    {
                        OLXLib.ViewCtlEvents_SinkHelper tmpSink =
                            (OLXLib.ViewCtlEvents_SinkHelper)m_aEventSinkHelpers[i];
                        // Delegate Equals compares target and method, so a new delegate built from
                        // the same method and target still matches. Only sinks carrying this
                        // event's delegate can match.
                        if (tmpSink.m_BeforeViewSwitchDelegate != null
                            && tmpSink.m_BeforeViewSwitchDelegate.Equals(handler))
                        {
                            // The sink leaves the list before Unadvise. If Unadvise throws, the
                            // sink is already gone and its cookie cannot be unadvised again from
                            // here.
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(tmpSink.m_dwCookie);
                            // tmpCount was taken before RemoveAt, so 1 means the list is now
                            // empty.
                            if (tmpCount == 1)
                            {
                                // The last sink is gone, so the connection point is released at
                                // once rather than waiting for the garbage collector.
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(
                                    m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                // A null list makes later removes return without work, and a null
                                // connection point makes the next add run Init again.
                                m_aEventSinkHelpers = null;
                            }
                            // Only the first match is removed; a handler added twice needs two
                            // removes. The break also matters because the list has shrunk and
                            // tmpCount no longer bounds it.
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Register ViewSwitch event handler.
        /// </summary>
        /// <param name="handler">
        /// Event handler delegate.
        /// </param>
        public void add_ViewSwitch(
            OLXLib.ViewCtlEvents_ViewSwitchEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // Same sequence as add_BeforeViewSwitch; only the delegate field assigned below
                // differs.
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                OLXLib.ViewCtlEvents_SinkHelper tmpSinkHelper =
                    new OLXLib.ViewCtlEvents_SinkHelper();
                m_ConnectionPoint.Advise(tmpSinkHelper, out tmpSinkHelper.m_dwCookie);
                tmpSinkHelper.m_ViewSwitchDelegate = handler;
                m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Unregister ViewSwitch event handler.
        /// </summary>
        /// <param name="handler">
        /// Event handler delegate.
        /// </param>
        public void remove_ViewSwitch(
            OLXLib.ViewCtlEvents_ViewSwitchEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // Same matching and teardown as remove_BeforeViewSwitch, keyed on
                // m_ViewSwitchDelegate.
                if (m_aEventSinkHelpers != null)
                {
                    int tmpCount = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < tmpCount; i++)
                    {
                        OLXLib.ViewCtlEvents_SinkHelper tmpSink =
                            (OLXLib.ViewCtlEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if (tmpSink.m_ViewSwitchDelegate != null
                            && tmpSink.m_ViewSwitchDelegate.Equals(handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(tmpSink.m_dwCookie);
                            // As before, this checks the count taken before the removal, so 1
                            // means the last sink of any event is gone.
                            if (tmpCount == 1)
                            {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(
                                    m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Register Activate event handler.
        /// </summary>
        /// <param name="handler">
        /// Event handler delegate.
        /// </param>
        public void add_Activate(
            OLXLib.ViewCtlEvents_ActivateEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // Same sequence as add_BeforeViewSwitch; all four events share one connection
                // point and one sink list.
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                OLXLib.ViewCtlEvents_SinkHelper tmpSinkHelper =
                    new OLXLib.ViewCtlEvents_SinkHelper();
                m_ConnectionPoint.Advise(tmpSinkHelper, out tmpSinkHelper.m_dwCookie);
                tmpSinkHelper.m_ActivateDelegate = handler;
                m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Unregister Activate event handler.
        /// </summary>
        /// <param name="handler">
        /// Event handler delegate.
        /// </param>
        public void remove_Activate(
            OLXLib.ViewCtlEvents_ActivateEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // Same matching and teardown as remove_BeforeViewSwitch, keyed on
                // m_ActivateDelegate.
                if (m_aEventSinkHelpers != null)
                {
                    int tmpCount = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < tmpCount; i++)
                    {
                        OLXLib.ViewCtlEvents_SinkHelper tmpSink =
                            (OLXLib.ViewCtlEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if (tmpSink.m_ActivateDelegate != null
                            && tmpSink.m_ActivateDelegate.Equals(handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(tmpSink.m_dwCookie);
                            if (tmpCount == 1)
                            {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(
                                    m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Register SelectionChange event handler.
        /// </summary>
        /// <param name="handler">
        /// Event handler delegate.
        /// </param>
        public void add_SelectionChange(
            OLXLib.ViewCtlEvents_SelectionChangeEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // Same sequence as add_BeforeViewSwitch, storing the SelectionChange delegate.
                if (m_ConnectionPoint == null)
                {
                    Init();
                }
                OLXLib.ViewCtlEvents_SinkHelper tmpSinkHelper =
                    new OLXLib.ViewCtlEvents_SinkHelper();
                m_ConnectionPoint.Advise(tmpSinkHelper, out tmpSinkHelper.m_dwCookie);
                tmpSinkHelper.m_SelectionChangeDelegate = handler;
                m_aEventSinkHelpers.Add(tmpSinkHelper);
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        /// <summary>
        /// Unregister SelectionChange event handler.
        /// </summary>
        /// <param name="handler">
        /// Event handler delegate.
        /// </param>
        public void remove_SelectionChange(
            OLXLib.ViewCtlEvents_SelectionChangeEventHandler handler)
        {
            System.Threading.Monitor.Enter(this);
            try
            {
                // Same matching and teardown as remove_BeforeViewSwitch, keyed on
                // m_SelectionChangeDelegate.
                if (m_aEventSinkHelpers != null)
                {
                    int tmpCount = m_aEventSinkHelpers.Count;
                    for (int i = 0; i < tmpCount; i++)
                    {
                        OLXLib.ViewCtlEvents_SinkHelper tmpSink =
                            (OLXLib.ViewCtlEvents_SinkHelper)m_aEventSinkHelpers[i];
                        if (tmpSink.m_SelectionChangeDelegate != null
                            && tmpSink.m_SelectionChangeDelegate.Equals(handler))
                        {
                            m_aEventSinkHelpers.RemoveAt(i);
                            m_ConnectionPoint.Unadvise(tmpSink.m_dwCookie);
                            // The count includes sinks for every event, so the connection point is
                            // released only when no handler of any kind remains.
                            if (tmpCount == 1)
                            {
                                System.Runtime.InteropServices.Marshal.ReleaseComObject(
                                    m_ConnectionPoint);
                                m_ConnectionPoint = null;
                                m_aEventSinkHelpers = null;
                            }
                            break;
                        }
                    }
                }
            }
            finally
            {
                System.Threading.Monitor.Exit(this);
            }
        }

        event OLXLib.ViewCtlEvents_BeforeViewSwitchEventHandler OLXLib.ViewCtlEvents_Event.BeforeViewSwitch
        {
            add { add_BeforeViewSwitch(value); }
            remove { remove_BeforeViewSwitch(value); }
        }

        event OLXLib.ViewCtlEvents_ViewSwitchEventHandler OLXLib.ViewCtlEvents_Event.ViewSwitch
        {
            add { add_ViewSwitch(value); }
            remove { remove_ViewSwitch(value); }
        }

        event OLXLib.ViewCtlEvents_ActivateEventHandler OLXLib.ViewCtlEvents_Event.Activate
        {
            add { add_Activate(value); }
            remove { remove_Activate(value); }
        }

        event OLXLib.ViewCtlEvents_SelectionChangeEventHandler OLXLib.ViewCtlEvents_Event.SelectionChange
        {
            add { add_SelectionChange(value); }
            remove { remove_SelectionChange(value); }
        }

        /// <summary>
        /// The connection point is not looked up here; that waits for the first handler to be
        /// added.
        /// </summary>
        public ViewCtlEvents_EventProvider(object eventSource)
        {
            // The cast throws InvalidCastException if eventSource does not implement
            // IConnectionPointContainer.
            m_ConnectionPointContainer = (System.Runtime.InteropServices.ComTypes.IConnectionPointContainer)(eventSource);
        }

        public void Dispose()
        {
            // Reflection reaches the protected Finalize. Invoke dispatches virtually, so an
            // override on this object runs.
            typeof(object).GetMethod("Finalize",
                System.Reflection.BindingFlags.Instance | System.Reflection.BindingFlags.NonPublic)
                .Invoke(this, null);
            // The finalizer has just been run by hand, so it is suppressed to keep the garbage
            // collector from running it a second time.
            System.GC.SuppressFinalize(this);
        }
    }

    /// <summary>
    /// Defines values that determine what action is to be taken
    //  when the Refresh method is applied.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibType(
        System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    public enum FIELDREGISTRY_REFRESHOPTIONS
    {

        fro_Forms = 0,

        fro_Fields = 1,

        fro_View = 2,
    }

    /// <summary>
    /// These constants are synonyms for the identically-named constants
    /// that belong to the FIELDREGISTRY_REFRESHOPTIONS enumeration.
    /// </summary>
    [System.Runtime.InteropServices.TypeLibType(
        System.Runtime.InteropServices.TypeLibTypeFlags.FHidden)]
    public enum FR_REFRESHOPTIONS
    {

        /// <summary>
        /// Values must stay equal to FIELDREGISTRY_REFRESHOPTIONS, since RefreshFieldRegistry sends
        /// them to the control as plain numbers.
        /// </summary>
        fro_Forms = 0,

        fro_Fields = 1,

        fro_View = 2,
    }

    /// <summary>
    /// For a ComImport interface, declaration order fixes the vtable slots. Members must keep this
    /// order and these dispatch IDs, and ObjectModelCtlClass declares them in the same order.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.TypeLibType(
        System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable
        | System.Runtime.InteropServices.TypeLibTypeFlags.FDual)]
    [System.Runtime.InteropServices.Guid("00067276-0000-0000-C000-000000000046")]
    public interface IObjectModelAccess
    {

        /// <summary>
        /// Writes the preference to the user's .pst file.
        /// </summary>
        [System.Runtime.InteropServices.DispId(2)]
        void SetPref(
            [System.Runtime.InteropServices.In()]
            [System.Runtime.InteropServices.MarshalAs(
                System.Runtime.InteropServices.UnmanagedType.BStr)]
            string szname,
            [System.Runtime.InteropServices.In()]
            [System.Runtime.InteropServices.MarshalAs(
                System.Runtime.InteropServices.UnmanagedType.BStr)]
            string szvalue);

        /// <summary>
        /// Retrieves the preference from the user's .pst file.
        /// </summary>
        [System.Runtime.InteropServices.DispId(3)]
        [return: System.Runtime.InteropServices.MarshalAs(
            System.Runtime.InteropServices.UnmanagedType.BStr)]
        string GetPref(
            [System.Runtime.InteropServices.In()]
            [System.Runtime.InteropServices.MarshalAs(
                System.Runtime.InteropServices.UnmanagedType.BStr)]
            string szname);

        /// <summary>
        /// Deletes all preferences from the user's .pst file.
        /// </summary>
        [System.Runtime.InteropServices.DispId(4)]
        void DeletePrefs();

        /// <summary>
        /// Enables in-process Outlook optimizations, which lets
        /// you fully use the methods and properties of the Environment object.
        /// </summary>
        [System.Runtime.InteropServices.DispId(6)]
        void EnableInProcOptimizations();

        /// <summary>
        /// Opens the Find Contact dialog box.
        /// </summary>
        [System.Runtime.InteropServices.DispId(7)]
        void FindPerson(
            [System.Runtime.InteropServices.In()]
            [System.Runtime.InteropServices.MarshalAs(
                System.Runtime.InteropServices.UnmanagedType.BStr)]
            string bstrName);
        
        /// <summary>
        /// Gets the date.
        /// </summary>
        [System.Runtime.InteropServices.DispId(8)]
        [return: System.Runtime.InteropServices.MarshalAs(
         System.Runtime.InteropServices.UnmanagedType.BStr)]
        string GetDate();
        
        /// <summary>
        /// Dispatch ID 9 must match PickEmailFolders on ObjectModelCtlClass.
        /// </summary>
        [System.Runtime.InteropServices.DispId(9)]
        void PickEmailFolders();
    }

    /// <summary>
    /// object model interface.
    // See the Outlook Today pages for usage.
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.Guid("00067274-0000-0000-C000-000000000046")]
    [System.Runtime.InteropServices.TypeLibType(
        System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable
        | System.Runtime.InteropServices.TypeLibTypeFlags.FDual)]
    public interface IViewCtl
    {

        /// <summary>
        /// Opens the selected message in Outlook.
        /// </summary>
        [System.Runtime.InteropServices.DispId(8)]
        void Open();

        /// <summary>
        /// Opens the selected message with the Reply tool open for the sender.
        /// </summary>
        [System.Runtime.InteropServices.DispId(9)]
        void Reply();

        /// <summary>
        /// Opens the selected message with the Reply All tool open for the sender and all recipients.
        /// </summary>
        [System.Runtime.InteropServices.DispId(10)]
        void ReplyAll();

        /// <summary>
        /// Opens the selected message with the Forward tool open.
        /// </summary>
        [System.Runtime.InteropServices.DispId(11)]
        void Forward();

        /// <summary>
        /// Opens the message window with the selected message and the reply form it was sent from.
        /// </summary>
        [System.Runtime.InteropServices.DispId(12)]
        void ReplyInFolder();

        /// <summary>
        /// Creates a new Microsoft Outlook item of the default type for the current folder.
        /// </summary>
        [System.Runtime.InteropServices.DispId(13)]
        void NewDefaultItem();

        /// <summary>
        /// Creates a new new Microsoft Office document and opens the appropriate Microsoft Office application in which to create the document.
        /// </summary>
        [System.Runtime.InteropServices.DispId(14)]
        void NewOfficeDocument();

        /// <summary>
        /// Saves the selected message to a location on your hard disk or a network drive.
        /// </summary>
        [System.Runtime.InteropServices.DispId(15)]
        void SaveAs();

        /// <summary>
        /// Prints the selected message using the print style and settings for the active view.
        /// </summary>
        [System.Runtime.InteropServices.DispId(16)]
        void PrintItem();

        /// <summary>
        /// Opens the Flag Message dialog box for you to flag the selected message for follow up.
        /// </summary>
        [System.Runtime.InteropServices.DispId(17)]
        void FlagItem();

        /// <summary>
        /// Downloads all new messages and posts, and sends all messages in the Outbox.
        /// </summary>
        [System.Runtime.InteropServices.DispId(18)]
        void ForceUpdate();

        /// <summary>
        /// Opens the Options dialog box with the Categories sheet displayed.
        /// </summary>
        [System.Runtime.InteropServices.DispId(19)]
        void Categories();

        /// <summary>
        /// Marks all messages in the selected folder as read.
        /// </summary>
        [System.Runtime.InteropServices.DispId(20)]
        void MarkAllAsRead();

        /// <summary>
        /// Displays all appointments and events occurring in the current day.
        /// </summary>
        [System.Runtime.InteropServices.DispId(21)]
        void GoToToday();

        /// <summary>
        /// Deletes the selected messages and moves them to the Deleted Items folder.
        /// </summary>
        [System.Runtime.InteropServices.DispId(22)]
        void Delete();

        /// <summary>
        /// Opens the Advanced Find dialog box.
        /// </summary>
        [System.Runtime.InteropServices.DispId(23)]
        void AdvancedFind();

        /// <summary>
        /// Opens the Address Book dialog box.
        /// </summary>
        [System.Runtime.InteropServices.DispId(24)]
        void AddressBook();

        /// <summary>
        /// Moves the selected messages to any folder in the mail store.
        /// </summary>
        [System.Runtime.InteropServices.DispId(25)]
        void MoveItem();

        /// <summary>
        /// Creates a new custom Microsoft Outlook form if the current folder has a custom default form.
        /// </summary>
        [System.Runtime.InteropServices.DispId(26)]
        void NewForm();

        /// <summary>
        /// Creates a new Microsoft Outlook message.
        /// </summary>
        [System.Runtime.InteropServices.DispId(27)]
        void NewMessage();

        /// <summary>
        /// Creates a new post in the current folder.
        /// </summary>
        [System.Runtime.InteropServices.DispId(28)]
        void NewPost();

        /// <summary>
        /// Creates a new Microsoft Outlook appointment.
        /// </summary>
        [System.Runtime.InteropServices.DispId(29)]
        void NewAppointment();

        /// <summary>
        /// Creates a new Microsoft Outlook meeting request.
        /// </summary>
        [System.Runtime.InteropServices.DispId(30)]
        void NewMeetingRequest();

        /// <summary>
        /// Creates a new Microsoft Outlook task in the current folder.
        /// </summary>
        [System.Runtime.InteropServices.DispId(31)]
        void NewTask();

        /// <summary>
        /// Creates a new Microsoft Outlook task request.
        /// </summary>
        [System.Runtime.InteropServices.DispId(32)]
        void NewTaskRequest();

        /// <summary>
        /// Creates a new Microsoft Outlook contact in the current folder.
        /// </summary>
        [System.Runtime.InteropServices.DispId(33)]
        void NewContact();

        /// <summary>
        /// Creates a new Journal entry in the current folder.
        /// </summary>
        [System.Runtime.InteropServices.DispId(34)]
        void NewJournalEntry();

        /// <summary>
        /// Opens the Customize View dialog box.
        /// </summary>
        [System.Runtime.InteropServices.DispId(35)]
        void CustomizeView();

        /// <summary>
        /// Opens the Sort dialog box.
        /// </summary>
        [System.Runtime.InteropServices.DispId(36)]
        void Sort();

        /// <summary>
        /// Opens the Group By dialog box.
        /// </summary>
        [System.Runtime.InteropServices.DispId(37)]
        void GroupBy();

        /// <summary>
        /// Opens the Select Fields dialog box.
        /// </summary>
        [System.Runtime.InteropServices.DispId(38)]
        void ShowFields();

        /// <summary>
        /// Closes all groups in the current view.
        /// </summary>
        [System.Runtime.InteropServices.DispId(39)]
        void CollapseAllGroups();

        /// <summary>
        /// Opens all groups in the current view.
        /// </summary>
        [System.Runtime.InteropServices.DispId(40)]
        void ExpandAllGroups();

        /// <summary>
        /// Closes the selected group in the active view.
        /// </summary>
        [System.Runtime.InteropServices.DispId(41)]
        void CollapseGroup();

        /// <summary>
        /// Opens the selected group in the active view.
        /// </summary>
        [System.Runtime.InteropServices.DispId(42)]
        void ExpandGroup();

        /// <summary>
        /// Discovers the search folders in the selected public folder.
        /// </summary>
        [System.Runtime.InteropServices.DispId(43)]
        void AddToPFFavorites();

        /// <summary>
        /// Downloads new items from the server for the active folder.
        /// </summary>
        [System.Runtime.InteropServices.DispId(44)]
        void SynchFolder();

        /// <summary>
        /// Sends messages in the Outbox and downloads new messages in your mail accounts in that profile.
        /// </summary>
        [System.Runtime.InteropServices.DispId(45)]
        void SendAndReceive();

        /// <summary>
        /// Marks the appointment as read.
        /// </summary>
        [System.Runtime.InteropServices.DispId(46)]
        void MarkAsRead();

        /// <summary>
        /// Marks the appointment as unread.
        /// </summary>
        [System.Runtime.InteropServices.DispId(47)]
        void MarkAsUnread();

        /// <summary>
        /// Opens specified default folder in the calendar of another user.
        /// </summary>
        [System.Runtime.InteropServices.DispId(48)]
        void OpenSharedDefaultFolder(
            [System.Runtime.InteropServices.In()]
            [System.Runtime.InteropServices.MarshalAs(
                System.Runtime.InteropServices.UnmanagedType.BStr)]
            string bstrRecipient,
            [System.Runtime.InteropServices.In()]
            OlxDefaultFolders FolderType);

        /// <summary>
        /// Creates a new Notes.
        /// </summary>
        [System.Runtime.InteropServices.DispId(49)]
        void NewNote();

        /// <summary>
        /// Creates a new dist list.
        /// </summary>
        [System.Runtime.InteropServices.DispId(50)]
        void NewDistributionList();

        /// <summary>
        /// must be called after the new mimesg dialog box has been created.
        /// </summary>
        [System.Runtime.InteropServices.DispId(51)]
        [System.Runtime.InteropServices.TypeLibFunc(
            System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void AddressMessage(
            [System.Runtime.InteropServices.In()]
            [System.Runtime.InteropServices.MarshalAs(
                System.Runtime.InteropServices.UnmanagedType.IDispatch)]
            object pdispContainer);

        /// <summary>
        /// must be called after the new mimemt dialog box has been created.
        /// </summary>
        [System.Runtime.InteropServices.DispId(52)]
        [System.Runtime.InteropServices.TypeLibFunc(
            System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void AddressMeeting(
            [System.Runtime.InteropServices.In()]
            [System.Runtime.InteropServices.MarshalAs(
                System.Runtime.InteropServices.UnmanagedType.IDispatch)]
            object pdispContainer);

        /// <summary>
        /// Declaration order sets the vtable slot here too, so members stay in place even where
        /// dispatch IDs skip a number.
        /// </summary>
        [System.Runtime.InteropServices.DispId(54)] 
        [System.Runtime.InteropServices.TypeLibFunc(
            System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void SaveView(
            [System.Runtime.InteropServices.In()]
            [System.Runtime.InteropServices.MarshalAs(
                System.Runtime.InteropServices.UnmanagedType.BStr)]
            string ViewName);

        /// <summary>
        /// The attribute order on a member does not matter; the dispatch ID and the member's
        /// position do.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFunc(
            System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [System.Runtime.InteropServices.DispId(55)]
        void SetDesignMode();

        /// <summary>
        /// Goes to the specified date. Use this to jump to a specific date.
        /// </summary>
        [System.Runtime.InteropServices.DispId(60)]
        void GoToDate(
            [System.Runtime.InteropServices.In()]
            [System.Runtime.InteropServices.MarshalAs(
                System.Runtime.InteropServices.UnmanagedType.BStr)] string newDate);

        /// <summary>
        /// Causes the field registry to be reevaluated. Useful for refreshing the field registry if a folder has been moved.
        /// </summary>
        [System.Runtime.InteropServices.DispId(66)] 
        [System.Runtime.InteropServices.TypeLibFunc(
            System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void RefreshFieldRegistry(
            [System.Runtime.InteropServices.In()]
            [System.Runtime.InteropServices.ComAliasName("OLXLib.FR_REFRESHOPTIONS")]
            FR_REFRESHOPTIONS fro);

        /// <summary>
        /// Calls Outlook's activate javascript event for the Outlook Today control.
        /// See the Outlook Today pages for documentation on using Outlook Today.
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFunc(
            System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        [System.Runtime.InteropServices.DispId(61441)]
        void ExplorerActivate();
        
        /// <summary>
        /// Calls Outlook's selectionchange javascript event for the Outlook Today control.
        /// See the Outlook Today pages for documentation on using Outlook Today.
        /// </summary>
        [System.Runtime.InteropServices.DispId(61447)]  
        [System.Runtime.InteropServices.TypeLibFunc(
            System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void ExplorerSelectionChange();
     
        /// <summary>
        /// Calls Outlook's viewswitch javascript event for the Outlook Today control..
        /// See the Outlook Today pages for documentation on using Outlook Today.s
        /// </summary>
        [System.Runtime.InteropServices.TypeLibFunc(
            System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)] 
        [System.Runtime.InteropServices.DispId(61444)]
        void ExplorerViewSwitch();
        
        /// <summary>
        /// Calls Outlook's beforeviewswitch javascript event for the Outlook Today control.
        /// See the Outlook Today pages for documentation on using Outlook Today.
        /// </summary>
        [System.Runtime.InteropServices.DispId(61445)]
        [System.Runtime.InteropServices.TypeLibFunc(
            System.Runtime.InteropServices.TypeLibFuncFlags.FHidden)]
        void ExplorerBeforeViewSwitch(
            [System.Runtime.InteropServices.In()] 
            [System.Runtime.InteropServices.MarshalAs(
                System.Runtime.InteropServices.UnmanagedType.BStr)] 
            string bStrNewView,
            ref bool pVarCancel);
    }

    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.Guid("00067276-0000-0000-C000-000000000046")]
    [System.Runtime.InteropServices.CoClass(typeof(OLXLib.ObjectModelCtlClass))]
    public interface ObjectModelCtl : OLXLib.IObjectModelAccess
    {
    }

    /// <summary>
    /// object model coclass
    /// </summary>
    [System.Runtime.InteropServices.ComImport()]
    [System.Runtime.InteropServices.ClassInterface(
        System.Runtime.InteropServices.ClassInterfaceType.None)]
    [System.Runtime.InteropServices.Guid("0006F069-0000-0000-C000-000000000046")]
    [System.Runtime.InteropServices.TypeLibType(
        System.Runtime.InteropServices.TypeLibTypeFlags.FCanCreate)]
    public class ObjectModelCtlClass : OLXLib.IObjectModelAccess,
        OLXLib.ObjectModelCtl
    {

        /// <summary>
        /// Writes the preference to the user's .pst file.
        /// </summary>
        [System.Runtime.InteropServices.DispId(2)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void SetPref(
            [System.Runtime.InteropServices.In()]
            [System.Runtime.InteropServices.MarshalAs(
                System.Runtime.InteropServices.UnmanagedType.BStr)]
            string szname,
            [System.Runtime.InteropServices.In()]
            [System.Runtime.InteropServices.MarshalAs(
                System.Runtime.InteropServices.UnmanagedType.BStr)]
            string szvalue);

        /// <summary>
        /// Retrieves the preference from the user's .pst file.
        /// </summary>
        [System.Runtime.InteropServices.DispId(3)]
        [return: System.Runtime.InteropServices.MarshalAs(
            System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern string GetPref(
            [System.Runtime.InteropServices.In()]
            [System.Runtime.InteropServices.MarshalAs(
                System.Runtime.InteropServices.UnmanagedType.BStr)]
            string szname);

        /// <summary>
        /// Deletes all preferences from the user's .pst file.
        /// </summary>
        [System.Runtime.InteropServices.DispId(4)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void DeletePrefs();

        /// <summary>
        /// Enables in-process Outlook optimizations, which lets
        /// you fully use the methods and properties of the Environment object.
        /// </summary>
        [System.Runtime.InteropServices.DispId(6)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void EnableInProcOptimizations();

        /// <summary>
        /// Opens the Find Contact dialog box.
        /// </summary>
        [System.Runtime.InteropServices.DispId(7)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void FindPerson(
            [System.Runtime.InteropServices.In()]
            [System.Runtime.InteropServices.MarshalAs(
                System.Runtime.InteropServices.UnmanagedType.BStr)]
            string bstrName);
        
        /// <summary>
        /// Gets the date.
        /// </summary>
        [System.Runtime.InteropServices.DispId(8)]
        [return: System.Runtime.InteropServices.MarshalAs(
         System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern string GetDate();

        /// <summary>
        /// InternalCall extern members have no managed body. The runtime routes each call to the
        /// COM object by its dispatch ID or slot.
        /// </summary>
        [System.Runtime.InteropServices.DispId(9)]
        [System.Runtime.CompilerServices.MethodImpl(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        public virtual extern void PickEmailFolders();
    }

    /// <summary>
    /// These values go to the control as FolderType in OpenSharedDefaultFolder. The numbers are not
    /// contiguous and must not be renumbered.
    /// </summary>
    public enum OlxDefaultFolders
    {

        olxFolderDeletedItems = 3,

        olxFolderOutbox = 4,

        olxFolderSentMail = 5,

        olxFolderInbox = 6,

        olxFolderCalendar = 9,

        olxFolderContacts = 10,

        olxFolderJournal = 11,

        olxFolderNotes = 12,

        olxFolderTasks = 13,

        olxFolderDrafts = 16,
    }

    #pragma warning restore 1591
}
