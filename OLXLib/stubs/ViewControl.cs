// Stand-in for the mail client's view control, a COM server that these machines lack (no host, no COM).
// A plain managed object: it keeps the commands that it receives and the preferences that it is given,
// and raises its events to the sinks that its connection point advised.
using System;
using System.Collections.Generic;
using System.Linq;

namespace OLXLib.Stubs
{
    /// <summary>
    /// Keeps three separate records: every command call as text in Commands, preferences in a
    /// dictionary, and advised event sinks keyed by cookie. The four Explorer methods record a
    /// command and then raise an event to each sink, while the preference methods and GetDate only
    /// read or change state and record nothing.
    /// </summary>
    public class ViewControl : IViewCtl, IObjectModelAccess
    {
        /// <summary>
        /// Every command received, in order, as its name and arguments: "SaveView(Mine)".
        /// </summary>
        public readonly List<string> Commands = new List<string>();

        /// <summary>
        /// How often a connection point for the control's events has been looked up.
        /// </summary>
        public int ConnectionPointsFound;

        /// <summary>
        /// Keys use the default comparer, so "Font" and "font" are two different preferences.
        /// </summary>
        private readonly Dictionary<string, string> prefs = new Dictionary<string, string>();
        /// <summary>
        /// Each Advise call adds its own entry, so the same sink object advised twice is raised
        /// twice and needs two Unadvise calls.
        /// </summary>
        private readonly Dictionary<int, ViewCtlEvents> sinks = new Dictionary<int, ViewCtlEvents>();
        /// <summary>
        /// Advise increments this before use, so the first cookie is 1 and 0 is never handed out.
        /// Cookies are not reused after Unadvise.
        /// </summary>
        private int lastCookie;
        /// <summary>
        /// Holds today's date in the current culture's short format until GoToDate replaces it with
        /// whatever string it is given.
        /// </summary>
        private string date = DateTime.Today.ToShortDateString();

        public int AdvisedSinks => sinks.Count;

        /// <summary>
        /// string.Join calls ToString on each argument, so an enum shows its member name and a
        /// plain object shows its type name. A null argument shows as empty. For example,
        /// SaveView("Mine") gives "SaveView(Mine)" and Open gives "Open()".
        /// </summary>
        private void Command(string name, params object[] arguments) =>
            Commands.Add(name + "(" + string.Join(", ", arguments) + ")");

        // A copy of the sinks, as a handler may remove itself while the event is raised.
        private ViewCtlEvents[] Sinks() => sinks.Values.ToArray();

        /// <summary>
        /// These commands only append to Commands, so the list order is exactly the call order.
        /// </summary>
        public void Open() => Command(nameof(Open));
        public void Reply() => Command(nameof(Reply));
        public void ReplyAll() => Command(nameof(ReplyAll));
        public void Forward() => Command(nameof(Forward));
        public void ReplyInFolder() => Command(nameof(ReplyInFolder));
        public void NewDefaultItem() => Command(nameof(NewDefaultItem));
        public void NewOfficeDocument() => Command(nameof(NewOfficeDocument));
        public void SaveAs() => Command(nameof(SaveAs));
        public void PrintItem() => Command(nameof(PrintItem));
        public void FlagItem() => Command(nameof(FlagItem));
        public void ForceUpdate() => Command(nameof(ForceUpdate));
        public void Categories() => Command(nameof(Categories));
        public void MarkAllAsRead() => Command(nameof(MarkAllAsRead));
        public void GoToToday() => Command(nameof(GoToToday));
        public void Delete() => Command(nameof(Delete));
        public void AdvancedFind() => Command(nameof(AdvancedFind));
        public void AddressBook() => Command(nameof(AddressBook));
        public void MoveItem() => Command(nameof(MoveItem));
        public void NewForm() => Command(nameof(NewForm));
        public void NewMessage() => Command(nameof(NewMessage));
        public void NewPost() => Command(nameof(NewPost));
        public void NewAppointment() => Command(nameof(NewAppointment));
        public void NewMeetingRequest() => Command(nameof(NewMeetingRequest));
        public void NewTask() => Command(nameof(NewTask));
        public void NewTaskRequest() => Command(nameof(NewTaskRequest));
        public void NewContact() => Command(nameof(NewContact));
        public void NewJournalEntry() => Command(nameof(NewJournalEntry));
        public void CustomizeView() => Command(nameof(CustomizeView));
        public void Sort() => Command(nameof(Sort));
        public void GroupBy() => Command(nameof(GroupBy));
        public void ShowFields() => Command(nameof(ShowFields));
        public void CollapseAllGroups() => Command(nameof(CollapseAllGroups));
        public void ExpandAllGroups() => Command(nameof(ExpandAllGroups));
        public void CollapseGroup() => Command(nameof(CollapseGroup));
        public void ExpandGroup() => Command(nameof(ExpandGroup));
        public void AddToPFFavorites() => Command(nameof(AddToPFFavorites));
        public void SynchFolder() => Command(nameof(SynchFolder));
        public void SendAndReceive() => Command(nameof(SendAndReceive));
        public void MarkAsRead() => Command(nameof(MarkAsRead));
        public void MarkAsUnread() => Command(nameof(MarkAsUnread));
        /// <summary>
        /// The enum is recorded by name, so ("alice", olxFolderTasks) becomes
        /// "OpenSharedDefaultFolder(alice, olxFolderTasks)".
        /// </summary>
        public void OpenSharedDefaultFolder(string bstrRecipient, OlxDefaultFolders FolderType) => Command(nameof(OpenSharedDefaultFolder), bstrRecipient, FolderType);
        public void NewNote() => Command(nameof(NewNote));
        public void NewDistributionList() => Command(nameof(NewDistributionList));
        public void AddressMessage(object pdispContainer) => Command(nameof(AddressMessage), pdispContainer);
        public void AddressMeeting(object pdispContainer) => Command(nameof(AddressMeeting), pdispContainer);
        public void SaveView(string ViewName) => Command(nameof(SaveView), ViewName);
        public void SetDesignMode() => Command(nameof(SetDesignMode));

