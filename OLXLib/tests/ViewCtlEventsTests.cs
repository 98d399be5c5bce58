/*
 * Checks that handlers attached through the event provider reach the control's sinks. Each added
 * handler becomes one advised sink, and each remove unadvises one. The connection point is looked
 * up on the first add and looked up again after the last sink has gone. xUnit builds a new
 * instance of the class for each test, so every test starts with a fresh control, view, provider
 * and heard list.
 */
using System.Collections.Generic;
using OLXLib;
using OLXLib.Stubs;
using Xunit;

// The events go through the provider that ViewCtlEvents_Event names, over the control's connection point.
public class ViewCtlEventsTests
{
    private readonly ViewControl control = new ViewControl();
    private readonly ViewCtl view;
    private readonly ViewCtlEvents_Event events;
    private readonly List<string> heard = new List<string>();

    public ViewCtlEventsTests()
    {
        view = StandInViewCtl.Create(control);
        // Every add and remove in a test goes through this one provider, which is why the counts
        // on the control accumulate across a test.
        events = ComEvents.Provider<ViewCtlEvents_Event>(view);
    }

    private void OnViewSwitch() => heard.Add("ViewSwitch");

    private void OnActivate() => heard.Add("Activate");

    private bool SwitchTo(string newView)
    {
        // With no handler attached, the result stays false.
        bool cancel = false;
        view.ExplorerBeforeViewSwitch(newView, ref cancel);
        return cancel;
    }

    [Fact]
    public void EachEventReachesItsOwnHandlersAndTheCancelTravelsBack()
    {
        // This handler also writes false for any view other than "Tasks", so the second switch is
        // not cancelled.
        events.BeforeViewSwitch += (string newView, ref bool cancel) => cancel = newView == "Tasks";
        events.ViewSwitch += OnViewSwitch;
        events.Activate += OnActivate;
        events.SelectionChange += () => heard.Add("SelectionChange");

        Assert.True(SwitchTo("Tasks"));
        Assert.False(SwitchTo("Inbox"));
        // The BeforeViewSwitch handler writes nothing to heard, so the two switches leave it
        // empty.
        Assert.Empty(heard);
        view.ExplorerViewSwitch();
        view.ExplorerActivate();
        view.ExplorerSelectionChange();
        Assert.Equal(new[] { "ViewSwitch", "Activate", "SelectionChange" }, heard);
        // Four handlers on four different events give four sinks, one per add.
        Assert.Equal(4, control.AdvisedSinks);
    }

    [Fact]
    public void ARemoveUnadvisesAndTheLastOneReleasesTheConnectionPointUntilTheNextAdd()
    {
        events.ViewSwitch += OnViewSwitch;
        events.Activate += OnActivate;
        events.ViewSwitch -= OnViewSwitch;
        // Only the Activate sink remains, so ExplorerViewSwitch reaches no handler.
        Assert.Equal(1, control.AdvisedSinks);
        view.ExplorerViewSwitch();
        Assert.Empty(heard);

        events.Activate -= OnActivate;
        Assert.Equal(0, control.AdvisedSinks);
        // Two adds caused only one lookup, because the connection point is kept while any sink is
        // advised.
        Assert.Equal(1, control.ConnectionPointsFound);

        events.ViewSwitch += OnViewSwitch;
        // The count dropped to zero, so the next add looks the connection point up again.
        Assert.Equal(2, control.ConnectionPointsFound);
        view.ExplorerViewSwitch();
        Assert.Equal(new[] { "ViewSwitch" }, heard);
    }

    [Fact]
    public void AHandlerAddedTwiceRunsTwiceAndNeedsTwoRemoves()
    {
        events.ViewSwitch += OnViewSwitch;
        events.ViewSwitch += OnViewSwitch;
        view.ExplorerViewSwitch();
        // Two adds give two sinks, and each one calls the handler.
        Assert.Equal(2, heard.Count);

        events.ViewSwitch -= OnViewSwitch;
        view.ExplorerViewSwitch();
        // One remove drops just one of the two sinks.
        Assert.Equal(3, heard.Count);

        events.ViewSwitch -= OnViewSwitch;
        view.ExplorerViewSwitch();
        Assert.Equal(3, heard.Count);
        Assert.Equal(0, control.AdvisedSinks);
    }

    [Fact]
    public void RemovingAHandlerThatWasNeverAddedChangesNothing()
    {
        // A remove before any add does no lookup, which is why ConnectionPointsFound is still 1 at
        // the end.
        events.Activate -= OnActivate;
        events.ViewSwitch += OnViewSwitch;
        events.Activate -= OnActivate;
        // A new lambda is a different delegate from every added one, so this remove matches
        // nothing.
        events.ViewSwitch -= () => heard.Add("never added");

        view.ExplorerViewSwitch();
        Assert.Equal(new[] { "ViewSwitch" }, heard);
        Assert.Equal(1, control.AdvisedSinks);
        Assert.Equal(1, control.ConnectionPointsFound);
    }
}
