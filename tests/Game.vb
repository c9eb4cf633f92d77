Imports System.Globalization
Imports System.IO

''' <summary>The stand-in game from stubs/, started by a test and stopped after it.</summary>
Public Class Game
    Implements IDisposable

    Private ReadOnly Running As Process
    Private LastLine As String = ""

    Public Sub New(camera As String)
        Dim program = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs", "haloce")
        Running = New Process With {.StartInfo = New ProcessStartInfo(program, camera) With {.UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True}}
        AddHandler Running.OutputDataReceived, Sub(sender, e)
                                                   If e.Data IsNot Nothing Then LastLine = e.Data
                                               End Sub
        Running.Start()
        Running.BeginOutputReadLine()
        WaitFor(Function(v) v.Length = 8)
    End Sub

    ''' <summary>Sets the camera as a line on the game's standard input.</summary>
    Public Sub SetCamera(camera As String)
        Running.StandardInput.WriteLine(camera)
        Dim wanted = Parse(camera)
        WaitFor(Function(v) v.Length = 8 AndAlso v.Take(6).SequenceEqual(wanted))
    End Sub

    ''' <summary>
    ''' The last values the game printed, X, Y, Z, X vec, Y vec, FoV, the controls flag and the
    ''' video-settings flag, once the condition holds for them or five seconds have passed.
    ''' </summary>
    Public Function WaitFor(condition As Func(Of Single(), Boolean)) As Single()
        Dim values = Parse(LastLine)
        For i = 1 To 100
            If condition(values) Then Exit For
            Threading.Thread.Sleep(50)
            values = Parse(LastLine)
        Next
        Return values
    End Function

    Private Shared Function Parse(line As String) As Single()
        Return line.Split({" "c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(s) Single.Parse(s, CultureInfo.InvariantCulture)).ToArray()
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Running.Kill()
        Running.WaitForExit()
    End Sub

End Class
