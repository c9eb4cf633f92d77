Public Class Options

    Private Sub Options_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles MyBase.FormClosing

        ' Main reads the settings from this default instance, so closing only hides the window
        ' and they hold for the rest of the run.
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Visible = False
        End If

    End Sub

End Class
