Imports System.IO

''' <summary>The jobs on the seven lists, which need no game.</summary>
Public Class ListTests
    Inherits ProgramTest

    ''' <summary>
    ''' Each constant is one row in the form Row returns: x y z xvec yvec fov speed.
    ''' </summary>
    Private Const First As String = "1 2 3 0.1 0.2 0.8 1000"
    Private Const Second As String = "4 5 6 0.3 0.4 1.2 50"
    Private Const Third As String = "7 8 9 0.5 0.6 1.4 20"

    <Fact>
    Public Sub DeleteSelectedRemovesThatRowFromAllSevenLists()
        OnMain(Sub(m)
                   AddRows(m, First, Second, Third)
                   ' With no row selected, this delete must leave all three rows.
                   m.Button2.PerformClick()
                   Assert.Equal(3, m.ListBox7.Items.Count)
                   ' Selecting in one list selects the same row in every list, so the delete
                   ' removes the middle row from all seven.
                   m.ListBox3.SelectedIndex = 1
                   m.Button2.PerformClick()
                   Assert.Equal(2, m.ListBox7.Items.Count)
                   Assert.Equal(First, Row(m, 0))
                   Assert.Equal(Third, Row(m, 1))
               End Sub)
    End Sub

    <Fact>
    Public Sub Keypad8WithNoRowSelectedShowsTheMessage()
        OnMain(Sub(m) AddRows(m, First))
        Dim text As String = Nothing
        ' With rows but none selected, keypad 8 opens a message. The key is held until a modal
        ' window shows.
        Assert.True(HoldKey("KP_8", Function(m) ModalWindows().Any()))
        ' Holding the key can open several boxes. Each is closed innermost first, so the text kept
        ' is the outermost box's.
        Do
            Dim box = OnMain(Function(m) ModalWindows().LastOrDefault())
            If box Is Nothing Then Exit Do
            text = MessageText(box)
            ' This loop runs on the test thread, so closing has to be sent to the program's
            ' thread.
            box.Invoke(Sub() box.Close())
        Loop
        Assert.StartsWith("Plz run the whole cinematic", text)
        ' The message must leave the row untouched.
        Assert.Equal(First, OnMain(Function(m) Row(m, 0)))
    End Sub

    <Fact>
    Public Sub DeleteAllClearsAllSevenLists()
        OnMain(Sub(m)
                   AddRows(m, First, Second)
                   m.Button5.PerformClick()
                   Assert.All({m.ListBox1, m.ListBox2, m.ListBox3, m.ListBox4, m.ListBox5, m.ListBox6, m.ListBox7}, Sub(l) Assert.Empty(l.Items))
               End Sub)
    End Sub

    <Fact>
    Public Sub SavedListLoadsBackIntoTheSevenLists()
        ' A fresh name in the temp folder keeps runs from meeting an old file.
        Dim file = Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString() & ".cfhce")
        OnMain(Sub(m)
                   AddRows(m, First, Second)
                   ' While Button3 waits in the save dialog, the path is typed into it and
                   ' accepted.
                   AnswerNextDialog(Sub(d) ChooseFile(d, file))
                   m.Button3.PerformClick()
                   ' The lists are cleared first, so the rows checked below can only have come
                   ' from the file.
                   m.Button5.PerformClick()
                   AnswerNextDialog(Sub(d) ChooseFile(d, file))
                   m.Button6.PerformClick()
                   Assert.Equal(2, m.ListBox7.Items.Count)
                   Assert.Equal(First, Row(m, 0))
                   Assert.Equal(Second, Row(m, 1))
                   AddRows(m, Third)
                   ' Closing both dialogs without a file must change nothing: the file keeps two
                   ' rows and the third row stays in memory.
                   AnswerNextDialog(Sub(d) d.Close())
                   m.Button3.PerformClick()
                   AnswerNextDialog(Sub(d) d.Close())
                   m.Button6.PerformClick()
                   Assert.Equal(Third, Row(m, 2))
               End Sub)
        ' The file's first line is the row count, still 2, since the cancelled save wrote nothing.
        Assert.Equal("2", System.IO.File.ReadAllLines(file)(0))
        System.IO.File.Delete(file)
    End Sub

    <Fact>
    Public Sub FoVBoxEnablesTheFoVList()
        OnMain(Sub(m)
                   m.CheckBox1.Checked = True
                   Assert.True(m.ListBox6.Enabled)
                   m.CheckBox1.Checked = False
                   ' The FoV list is enabled only while the FoV box is ticked.
                   Assert.False(m.ListBox6.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub SelectingARowInAnyListSelectsItInAllSeven()
        OnMain(Sub(m)
                   AddRows(m, First, Second, Third)
                   Dim lists = {m.ListBox1, m.ListBox2, m.ListBox3, m.ListBox4, m.ListBox5, m.ListBox6, m.ListBox7}
                   For i = 0 To 6
                       ' i Mod 3 picks rows 0, 1, 2, 0, 1, 2, 0. For example, list 4 (i = 3) moves
                       ' the selection from row 2 back to row 0.
                       Dim wanted = i Mod 3
                       lists(i).SelectedIndex = wanted
                       Assert.All(lists, Sub(l) Assert.Equal(wanted, l.SelectedIndex))
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub EditingARowThroughCoordsChangesOnlyThatRow()
        OnMain(Sub(m)
                   AddRows(m, First, Second, Third)
                   ' OnDoubleClick is protected, so reflection raises ListBox5's DoubleClick as a
                   ' user's double-click would.
                   Dim doubleClick = Sub() GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(m.ListBox5, {EventArgs.Empty})
                   doubleClick()
                   ' With no row selected, a double-click must not open the editor.
                   Assert.False(CamFlyer_HaloCE.My.MyProject.Forms.Coords.Visible)
                   m.ListBox5.SelectedIndex = 1
                   doubleClick()
                   With CamFlyer_HaloCE.My.MyProject.Forms.Coords
                       Assert.True(.Visible)
                       ' Coords opens filled from row 1, so its sixth box holds that row's FoV,
                       ' 1.2.
                       Assert.Equal("1.2", .TextBox6.Text)
                       .TextBox1.Text = "40"
                       .TextBox7.Text = "60"
                       ' The button writes all seven boxes back to the selected row and hides
                       ' Coords.
                       .Button1.PerformClick()
                       Assert.False(.Visible)
                   End With
                   Assert.Equal(First, Row(m, 0))
                   ' Only the edited X and speed change, and rows 0 and 2 stay as they were.
                   Assert.Equal("40 5 6 0.3 0.4 1.2 60", Row(m, 1))
                   Assert.Equal(Third, Row(m, 2))
               End Sub)
    End Sub

End Class
