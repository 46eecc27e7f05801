''' <summary>
''' The worksheet header: createWorksheet reads its title, instructions and DandP (the date and
''' period line).
''' </summary>
Public Class fHeader

    ' The close box only hides the window, so the default instance keeps what was typed.
    Private Sub fHeader_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Hide()
        End If
    End Sub

End Class
