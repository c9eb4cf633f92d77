Imports System.Threading
Imports CamFlyer_HaloCE

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program once, through its own entry point on a thread of its own, and runs the
''' tests' steps on that thread, where its default form instances (My.Forms) live.
''' </summary>
Public Module Program

    Private ReadOnly Gate As New Object()
    Private MainWindow As Main

    Public Function Window() As Main
        SyncLock Gate
            If MainWindow Is Nothing Then
                Dim ui As New Thread(Sub() CamFlyer_HaloCE.My.MyApplication.Main(New String() {}))
                ui.SetApartmentState(ApartmentState.STA)
                ui.IsBackground = True
                ui.Start()
                Do Until MainWindow IsNot Nothing AndAlso MainWindow.IsHandleCreated
                    Thread.Sleep(100)
                    MainWindow = Application.OpenForms.OfType(Of Main)().FirstOrDefault()
                Loop
            End If
            Return MainWindow
        End SyncLock
    End Function

    Public Function OnMain(Of T)(work As Func(Of Main, T)) As T
        Return CType(Window().Invoke(work, Window()), T)
    End Function

    Public Sub OnMain(work As Action(Of Main))
        Window().Invoke(work, Window())
    End Sub

    ''' <summary>
    ''' Answers the next modal window as a user would, from a timer on the program's thread while
    ''' the program waits in that window.
    ''' </summary>
    Public Sub AnswerNextDialog(answer As Action(Of Form))
        Dim timer As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler timer.Tick, Sub()
                                   Dim dialog = ModalWindows().FirstOrDefault()
                                   If dialog IsNot Nothing Then
                                       timer.Dispose()
                                       answer(dialog)
                                   End If
                               End Sub
        timer.Start()
    End Sub

    ''' <summary>The program's open modal windows, the innermost last.</summary>
    Public Function ModalWindows() As IEnumerable(Of Form)
        Return Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal)
    End Function

    ''' <summary>Types a path into a file dialog and accepts it.</summary>
    Public Sub ChooseFile(dialog As Form, path As String)
        dialog.ActiveControl.Text = path
        dialog.AcceptButton.PerformClick()
    End Sub

    ''' <summary>The text of a message box, which Mono keeps in a field of its own.</summary>
    Public Function MessageText(box As Form) As String
        Return CStr(box.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(box))
    End Function

    ''' <summary>Waits up to ten seconds for a condition checked on the program's thread.</summary>
    Public Function WaitFor(condition As Func(Of Main, Boolean)) As Boolean
        For i = 1 To 100
            If OnMain(condition) Then Return True
            Thread.Sleep(100)
        Next
        Return False
    End Function

    ''' <summary>Holds a key of the test display down, as a user would, until a condition holds.</summary>
    Public Function HoldKey(key As String, condition As Func(Of Main, Boolean)) As Boolean
        Process.Start("xdotool", "keydown " & key).WaitForExit()
        Try
            Return WaitFor(condition)
        Finally
            Process.Start("xdotool", "keyup " & key).WaitForExit()
        End Try
    End Function

End Module

''' <summary>Each test starts from empty lists and the options as the program starts with them.</summary>
Public MustInherit Class ProgramTest

    Protected Sub New()
        OnMain(Sub(m)
                   m.Button5.PerformClick()
                   m.CheckBox1.Checked = False
                   With CamFlyer_HaloCE.My.MyProject.Forms.Options
                       .CheckBox1.Checked = False
                       .CheckBox2.Checked = False
                       .TextBox1.Text = "1000"
                       .TextBox2.Text = "5"
                       .TextBox3.Text = "0.02"
                   End With
               End Sub)
    End Sub

    Protected Shared Sub AddRows(m As Main, ParamArray rows As String())
        For Each point In rows
            Dim values = point.Split(" "c)
            m.ListBox1.Items.Add(values(0))
            m.ListBox2.Items.Add(values(1))
            m.ListBox3.Items.Add(values(2))
            m.ListBox4.Items.Add(values(3))
            m.ListBox5.Items.Add(values(4))
            m.ListBox6.Items.Add(values(5))
            m.ListBox7.Items.Add(values(6))
        Next
    End Sub

    ''' <summary>Row i of the seven lists, as "x y z xvec yvec fov speed".</summary>
    Protected Shared Function Row(m As Main, i As Integer) As String
        Return String.Join(" ", {m.ListBox1, m.ListBox2, m.ListBox3, m.ListBox4, m.ListBox5, m.ListBox6, m.ListBox7}.Select(Function(l) l.Items(i).ToString()))
    End Function

End Class
