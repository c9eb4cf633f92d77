Imports System.Runtime.InteropServices
Imports System.Threading
Imports System.Windows.Forms

Public Class Main
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged

        ' ListBox6 holds the FoV values. It is enabled only while this box is ticked, and the same
        ' box decides whether Camera writes FoV.
        If CheckBox1.Checked = False Then
            ListBox6.Enabled = False
        Else
            ListBox6.Enabled = True
        End If
        
    End Sub

    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click

        'About Button
        About.Visible = True

    End Sub

    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click

        'Options Form
        Options.Visible = True

    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click

        SaveList()

    End Sub

    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click

        LoadList()

    End Sub

    Private Sub Button9_Click(ByVal sender As Object, ByVal e As EventArgs)

        EnabledDev() '! This procedure just for testing purpose

    End Sub

    Private Sub Main_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        CinMode = False ' Avoid non sense

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        ReadMem()

    End Sub 'Read Memory

    ''' <summary>
    ''' Timer1 ticks every 1000 ms, so the status label can lag a game starting or closing by up to
    ''' a second.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As EventArgs) Handles Timer1.Tick

        Dim proc() = Process.GetProcessesByName("haloce")

        'If Halo is not running the status =Not Running
        If proc.Length = 0 Then
            Label1.Text = "HaloCE Status: Not Running"
            Label1.ForeColor = Color.Red
            'If Halo is running the status =Running
        Else
            Label1.Text = "HaloCE Status: Running"
            Label1.ForeColor = Color.Green
        End If

    End Sub

    ''' <summary>
    ''' All seven double-click handlers open the same editor. They all read ListBox1's row, because
    ''' the SelectedIndexChanged handlers keep the seven lists on one row.
    ''' </summary>
    Private Sub ListBox1_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles ListBox1.DoubleClick

        ' When you double click on an item on listbox1, opens up coords form with imput the corresponding data of the first,second,third a.s.o. item on the other listbox

        'listbox1 is a listbox control; index is a property that represents index WHICH item you have clicked on; items is the set of lines of listbox1;

        If ListBox1.SelectedIndex = -1 Then Exit Sub
        LineSelected = ListBox1.SelectedIndex

        'LineSelected will represent the number of double clicked item on the listbox 1

        Coords.TextBox1.Text = ListBox1.SelectedItem.ToString ' loading current selected item Data from listbox1 on textbox1 on coords form
        Coords.TextBox2.Text = ListBox2.SelectedItem.ToString
        Coords.TextBox3.Text = ListBox3.SelectedItem.ToString
        Coords.TextBox4.Text = ListBox4.SelectedItem.ToString
        Coords.TextBox5.Text = ListBox5.SelectedItem.ToString
        Coords.TextBox6.Text = ListBox6.SelectedItem.ToString
        Coords.TextBox7.Text = ListBox7.SelectedItem.ToString
        Coords.Visible = True ' Make coords form visible

        

    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged

        ' if you select a(an) (item) line on listbox1 select the same line on the other listbox

        ListBox2.SelectedIndex = ListBox1.SelectedIndex ' Make ListBox2 the same index as ListBox1
        ListBox3.SelectedIndex = ListBox1.SelectedIndex ' Make ListBox3 the same index as ListBox1
        ListBox4.SelectedIndex = ListBox1.SelectedIndex ' Make ListBox4 the same index as ListBox1
        ListBox5.SelectedIndex = ListBox1.SelectedIndex ' Make ListBox5 the same index as ListBox1
        ListBox6.SelectedIndex = ListBox1.SelectedIndex ' Make ListBox6 the same index as ListBox1
        ListBox7.SelectedIndex = ListBox1.SelectedIndex

    End Sub

    Private Sub ListBox2_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles ListBox2.DoubleClick

        'When you double click on an item on listbox2, opens up coords form with imput the corresponding data of the first,second,third a.s.o. item on the other listbox

        'listbox2 is a listbox control; index is a property that represents index WHICH item you have clicked on; items is the set of lines of listbox2;

        If ListBox1.SelectedIndex = -1 Then Exit Sub
        LineSelected = ListBox1.SelectedIndex

        'LineSelected will represent the number of double clicked item on the listbox 2

        Coords.TextBox1.Text = ListBox1.SelectedItem.ToString ' loading current selected item Data from listbox1 on textbox1 on coords form
        Coords.TextBox2.Text = ListBox2.SelectedItem.ToString
        Coords.TextBox3.Text = ListBox3.SelectedItem.ToString
        Coords.TextBox4.Text = ListBox4.SelectedItem.ToString
        Coords.TextBox5.Text = ListBox5.SelectedItem.ToString
        Coords.TextBox6.Text = ListBox6.SelectedItem.ToString
        Coords.TextBox7.Text = ListBox7.SelectedItem.ToString
        Coords.Visible = True ' Make coords form visible

    End Sub

    Private Sub ListBox2_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox2.SelectedIndexChanged

        ' if you select a(an) (item) line on listbox2 select the same line on the other listbox
        ListBox1.SelectedIndex = ListBox2.SelectedIndex ' Make ListBox1 the same index as ListBox2
        ListBox3.SelectedIndex = ListBox2.SelectedIndex ' Make ListBox3 the same index as ListBox2
        ListBox4.SelectedIndex = ListBox2.SelectedIndex ' Make ListBox4 the same index as ListBox2
        ListBox5.SelectedIndex = ListBox2.SelectedIndex ' Make ListBox5 the same index as ListBox2
        ListBox6.SelectedIndex = ListBox2.SelectedIndex ' Make ListBox6 the same index as ListBox2
        ListBox7.SelectedIndex = ListBox2.SelectedIndex

        ' is is when you use ListBox2.Items(0) you point the index of listobjects rather then the index of the
        ' SELECTED item the index of the SELECTED item is ListBox2.SelectedIndex

    End Sub

    Private Sub ListBox3_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles ListBox3.DoubleClick

        ' when you doubleclick on listbox3

        'listbox3 is a listbox control; index is a property that represents index WHICH item you have clicked on; items is the set of lines of listbox3;

        If ListBox1.SelectedIndex = -1 Then Exit Sub
        LineSelected = ListBox1.SelectedIndex

        'LineSelected will represent the number of double clicked item on the listbox 3

        Coords.TextBox1.Text = ListBox1.SelectedItem.ToString ' loading current selected item Data from listbox1 on textbox1 on coords form
        Coords.TextBox2.Text = ListBox2.SelectedItem.ToString
        Coords.TextBox3.Text = ListBox3.SelectedItem.ToString
        Coords.TextBox4.Text = ListBox4.SelectedItem.ToString
        Coords.TextBox5.Text = ListBox5.SelectedItem.ToString
        Coords.TextBox6.Text = ListBox6.SelectedItem.ToString
        Coords.TextBox7.Text = ListBox7.SelectedItem.ToString
        Coords.Visible = True ' Make coords form visible

    End Sub


    Private Sub ListBox3_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox3.SelectedIndexChanged

        ' if you select a(an) (item) line on listbox3 select the same line on the other listbox
        ListBox2.SelectedIndex = ListBox3.SelectedIndex ' Make ListBox2 the same index as ListBox3
        ListBox1.SelectedIndex = ListBox3.SelectedIndex ' Make ListBox1 the same index as ListBox3
        ListBox4.SelectedIndex = ListBox3.SelectedIndex ' Make ListBox4 the same index as ListBox3
        ListBox5.SelectedIndex = ListBox3.SelectedIndex ' Make ListBox5 the same index as ListBox3
        ListBox6.SelectedIndex = ListBox3.SelectedIndex ' Make ListBox6 the same index as ListBox3
        ' ListBox1 was already set above, so this index matches the clicked list.
        ListBox7.SelectedIndex = ListBox1.SelectedIndex

    End Sub

    Private Sub ListBox4_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles ListBox4.DoubleClick

        ' when you doubleclick on listbox4

        'listbox4 is a listbox control; index is a property that represents index WHICH item you have clicked on; items is the set of lines of listbox4;

        If ListBox1.SelectedIndex = -1 Then Exit Sub
        LineSelected = ListBox1.SelectedIndex

        'LineSelected will represent the number of double clicked item on the listbox 4

        Coords.TextBox1.Text = ListBox1.SelectedItem.ToString ' loading current selected item Data from listbox1 on textbox1 on coords form
        Coords.TextBox2.Text = ListBox2.SelectedItem.ToString
        Coords.TextBox3.Text = ListBox3.SelectedItem.ToString
        Coords.TextBox4.Text = ListBox4.SelectedItem.ToString
        Coords.TextBox5.Text = ListBox5.SelectedItem.ToString
        Coords.TextBox6.Text = ListBox6.SelectedItem.ToString
        Coords.TextBox7.Text = ListBox7.SelectedItem.ToString
        Coords.Visible = True ' Make coords form visible

    End Sub

    Private Sub ListBox4_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox4.SelectedIndexChanged

        ' if you select a(an) (item) line on listbox4 select the same line on the other listbox
        ListBox2.SelectedIndex = ListBox4.SelectedIndex ' Make ListBox2 the same index as ListBox4
        ListBox3.SelectedIndex = ListBox4.SelectedIndex ' Make ListBox3 the same index as ListBox4
        ListBox1.SelectedIndex = ListBox4.SelectedIndex ' Make ListBox1 the same index as ListBox4
        ListBox5.SelectedIndex = ListBox4.SelectedIndex ' Make ListBox5 the same index as ListBox4
        ListBox6.SelectedIndex = ListBox4.SelectedIndex ' Make ListBox6 the same index as ListBox4
        ListBox7.SelectedIndex = ListBox1.SelectedIndex

    End Sub

    Private Sub ListBox5_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles ListBox5.DoubleClick

        ' when you doubleclick on listbox5

        'listbox5 is a listbox control; index is a property that represents index WHICH item you have clicked on; items is the set of lines of listbox5;

        If ListBox1.SelectedIndex = -1 Then Exit Sub
        LineSelected = ListBox1.SelectedIndex

        'LineSelected will represent the number of double clicked item on the listbox 5

        Coords.TextBox1.Text = ListBox1.SelectedItem.ToString ' loading current selected item Data from listbox1 on textbox1 on coords form
        Coords.TextBox2.Text = ListBox2.SelectedItem.ToString
        Coords.TextBox3.Text = ListBox3.SelectedItem.ToString
        Coords.TextBox4.Text = ListBox4.SelectedItem.ToString
        Coords.TextBox5.Text = ListBox5.SelectedItem.ToString
        Coords.TextBox6.Text = ListBox6.SelectedItem.ToString
        Coords.TextBox7.Text = ListBox7.SelectedItem.ToString
        Coords.Visible = True ' Make coords form visible

    End Sub

    Private Sub ListBox5_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox5.SelectedIndexChanged

        ' if you select a(an) (item) line on listbox5 select the same line on the other listbox
        ListBox2.SelectedIndex = ListBox5.SelectedIndex ' Make ListBox2 the same index as ListBox5
        ListBox3.SelectedIndex = ListBox5.SelectedIndex ' Make ListBox3 the same index as ListBox5
        ListBox4.SelectedIndex = ListBox5.SelectedIndex ' Make ListBox4 the same index as ListBox5
        ListBox1.SelectedIndex = ListBox5.SelectedIndex ' Make ListBox1 the same index as ListBox5
        ListBox6.SelectedIndex = ListBox5.SelectedIndex ' Make ListBox6 the same index as ListBox5
        ListBox7.SelectedIndex = ListBox1.SelectedIndex


    End Sub

    Private Sub ListBox6_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles ListBox6.DoubleClick

        ' when you doubleclick on listbox6

        'listbox6 is a listbox control; index is a property that represents index WHICH item you have clicked on; items is the set of lines of listbox6;

        If ListBox1.SelectedIndex = -1 Then Exit Sub
        LineSelected = ListBox1.SelectedIndex

        'LineSelected will represent the number of double clicked item on the listbox 6

        Coords.TextBox1.Text = ListBox1.SelectedItem.ToString ' loading current selected item Data from listbox1 on textbox1 on coords form
        Coords.TextBox2.Text = ListBox2.SelectedItem.ToString
        Coords.TextBox3.Text = ListBox3.SelectedItem.ToString
        Coords.TextBox4.Text = ListBox4.SelectedItem.ToString
        Coords.TextBox5.Text = ListBox5.SelectedItem.ToString
        Coords.TextBox6.Text = ListBox6.SelectedItem.ToString
        Coords.TextBox7.Text = ListBox7.SelectedItem.ToString
        Coords.Visible = True ' Make coords form visible

    End Sub

    Private Sub ListBox6_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox6.SelectedIndexChanged

        ' if you select a(an) (item) line on listbox6 select the same line on the other listbox
        ListBox2.SelectedIndex = ListBox6.SelectedIndex ' Make ListBox2 the same index as ListBox6
        ListBox3.SelectedIndex = ListBox6.SelectedIndex ' Make ListBox3 the same index as ListBox6
        ListBox4.SelectedIndex = ListBox6.SelectedIndex ' Make ListBox4 the same index as ListBox6
        ListBox5.SelectedIndex = ListBox6.SelectedIndex ' Make ListBox5 the same index as ListBox6
        ListBox1.SelectedIndex = ListBox6.SelectedIndex ' Make ListBox1 the same index as ListBox6
        ListBox7.SelectedIndex = ListBox1.SelectedIndex

    End Sub

    Private Sub ListBox7_DoubleClick(ByVal sender As Object, ByVal e As EventArgs) Handles ListBox7.DoubleClick

        ' when you doubleclick on listbox7

        'listbox7 is a listbox control; index is a property that represents index WHICH item you have clicked on; items is the set of lines of listbox7;

        If ListBox1.SelectedIndex = -1 Then Exit Sub
        LineSelected = ListBox1.SelectedIndex

        'LineSelected will represent the number of double clicked item on the listbox 7

        Coords.TextBox1.Text = ListBox1.SelectedItem.ToString ' loading current selected item Data from listbox1 on textbox1 on coords form
        Coords.TextBox2.Text = ListBox2.SelectedItem.ToString
        Coords.TextBox3.Text = ListBox3.SelectedItem.ToString
        Coords.TextBox4.Text = ListBox4.SelectedItem.ToString
        Coords.TextBox5.Text = ListBox5.SelectedItem.ToString
        Coords.TextBox6.Text = ListBox6.SelectedItem.ToString
        Coords.TextBox7.Text = ListBox7.SelectedItem.ToString
        Coords.Visible = True ' Make coords form visible

    End Sub

    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click

        ' clears all items in the listboxes

        ListBox1.Items.Clear()
        ListBox2.Items.Clear()
        ListBox3.Items.Clear()
        ' Clearing all seven lists together keeps their row counts equal, which SaveList and
        ' Camera depend on.
        ListBox4.Items.Clear()
        ListBox5.Items.Clear()
        ListBox6.Items.Clear()
        ListBox7.Items.Clear()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ' It deletes a line from ALL listBoxes according to the index of the selected item on the first listbox

        Dim x As Integer = ListBox1.SelectedIndex

        ' x is the index (integer type) of the selected item on listbox1
        If x = -1 Then Exit Sub

        ListBox2.Items.RemoveAt(x) ' removes item at index(from the index of the selected item on listbox1)
        ListBox3.Items.RemoveAt(x) ' do the same thing for the other listboxes
        ListBox4.Items.RemoveAt(x) ' do the same thing for the other listboxes
        ListBox5.Items.RemoveAt(x) ' do the same thing for the other listboxes
        ListBox6.Items.RemoveAt(x) ' do the same thing for the other listboxes
        ListBox7.Items.RemoveAt(x)
        ListBox1.Items.RemoveAt(x) ' do it last so we can read x while x is smaller then the items on the listboxes

    End Sub

    Private Sub Button4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button4.Click

        ' Runs the whole flight before returning, so the form stays unresponsive until it ends.
        Camera()

    End Sub 'Go Button

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As EventArgs) Handles Timer2.Tick

        'ShortCutKeys

        ShortCutKeys()

    End Sub

    Sub SaveList()  'Saves the list

        ' This filter replaces the one set in the designer.
        SaveFileDialog1.Filter = "CamFlyer Files (*.cfhce)|*.cfhce"

        If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub

        Dim writer As System.IO.StreamWriter

        ' An empty FileName means no file was picked, and nothing is written.
        If SaveFileDialog1.FileName <> "" Then

            writer = New System.IO.StreamWriter(SaveFileDialog1.FileName)

        Else

            Exit Sub

        End If


        Dim item1, item2, item3, item4, item5, item6, item7 As String

        ' File layout: the first line is the point count, then every ListBox1 line, then every
        ' ListBox2 line, and so on up to ListBox7. LoadList reads exactly count lines per list, so
        ' all seven lists must hold the same number of items or the columns shift. Empty lists
        ' write only "0".
        writer.WriteLine(ListBox1.Items.Count.ToString) '<---- That was a good idea :D

        For Each item1 In ListBox1.Items   
             writer.WriteLine(item1)

        Next

        For Each item2 In ListBox2.Items
            
            writer.WriteLine(item2)

        Next

        For Each item3 In ListBox3.Items
            
                writer.WriteLine(item3)

        Next

        For Each item4 In ListBox4.Items
            
            writer.WriteLine(item4)

        Next

        For Each item5 In ListBox5.Items
            
                writer.WriteLine(item5)

        Next

        For Each item6 In ListBox6.Items
            
                writer.WriteLine(item6)

        Next

        For Each item7 In ListBox7.Items

            writer.WriteLine(item7)

        Next


        writer.Close()

    End Sub

    Sub LoadList()  'Loads the list

        Dim reader As System.IO.StreamReader = Nothing

        Try

            ' This filter replaces the one set in the designer.
            OpenFileDialog1.Filter = "CamFlyer Files (*.cfhce)|*.cfhce"

            If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub

            If OpenFileDialog1.FileName <> "" Then

                reader = New System.IO.StreamReader(OpenFileDialog1.FileName)

                ' The lists are cleared before parsing, and the empty Catch swallows any read or
                ' conversion error, so a bad file leaves them partly filled.
                ListBox1.Items.Clear()
                ListBox2.Items.Clear()
                ListBox3.Items.Clear()
                ListBox4.Items.Clear()
                ListBox5.Items.Clear()
                ListBox6.Items.Clear()
                ListBox7.Items.Clear()

                ' Each loop runs total times whatever its start value; for total 3 the second loop
                ' runs i = 3 to 5. Splitting one ReadLine on NewLine gives a single element, so
                ' each line becomes one item.
                Dim total As Integer = CInt(reader.ReadLine())
                Dim i As Integer
                For i = 1 To total
                    ListBox1.Items.AddRange(Split(reader.ReadLine(), Environment.NewLine))
                Next

                For i = (1 * total) To total + total - 1
                    ListBox2.Items.AddRange(Split(reader.ReadLine(), Environment.NewLine))
                Next

                For i = (2 * total) To total + total + total - 1
                    ListBox3.Items.AddRange(Split(reader.ReadLine(), Environment.NewLine))
                Next

                For i = (3 * total) To total + total + total + total - 1
                    ListBox4.Items.AddRange(Split(reader.ReadLine(), Environment.NewLine))
                Next

                For i = (4 * total) To total + total + total + total + total - 1
                    ListBox5.Items.AddRange(Split(reader.ReadLine(), Environment.NewLine))
                Next

                For i = (5 * total) To total + total + total + total + total + total - 1
                    ListBox6.Items.AddRange(Split(reader.ReadLine(), Environment.NewLine))
                Next

                For i = (6 * total) To total + total + total + total + total + total + total - 1
                    ListBox7.Items.AddRange(Split(reader.ReadLine(), Environment.NewLine))
                Next

                reader.Close()

            End If

        Catch ex As Exception

            If reader IsNot Nothing Then reader.Close()

        End Try

    End Sub

    Sub ReadMem()

        Dim Heading(6) As Integer
        Dim Position(6) As Long
        Dim Value(6) As Single
        Dim tmp1() As Byte
        Dim tmp2() As Byte
        Dim tmp3() As Byte
        Dim tmp4() As Byte
        Dim tmp5() As Byte
        Dim tmp6() As Byte

        'connecting to the proccess
        Dim proc() = Process.GetProcessesByName("haloce")

        'If Halo is running open it with all access
        If proc.Length > 0 Then 'If Halo is not running the Value will = Zero

            ' &H1F0FFF is the full process access right. "haloce" is matched without ".exe", and
            ' if several such processes run only the first one returned is used.
            Dim pOpen As IntPtr = OpenProcess(&H1F0FFF, 0, proc(0).Id) 'Halo Opended
            Heading(0) = &H6473D4 '0
            Heading(1) = &H6473D8 '4
            Heading(2) = &H6473DC '8
            Heading(3) = &H6473E0 '12
            Heading(4) = &H6473E4 '16
            Heading(5) = &H6473EC '24
            If Not pOpen = IntPtr.Zero Then 'If Halo is open

                ReadProcessMemory(pOpen, Heading(1), Position(0), 4, 0)
                ReadProcessMemory(pOpen, Heading(2), Position(1), 4, 0)
                ReadProcessMemory(pOpen, Heading(3), Position(2), 4, 0)
                ReadProcessMemory(pOpen, Heading(4), Position(3), 4, 0)
                ReadProcessMemory(pOpen, Heading(5), Position(4), 4, 0)
                ReadProcessMemory(pOpen, Heading(0), Position(5), 4, 0)
                ' Only the low four bytes of each Long are filled by the 4-byte read, and the rest
                ' stay zero. On little-endian Windows those are the first four bytes GetBytes
                ' returns, so ToSingle at offset 0 rebuilds the game's float. If Position changes
                ' type, this still has to hold.
                tmp1 = BitConverter.GetBytes(Position(0)) 'the 1st byte is the Hex(int) of the address
                tmp2 = BitConverter.GetBytes(Position(1))
                tmp3 = BitConverter.GetBytes(Position(2))
                tmp4 = BitConverter.GetBytes(Position(3))
                tmp5 = BitConverter.GetBytes(Position(4))
                tmp6 = BitConverter.GetBytes(Position(5))
                'Now tmp1 represents address (Base 0x16) to (Base 10) - not the address
                Value(0) = BitConverter.ToSingle(tmp1, 0) 'Transforms the first 4 bytes to Single from tmp1
                Value(1) = BitConverter.ToSingle(tmp2, 0)
                Value(2) = BitConverter.ToSingle(tmp3, 0)
                Value(3) = BitConverter.ToSingle(tmp4, 0)
                Value(4) = BitConverter.ToSingle(tmp5, 0)
                Value(5) = BitConverter.ToSingle(tmp6, 0)

                ListBox1.Items.Add(Value(5))
                ListBox2.Items.Add(Value(0))
                ListBox3.Items.Add(Value(1))
                ListBox4.Items.Add(Value(2))
                ListBox5.Items.Add(Value(3))
                ListBox6.Items.Add(Value(4))

                ' Without the option every new point gets speed 1000. Otherwise the text is stored
                ' as it stands and is only converted to a number when Camera runs.
                If Options.CheckBox1.Checked = False Then

                    ListBox7.Items.Add(1000)

                Else

                    Try
                        ' The speed is stored as text, so the Speed list can hold numbers and
                        ' strings side by side.
                        ListBox7.Items.Add(Options.TextBox1.Text)

                    Catch ex As Exception

                        MessageBox.Show("Invalid Number for Sensitivity!", "Don't make my life that hard please!", MessageBoxButtons.OK)

                    End Try

                End If


            End If

        End If

    End Sub

    Sub Camera()

        If ListBox1.Items.Count = 0 Then Exit Sub
        ' The flight starts from the first point. ListBox7 follows through ListBox1's handler.
        ListBox1.SelectedIndex = 0
        ListBox2.SelectedIndex = 0
        ListBox3.SelectedIndex = 0
        ListBox4.SelectedIndex = 0
        ListBox5.SelectedIndex = 0
        ListBox6.SelectedIndex = 0

        Dim i As Integer
        Dim Heading(6) As Integer
        Dim VectorX As Boolean
        Dim VectorY As Boolean

        'connecting to the proccess
        Dim proc() = Process.GetProcessesByName("haloce")

        'If Halo is running open it with all access

        If proc.Length > 0 Then 'If Halo is not running the Value will = Zero

            Dim pOpen As IntPtr = OpenProcess(&H1F0FFF, 0, proc(0).Id) 'Halo Opended

            If Not pOpen = IntPtr.Zero Then 'If Halo is open

                Heading(0) = &H6473D4 '0
                Heading(1) = &H6473D8 '4
                Heading(2) = &H6473DC '8 
                Heading(3) = &H6473E0 '12
                Heading(4) = &H6473E4 '16
                Heading(5) = &H6473EC  '24
                ' Heading(6) holds the same address as Heading(5), and it is the one used for the
                ' field-of-view writes below.
                Heading(6) = &H6473EC

                Dim ii As Integer

                ii = 0
                Dim m As Integer
                Dim Value6 As Single
                Dim sleeper As Single


                Dim buf(6) As Single

                ' Without the option the pause per step is 5. If the text fails to convert, a
                ' message is shown and sleeper stays 0, so the steps run with no pause.
                If Options.CheckBox2.Checked = False Then
                    sleeper = 5.0

                Else
                    Try
                        sleeper = Options.TextBox2.Text
                    Catch ex As Exception
                        MessageBox.Show("Invalid Number for Sleep!", "Don't make my life that hard please!", MessageBoxButtons.OK)
                    End Try
                End If

                If Options.CheckBox4.Checked = True Then
                    VectorX = True
                End If

                If Options.CheckBox5.Checked = True Then
                    VectorY = True
                End If

                Dim XStartVal As Single
                Dim YStartVal As Single
                Dim ZStartVal As Single
                Dim XVecStartVal As Single
                Dim YVecStartVal As Single
                Dim FoVStartVal As Single
                Dim XEndVal As Single
                Dim YEndVal As Single
                Dim ZEndVal As Single
                Dim YVecEndVal As Single
                Dim XVecEndVal As Single
                Dim Speed As Single
                Dim FoVEndVal As Single
                Dim Between_nextXStart_andPreviousXEndVal As Single
                Dim Between_nextYStart_andPreviousYEndVal As Single
                Dim Between_nextZStart_andPreviousZEndVal As Single
                Dim Between_nextXVecStart_andPreviousXVecEndVal As Single
                Dim Between_nextYVecStart_andPreviousYVecEndVal As Single
                Dim Between_nextFoVStart_andPreviousFoVEndVal As Single
                Dim Value1 As Single
                Dim Value2 As Single
                Dim Value3 As Single
                Dim Value4 As Single
                Dim Value5 As Single

                Try

                    For i = 0 To ListBox1.Items.Count - 1

                        ' Speed is read before the selection moves to ii, so it comes from the
                        ' start point of the segment: row 0 on the first pass, and after that the
                        ' row left selected by the ii + 1 step.
                        Speed = ListBox7.SelectedItem.ToString
                        ListBox1.SelectedIndex = ii
                        XStartVal = ListBox1.SelectedItem.ToString
                        YStartVal = ListBox2.SelectedItem.ToString
                        ZStartVal = ListBox3.SelectedItem.ToString
                        XVecStartVal = ListBox4.SelectedItem.ToString
                        YVecStartVal = ListBox5.SelectedItem.ToString
                        FoVStartVal = ListBox6.SelectedItem.ToString
                        ' On the last point ii + 1 is past the end, so setting the index throws
                        ' and the empty Catch ends the flight. The selection stays on the last
                        ' point, so the keypad delete shortcut then removes that point.
                        ListBox1.SelectedIndex = ii + 1
                        XEndVal = ListBox1.SelectedItem.ToString
                        YEndVal = ListBox2.SelectedItem.ToString
                        ZEndVal = ListBox3.SelectedItem.ToString
                        XVecEndVal = ListBox4.SelectedItem.ToString
                        YVecEndVal = ListBox5.SelectedItem.ToString
                        FoVEndVal = ListBox6.SelectedItem.ToString
                        ' Each step is the gap between two points divided by Speed, and the loop
                        ' below subtracts it Speed times, so the last write lands exactly on the
                        ' next point. Example: start 10, end 20 and Speed 1000 give a step of
                        ' -0.01, so 10.01 is written after the first pass and 20 after the
                        ' thousandth.
                        Between_nextXStart_andPreviousXEndVal = (XStartVal - XEndVal) / Speed
                        Between_nextYStart_andPreviousYEndVal = (YStartVal - YEndVal) / Speed
                        Between_nextZStart_andPreviousZEndVal = (ZStartVal - ZEndVal) / Speed
                        Between_nextXVecStart_andPreviousXVecEndVal = (XVecStartVal - XVecEndVal) / Speed
                        Between_nextYVecStart_andPreviousYVecEndVal = (YVecStartVal - YVecEndVal) / Speed
                        Between_nextFoVStart_andPreviousFoVEndVal = (FoVStartVal - FoVEndVal) / Speed


                        ' Speed is the number of writes per segment, so with the default pause of
                        ' 5 a speed of 1000 takes about 5 seconds. A speed of 0 makes the step
                        ' infinite, but this loop then runs no times.
                        For m = 0 To Speed - 1

                            LoopedAlready = LoopedAlready + 1

                            Value1 = XStartVal - Between_nextXStart_andPreviousXEndVal * (m + 1)

                            buf(0) = Value1

                            Value2 = YStartVal - Between_nextYStart_andPreviousYEndVal * (m + 1)

                            buf(1) = Value2

                            Value3 = ZStartVal - Between_nextZStart_andPreviousZEndVal * (m + 1)

                            buf(2) = Value3

                            Value4 = XVecStartVal - Between_nextXVecStart_andPreviousXVecEndVal * (m + 1)

                            buf(3) = Value4

                            Value5 = YVecStartVal - Between_nextYVecStart_andPreviousYVecEndVal * (m + 1)

                            buf(4) = Value5

                            Value6 = FoVStartVal - Between_nextFoVStart_andPreviousFoVEndVal * (m + 1)

                            buf(5) = Value6

                            ' Protection 4 makes each 4-byte field read/write in the game before
                            ' it is written. This is repeated on every step.
                            VirtualProtectEx(pOpen, Heading(0), 4, 4, 0)
                            VirtualProtectEx(pOpen, Heading(1), 4, 4, 0)
                            VirtualProtectEx(pOpen, Heading(2), 4, 4, 0)
                            VirtualProtectEx(pOpen, Heading(3), 4, 4, 0)
                            VirtualProtectEx(pOpen, Heading(4), 4, 4, 0)
                            VirtualProtectEx(pOpen, Heading(6), 4, 4, 0)

                            WriteProcessMemory(pOpen, Heading(0), buf(0), 4, 0)
                            WriteProcessMemory(pOpen, Heading(1), buf(1), 4, 0)
                            WriteProcessMemory(pOpen, Heading(2), buf(2), 4, 0)
                            WriteProcessMemory(pOpen, Heading(3), buf(3), 4, 0)
                            WriteProcessMemory(pOpen, Heading(4), buf(4), 4, 0)
                            ' The field-of-view value is written only while the FoV box is ticked.
                            ' Positions and vectors are always written.
                            If CheckBox1.Checked = True Then
                                WriteProcessMemory(pOpen, Heading(6), buf(5), 4, 0)
                            End If

                            ' Sleep runs on the UI thread, so the form does not repaint and
                            ' neither timer ticks until the flight ends. Shortcut keys are not
                            ' read during a flight.
                            Threading.Thread.Sleep(sleeper)
                        Next
                        ii = ii + 1
                    Next

                Catch ex As Exception

                End Try

            End If

        End If

    End Sub

    Sub ShortCutKeys()

        ' A key that is up gives 0 or 1, where the low bit only tracks toggling, so any other
        ' value means the key is held down. Timer2 keeps the default 100 ms interval, so holding
        ' a key repeats its action about ten times a second.
        If GetKeyState(Keys.NumPad5) <> 0 Then ' ReadMem
            If GetKeyState(Keys.NumPad5) <> 1 Then
                ReadMem()
                DoBeep()
            End If
        End If

        If GetKeyState(Keys.NumPad1) <> 0 Then '' goCinMode
            If GetKeyState(Keys.NumPad1) <> 1 Then
                GoCinMode()
            End If
        End If

        ' This removes the row selected in ListBox1, as Button2 does, and ListBox1 again goes
        ' last. With nothing selected x is -1 and RemoveAt throws, which brings up the message.
        If GetKeyState(Keys.NumPad8) <> 0 Then ' Delete Last Camera Point
            If GetKeyState(Keys.NumPad8) <> 1 Then
                Try
                    Dim x As Integer = ListBox1.SelectedIndex
                    ListBox2.Items.RemoveAt(x) ' removes item at index(from the index of the selected item on listbox1)
                    ListBox3.Items.RemoveAt(x) ' do the same thing for the other listboxes
                    ListBox4.Items.RemoveAt(x) ' do the same thing for the other listboxes
                    ListBox5.Items.RemoveAt(x) ' do the same thing for the other listboxes
                    ListBox6.Items.RemoveAt(x)
                    ListBox7.Items.RemoveAt(x)
                    ListBox1.Items.RemoveAt(x)
                Catch ex As Exception
                    MessageBox.Show("Plz run the whole cinematic at least" & vbCrLf & "once or selec the last camera point manually")
                End Try
            End If
        End If

        If GetKeyState(Keys.NumPad3) <> 0 Then
            If GetKeyState(Keys.NumPad3) <> 1 Then ' Camera()
                Camera()
            End If
        End If

        If GetKeyState(Keys.NumPad4) <> 0 Then ' Increase_FoV()
            If GetKeyState(Keys.NumPad4) <> 1 Then
                Increase_FoV()
            End If
        End If

        If GetKeyState(Keys.NumPad6) <> 0 Then ' Decrease_FoV()
            If GetKeyState(Keys.NumPad6) <> 1 Then
                Decrease_FoV()
            End If
        End If

    End Sub

    ''' <summary>
    ''' 101 calls, with the first argument rising from 100 to 200 and a fixed 10 as the second. The
    ''' rising sweep confirms a point taken with keypad 5.
    ''' </summary>
    Sub DoBeep()

        Dim i As Integer

        For i = 0 To 100

            Beep(i + 100, 10)

        Next

    End Sub

    Sub GoCinMode()

        Dim Heading(6) As Integer

        Dim Value(6) As Single

        'connecting to the proccess
        Dim proc() = Process.GetProcessesByName("haloce")

        'If Halo is running open it with all access

        If proc.Length > 0 Then 'If Halo is not running the Value will = Zero ' If Halo is running

            Dim pOpen As IntPtr = OpenProcess(&H1F0FFF, 0, proc(0).Id) 'Halo Opended

            If Not pOpen = IntPtr.Zero Then 'If Halo is open

                Heading(0) = &H403FD676  ' "01" in "controls setup" menu

                Value(0) = 1.0

                VirtualProtectEx(pOpen, Heading(0), 4, 4, 0)

                ' change memory settings of address "address" to readable/writable

                ' adress = 0x403FD676 ; value to alter = 1 ; required permision = 04; (write permision)

                WriteProcessMemory(pOpen, Heading(0), Value(0), 4, 0)

                ' ( 01 in "controls" setup)
                ' (1.0f)

            End If

        End If

    End Sub

    Sub EnabledDev()

        Dim Heading(6) As Integer

        Dim Value(6) As Single

        'connecting to the proccess
        Dim proc() = Process.GetProcessesByName("haloce")

        'If Halo is running open it with all access

        If proc.Length > 0 Then 'If Halo is not running the Value will = Zero ' If Halo is running

            Dim pOpen As IntPtr = OpenProcess(&H1F0FFF, 0, proc(0).Id) 'Halo Opended

            If Not pOpen = IntPtr.Zero Then 'If Halo is open

                Heading(0) = &H6BD096  ' "01" at "Options - Video Settings"

                Value(0) = 1.0

                VirtualProtectEx(pOpen, Heading(0), 4, 4, 0)

                ' change memory settings of address "address" to readable/writable

                ' adress = 0x6BD096 ; value to alter = 1 ; required permision = 04; (write permision)

                WriteProcessMemory(pOpen, Heading(0), Value(0), 4, 0)

            End If

        End If

    End Sub

    Sub Decrease_FoV()

        Dim Heading(1) As Integer

        Dim Value(1) As Single
        Dim Value2(1) As Single

        'connecting to the proccess
        Dim proc() = Process.GetProcessesByName("haloce")

        'If Halo is running open it with all access

        If proc.Length > 0 Then 'If Halo is not running the Value will = Zero ' If Halo is running

            Dim pOpen As IntPtr = OpenProcess(&H1F0FFF, 0, proc(0).Id) 'Halo Opended

            If Not pOpen = IntPtr.Zero Then 'If Halo is open

                Heading(0) = &H6473EC

                ReadProcessMemory(pOpen, Heading(0), Value(0), 4, 0)

                FoV = Value(0) - 0.02 'FoV Decrease from the game's value

                Value2(1) = FoV 'Creates the memory Value

                ' The new value is written only while it stays above 0. The step here is fixed at
                ' 0.02.
                If Value2(1) <= 0 Then
                    Exit Sub
                End If

                VirtualProtectEx(pOpen, Heading(0), 4, 4, 0)

                WriteProcessMemory(pOpen, Heading(0), Value2(1), 4, 0)

            End If

        End If

    End Sub

    Sub Increase_FoV()

        Dim FoV_Increase As Single
        Dim Heading(1) As Integer

        Dim Value(1) As Single
        Dim Value2(1) As Single

        'connecting to the proccess
        Dim proc() = Process.GetProcessesByName("haloce")

        'If Halo is running open it with all access

        If proc.Length > 0 Then 'If Halo is not running the Value will = Zero ' If Halo is running

            Dim pOpen As IntPtr = OpenProcess(&H1F0FFF, 0, proc(0).Id) 'Halo Opended

            If Not pOpen = IntPtr.Zero Then 'If Halo is open

                Heading(0) = &H6473EC

                ReadProcessMemory(pOpen, Heading(0), Value(0), 4, 0)

                If Options.CheckBox1.Checked = False Then

                    FoV_Increase = 0.02F

                Else

                    Try
                        ' If the text fails to convert, a message is shown and FoV_Increase stays
                        ' 0, so FoV does not move.
                        FoV_Increase = Options.TextBox3.Text

                    Catch ex As Exception

                        MessageBox.Show("Invalid Number for FoV Step!", "Don't make my life that hard please!", MessageBoxButtons.OK)

                    End Try

                End If

                FoV = Value(0) + FoV_Increase 'FoV Increase ( + ) from the game's value

                Value2(1) = FoV 'Creates the memory Value

                ' The new value is written only while it stays below 1.66. The step is 0.02 unless
                ' Options.CheckBox1 is ticked, in which case TextBox3 is used. That same box also
                ' decides whether ReadMem takes the speed from the options.
                If Value2(1) >= 1.66 Then
                    Exit Sub
                End If

                VirtualProtectEx(pOpen, Heading(0), 4, 4, 0)

                WriteProcessMemory(pOpen, Heading(0), Value2(1), 4, 0)

            End If

        End If

    End Sub 'FoV Increase

    Private Sub ListBox7_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox7.SelectedIndexChanged
        ListBox2.SelectedIndex = ListBox7.SelectedIndex
        ListBox3.SelectedIndex = ListBox7.SelectedIndex
        ListBox4.SelectedIndex = ListBox7.SelectedIndex
        ListBox5.SelectedIndex = ListBox7.SelectedIndex
        ListBox6.SelectedIndex = ListBox7.SelectedIndex
        ListBox1.SelectedIndex = ListBox7.SelectedIndex
    End Sub
End Class
