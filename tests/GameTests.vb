Imports CamFlyer_HaloCE

''' <summary>The jobs that read or write the game, each with the stand-in game running.</summary>
Public Class GameTests
    Inherits ProgramTest
    Implements IDisposable

    ''' <summary>
    ''' xUnit builds a new instance for each test, so every test starts its own game with X 1, Y 2,
    ''' Z 3, X vec 0.25, Y vec 0.5 and FoV 1.2. Dispose kills that game.
    ''' </summary>
    Private ReadOnly Game As New Game("1 2 3 0.25 0.5 1.2")

    Public Sub Dispose() Implements IDisposable.Dispose
        Game.Dispose()
    End Sub

    Private Shared ReadOnly Property Options As Options
        Get
            ' This is the same default instance Main reads, so setting its boxes here changes what
            ' Main does.
            Return CamFlyer_HaloCE.My.MyProject.Forms.Options
        End Get
    End Property

    <Fact>
    Public Sub StatusShowsRunning()
        Assert.True(WaitFor(Function(m) m.Label1.Text = "HaloCE Status: Running"))
        Assert.Equal(Color.Green, OnMain(Function(m) m.Label1.ForeColor))
    End Sub

    <Fact>
    Public Sub AddCameraPointReadsTheGameWithSpeed1000()
        OnMain(Sub(m)
                   m.Button1.PerformClick()
                   ' The row copies the game's six camera values. With Options' first box
                   ' unticked, as the base constructor leaves it, the speed is 1000.
                   Assert.Equal("1 2 3 0.25 0.5 1.2 1000", Row(m, 0))
               End Sub)
    End Sub

    <Fact>
    Public Sub Keypad5AddsACameraPoint()
        ' HoldKey keeps keypad 5 down until the first row appears or ten seconds pass, then
        ' releases it.
        Assert.True(HoldKey("KP_5", Function(m) m.ListBox1.Items.Count > 0))
        Assert.Equal("1 2 3 0.25 0.5 1.2 1000", OnMain(Function(m) Row(m, 0)))
    End Sub

    <Fact>
    Public Sub TickedOptionsGiveNewPointsTheirSpeedText()
        OnMain(Sub(m)
                   ' With the box ticked, the speed text is copied as typed, so "25" becomes the
                   ' row's speed.
                   Options.CheckBox1.Checked = True
                   Options.TextBox1.Text = "25"
                   m.Button1.PerformClick()
                   Assert.Equal("25", m.ListBox7.Items(0))
               End Sub)
    End Sub

    ''' <summary>Takes two points from the game, moves its camera away and flies back through them.</summary>
    Private Function Fly(withFoV As Boolean) As Single()
        OnMain(Sub(m)
                   Options.CheckBox1.Checked = True
                   Options.TextBox1.Text = "10"
                   ' The first point is the starting camera 1 2 3 0.25 0.5 1.2, with speed 10.
                   m.Button1.PerformClick()
               End Sub)
        ' SetCamera waits until the game prints the new values, so the next click reads 5 6 7 0.75
        ' 1 0.8.
        Game.SetCamera("5 6 7 0.75 1 0.8")
        OnMain(Sub(m) m.Button1.PerformClick())
        ' Moving the camera to 9s with FoV 0.5 shows the flight's effect: X can only return to 5
        ' through the points.
        Game.SetCamera("9 9 9 9 9 0.5")
        OnMain(Sub(m)
                   m.CheckBox1.Checked = withFoV
                   m.Button4.PerformClick()
               End Sub)
        ' Returns once X is within 0.01 of 5, the last point's X, or after five seconds.
        Return Game.WaitFor(Function(v) v(0) > 4.99 AndAlso v(0) < 5.01)
    End Function

    <Fact>
    Public Sub FlightEndsOnTheLastPoint()
        ' A flight over the empty lists comes first. The flight through Fly's points must still
        ' end on its last point afterwards.
        OnMain(Sub(m) m.Button4.PerformClick())
        Dim camera = Fly(True)
        Dim wanted = {5, 6, 7, 0.75, 1, 0.8}
        For i = 0 To 5
            ' Each value is a Single written and read back, so each is compared within 0.001.
            Assert.InRange(camera(i), wanted(i) - 0.001, wanted(i) + 0.001)
        Next
    End Sub

    <Fact>
    Public Sub FlightLeavesTheFoVAloneWithoutTheFoVBox()
        ' Without the FoV box, the game keeps the 0.5 set before the flight, not the points' 1.2
        ' or 0.8.
        Assert.Equal(0.5F, Fly(False)(5))
    End Sub

    <Fact>
    Public Sub FlightPausesAsTheOptionsSay()
        OnMain(Sub(m)
                   AddRows(m, "1 2 3 0 0 1 20", "2 2 3 0 0 1 20")
                   Options.CheckBox2.Checked = True
                   Options.TextBox2.Text = "50"
               End Sub)
        Dim clock = Stopwatch.StartNew()
        OnMain(Sub(m) m.Button4.PerformClick())
        ' The click returns only after the flight. With the pause option ticked, the flight must
        ' take between one and five seconds.
        Assert.InRange(clock.ElapsedMilliseconds, 1000, 5000)
    End Sub

    <Fact>
    Public Sub Keypad1CinematicModeSetsTheControlsFlag()
        OnMain(Sub(m) m.GoCinMode())
        ' The seventh printed value is the controls flag, which must become 1.
        Assert.Equal(1.0F, Game.WaitFor(Function(v) v(6) = 1)(6))
    End Sub

    <Fact>
    Public Sub DevModeSetsTheVideoSettingsFlag()
        OnMain(Sub(m) m.EnabledDev())
        ' The eighth printed value is the video-settings flag.
        Assert.Equal(1.0F, Game.WaitFor(Function(v) v(7) = 1)(7))
    End Sub

    <Fact>
    Public Sub Keypad4RaisesAndKeypad6LowersTheGameFoV()
        OnMain(Sub(m) m.Increase_FoV())
        ' With the default step, 1.2 + 0.02 = 1.22, compared to five decimal places. The reset
        ' below makes lowering give 1.2 − 0.02 = 1.18.
        Assert.Equal(1.22F, Game.WaitFor(Function(v) v(5) <> 1.2F)(5), 5)
        Game.SetCamera("1 2 3 0.25 0.5 1.2")
        OnMain(Sub(m) m.Decrease_FoV())
        Assert.Equal(1.18F, Game.WaitFor(Function(v) v(5) < 1.19F)(5), 5)
    End Sub

    <Fact>
    Public Sub FoVKeysStopAtTheirBounds()
        Game.SetCamera("1 2 3 0.25 0.5 1.65")
        OnMain(Sub(m) m.Increase_FoV())
        ' The sleep gives any write time to reach the game. At 1.65, raising must leave the FoV as
        ' it is.
        Threading.Thread.Sleep(200)
        Assert.Equal(1.65F, Game.WaitFor(Function(v) True)(5))
        Game.SetCamera("1 2 3 0.25 0.5 0.01")
        OnMain(Sub(m) m.Decrease_FoV())
        Threading.Thread.Sleep(200)
        ' At 0.01, lowering must likewise leave the FoV unchanged.
        Assert.Equal(0.01F, Game.WaitFor(Function(v) True)(5))
    End Sub

    <Fact>
    Public Sub TickedOptionsGiveTheFoVKeyItsStep()
        OnMain(Sub(m)
                   Options.CheckBox1.Checked = True
                   Options.TextBox3.Text = "0.1"
                   m.Increase_FoV()
               End Sub)
        ' The ticked step replaces the default: 1.2 + 0.1 = 1.3.
        Assert.Equal(1.3F, Game.WaitFor(Function(v) v(5) <> 1.2F)(5), 5)
    End Sub

    <Fact>
    Public Sub BadFoVStepShowsTheMessage()
        Dim text As String = Nothing
        OnMain(Sub(m)
                   Options.CheckBox1.Checked = True
                   Options.TextBox3.Text = "fast"
                   ' The timer reads and closes the message box while Increase_FoV waits inside
                   ' it, so the call below returns.
                   AnswerNextDialog(Sub(box)
                                        text = MessageText(box)
                                        box.Close()
                                    End Sub)
                   m.Increase_FoV()
               End Sub)
        Assert.Equal("Invalid Number for FoV Step!", text)
    End Sub

End Class
