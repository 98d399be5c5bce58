Imports System.Linq
Imports System.Windows.Forms
Imports Xunit

' Both jobs drive real windows (under Xvfb), one after the other in this one class.
Public Class ZenraLixTests

    ''' <summary>
    ''' Run blocks until the application's message loop ends, so a 50 ms WinForms timer does all the
    ''' checking from inside that loop.
    ''' </summary>
    <Fact>
    Public Sub StartShowsTheSplashThenTheLauncherAndEndsWhenItsFormsClose()
        Dim app As New Global.ZenraLix.My.MyApplication()
        Dim splashSeen As Boolean = False
        Dim launcherSeen As Boolean = False
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                If TypeOf app.SplashScreen Is SplashScreen1 AndAlso app.SplashScreen.Visible Then splashSeen = True
                Dim main As launcher = Application.OpenForms.OfType(Of launcher)().FirstOrDefault()
                ' The launcher counts only once app.SplashScreen has become Nothing, so a launcher
                ' seen during the splash phase is ignored.
                If app.SplashScreen Is Nothing AndAlso main IsNot Nothing AndAlso main.Visible Then
                    launcherSeen = True
                    ' The timer stops first so later ticks do nothing, and closing the launcher
                    ' lets Run return to the assertions below.
                    timer.Stop()
                    main.Close()
                End If
            End Sub
        timer.Start()
        app.Run(New String() {})
        Assert.True(splashSeen)
        Assert.True(launcherSeen)
        Assert.Empty(Application.OpenForms)
    End Sub

    <Fact>
    Public Sub EditorCloseAsksFirstAndOnlyOkClosesTheEditor()
        Dim main As New launcher()
        main.Show()
        ' PerformClick runs the same handler as a real click, and Single fails if zero or several
        ' Form1 windows are open.
        main.Open_Button.PerformClick()
        Dim editor As Form1 = Application.OpenForms.OfType(Of Form1)().Single()
        Assert.True(editor.Visible)

        ' The answer is armed before the click because ShowDialog blocks, and the timer then fires
        ' within the dialog's modal loop.
        AnswerDialog(Function(dialog) dialog.Cancel_Button)
        editor.Close_Button.PerformClick()
        Assert.False(Application.OpenForms.OfType(Of dialog1)().Any())
        Assert.True(editor.Visible)

        AnswerDialog(Function(dialog) dialog.OK_Button)
        editor.Close_Button.PerformClick()
        ' After OK, the editor is expected to be disposed while the launcher stays visible.
        Assert.True(editor.IsDisposed)
        Assert.True(main.Visible)
        main.Close()
    End Sub

    ' Clicks the chosen button once dialog1 shows, from within its modal loop.
    Private Shared Sub AnswerDialog(ByVal button As System.Func(Of dialog1, Button))
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                Dim dialog As dialog1 = Application.OpenForms.OfType(Of dialog1)().FirstOrDefault()
                ' The timer stops before the click, so each call answers exactly one dialog.
                If dialog IsNot Nothing AndAlso dialog.Visible Then
                    timer.Stop()
                    button(dialog).PerformClick()
                End If
            End Sub
        timer.Start()
    End Sub

End Class
