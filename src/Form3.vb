''' <summary>
''' The manual: a short guide to the main window.
''' </summary>
Public Class Form3

    ''' <summary>
    ''' Hidden, not disposed, so MANUAL shows it again.
    ''' </summary>
    Private Sub Form3_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Hide()
        End If
    End Sub

End Class