        public void GoToDate(string newDate)
        {
            Command(nameof(GoToDate), newDate);
            // The string is stored without parsing, and GetDate returns it unchanged, for example
            // "2026-12-24".
            date = newDate;
        }

        public void RefreshFieldRegistry(FR_REFRESHOPTIONS fro) => Command(nameof(RefreshFieldRegistry), fro);

        public void ExplorerActivate()
        {
            Command(nameof(ExplorerActivate));
            // The command is recorded before any sink runs. If a sink throws, the sinks after it
            // are not raised, but the command stays recorded.
            foreach (ViewCtlEvents sink in Sinks()) sink.Activate();
        }

        public void ExplorerSelectionChange()
        {
            Command(nameof(ExplorerSelectionChange));
            foreach (ViewCtlEvents sink in Sinks()) sink.SelectionChange();
        }

        public void ExplorerViewSwitch()
        {
            Command(nameof(ExplorerViewSwitch));
            foreach (ViewCtlEvents sink in Sinks()) sink.ViewSwitch();
        }

        public void ExplorerBeforeViewSwitch(string bStrNewView, ref bool pVarCancel)
        {
            Command(nameof(ExplorerBeforeViewSwitch), bStrNewView);
            // The same cancel variable passes through each sink in turn, so each sink sees the
            // value the previous one left and the last write wins. A later sink can set it back to
            // false. Only the view name, not the cancel value, goes into Commands.
            foreach (ViewCtlEvents sink in Sinks()) sink.BeforeViewSwitch(bStrNewView, ref pVarCancel);
        }

        /// <summary>
        /// An existing key is overwritten. A null name throws ArgumentNullException from the
        /// dictionary.
        /// </summary>
        public void SetPref(string szname, string szvalue) => prefs[szname] = szvalue;

        public string GetPref(string szname)
        {
            // TryGetValue leaves value at null for an unknown key, so a missing preference reads
            // as null.
            prefs.TryGetValue(szname, out string value);
            return value;
        }

        /// <summary>
        /// Removes every preference at once.
        /// </summary>
        public void DeletePrefs() => prefs.Clear();

        public void EnableInProcOptimizations() => Command(nameof(EnableInProcOptimizations));

        public void FindPerson(string bstrName) => Command(nameof(FindPerson), bstrName);

        public string GetDate() => date;

        public void PickEmailFolders() => Command(nameof(PickEmailFolders));

        internal int Advise(object sink)
        {
            // ++lastCookie runs before the cast. If the object is not a ViewCtlEvents, the cast
            // throws and that cookie number is skipped.
            sinks.Add(++lastCookie, (ViewCtlEvents)sink);
            return lastCookie;
        }

        /// <summary>
        /// An unknown or already removed cookie changes nothing.
        /// </summary>
        internal void Unadvise(int cookie) => sinks.Remove(cookie);
    }
}
