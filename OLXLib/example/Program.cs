/*
 * Drives a view control by sending commands, then simulates a view switch through event handlers,
 * and finally stores and clears a preference, printing each result. The view and the object model
 * are both built over one ViewControl instance, and the program prints its Commands and
 * AdvisedSinks.
 */
using System;
using OLXLib;
using OLXLib.Stubs;

// Creates the view control over the stand-in in stubs/, sends it commands, handles a view switch and
// keeps a preference, printing what happened.
static class Program
{
    static void Main()
    {
        var control = new ViewControl();
        ViewCtl view = StandInViewCtl.Create(control);
        view.Open();
        view.OpenSharedDefaultFolder("alice@example.org", OlxDefaultFolders.olxFolderCalendar);
        view.GoToDate("2026-12-24");
        view.SaveView("Holidays");
        Console.WriteLine("The control received: " + string.Join(", ", control.Commands));

        // The handlers are kept in variables so the same delegate instances can be passed to the
        // later removals.
        var events = ComEvents.Provider<ViewCtlEvents_Event>(view);
        ViewCtlEvents_BeforeViewSwitchEventHandler before = (string newView, ref bool cancel) =>
        {
            // Only "Tasks" is cancelled. In the loop, "Tasks" therefore skips ExplorerViewSwitch,
            // and "Inbox" goes on to it.
            cancel = newView == "Tasks";
            Console.WriteLine("Before switching to " + newView + (cancel ? ": cancelled" : ": allowed"));
        };
        ViewCtlEvents_ViewSwitchEventHandler switched = () => Console.WriteLine("View switched");
        events.BeforeViewSwitch += before;
        events.ViewSwitch += switched;
        foreach (string newView in new[] { "Tasks", "Inbox" })
        {
            // Resetting cancel on each pass keeps one view's cancellation from carrying over to
            // the next.
            bool cancel = false;
            view.ExplorerBeforeViewSwitch(newView, ref cancel);
            if (!cancel)
            {
                view.ExplorerViewSwitch();
            }
        }
        events.BeforeViewSwitch -= before;
        events.ViewSwitch -= switched;
        Console.WriteLine("Sinks left after removing the handlers: " + control.AdvisedSinks);

        ObjectModelCtl model = StandInObjectModelCtl.Create(control);
        model.SetPref("signature", "Regards");
        Console.WriteLine("Preference signature: " + model.GetPref("signature"));
        model.DeletePrefs();
        // The ?? prints "(none)" when GetPref returns null.
        Console.WriteLine("After DeletePrefs: " + (model.GetPref("signature") ?? "(none)"));
        Console.WriteLine("Date: " + model.GetDate());
    }
}
