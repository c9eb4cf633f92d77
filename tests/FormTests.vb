''' <summary>The start, and the windows that Main opens.</summary>
Public Class FormTests
    Inherits ProgramTest

    <Fact>
    Public Sub StartShowsTheMainWindowAsItsDefaultInstance()
        ' OnMain runs this on the program's own thread, where the default form instances live, so
        ' My.Forms.Main there must be the very window the entry point opened.
        OnMain(Sub(m)
                   Assert.Same(m, CamFlyer_HaloCE.My.MyProject.Forms.Main)
                   Assert.True(m.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub StatusShowsNotRunningWithoutTheGame()
        ' No game process runs in this class. WaitFor polls the label for up to ten seconds until
        ' it settles on the not-running text.
        Assert.True(WaitFor(Function(m) m.Label1.Text = "HaloCE Status: Not Running"))
        Assert.Equal(Color.Red, OnMain(Function(m) m.Label1.ForeColor))
    End Sub

    <Fact>
    Public Sub AboutButtonOpensAboutAndItsButtonClosesIt()
        OnMain(Sub(m)
                   m.Button8.PerformClick()
                   Dim about = CamFlyer_HaloCE.My.MyProject.Forms.About
                   Assert.True(about.Visible)
                   about.Button1.PerformClick()
                   ' About was shown without ShowDialog, since it is already visible when the
                   ' click returns. Its button's Close therefore disposes it rather than hiding
                   ' it.
                   Assert.True(about.IsDisposed)
               End Sub)
    End Sub

    <Fact>
    Public Sub ClosedOptionsKeepTheirSettings()
        OnMain(Sub(m)
                   m.Button7.PerformClick()
                   Dim options = CamFlyer_HaloCE.My.MyProject.Forms.Options
                   Assert.True(options.Visible)
                   options.TextBox2.Text = "7"
                   ' Options cancels this close and only hides itself, so the same default
                   ' instance survives with the typed text.
                   options.Close()
                   Assert.False(options.Visible)
                   Assert.Same(options, CamFlyer_HaloCE.My.MyProject.Forms.Options)
                   Assert.Equal("7", options.TextBox2.Text)
               End Sub)
    End Sub

End Class
