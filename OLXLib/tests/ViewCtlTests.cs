/*
 * Checks that calls on the view reach the control in call order with their arguments. It also
 * checks that the object-model interface over the same control shares its preferences, date and
 * command list.
 */
using System.Linq;
using OLXLib;
using OLXLib.Stubs;
using Xunit;

public class ViewCtlTests
{
    private readonly ViewControl control = new ViewControl();
    private readonly ViewCtl view;

    public ViewCtlTests()
    {
        view = StandInViewCtl.Create(control);
    }

    [Fact]
    public void EveryCommandReachesTheControlWithItsArguments()
    {
        // The same list is used both to invoke and to build the expected names, so the assertion
        // holds whatever order GetMethods returns. The Explorer event methods raise nothing here
        // because no sink is advised.
        var plain = typeof(IViewCtl).GetMethods().Where(method => method.GetParameters().Length == 0).ToList();
        foreach (var method in plain)
        {
            method.Invoke(view, null);
        }
        var container = new object();
        bool cancel = false;
        view.OpenSharedDefaultFolder("alice", OlxDefaultFolders.olxFolderTasks);
        view.AddressMessage(container);
        view.AddressMeeting(container);
        view.SaveView("Mine");
        view.GoToDate("2026-12-24");
        view.RefreshFieldRegistry(FR_REFRESHOPTIONS.fro_View);
        view.ExplorerBeforeViewSwitch("Inbox", ref cancel);

        // A plain object's ToString gives its type name, hence "System.Object". The cancel value
        // is not recorded.
        Assert.Equal(plain.Select(method => method.Name + "()").Concat(new[] {
            "OpenSharedDefaultFolder(alice, olxFolderTasks)", "AddressMessage(System.Object)",
            "AddressMeeting(System.Object)", "SaveView(Mine)", "GoToDate(2026-12-24)",
            "RefreshFieldRegistry(fro_View)", "ExplorerBeforeViewSwitch(Inbox)" }), control.Commands);
    }

    [Fact]
    public void ObjectModelKeepsPreferencesAndPassesItsCommands()
    {
        // The model is built on the same control, so the date set through the view shows up here
        // and commands land in the same list.
        ObjectModelCtl model = StandInObjectModelCtl.Create(control);
        model.SetPref("signature", "Regards");
        model.SetPref("font", "Serif");
        Assert.Equal("Regards", model.GetPref("signature"));
        model.DeletePrefs();
        Assert.Null(model.GetPref("signature"));
        Assert.Null(model.GetPref("font"));

        view.GoToDate("2026-12-24");
        Assert.Equal("2026-12-24", model.GetDate());
        model.FindPerson("Bob");
        model.EnableInProcOptimizations();
        model.PickEmailFolders();
        // The preference calls and GetDate record nothing, so only these four commands appear.
        Assert.Equal(new[] { "GoToDate(2026-12-24)", "FindPerson(Bob)", "EnableInProcOptimizations()", "PickEmailFolders()" },
            control.Commands);
    }
}
