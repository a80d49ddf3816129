''' <summary>
''' Setup window. ConfigPath holds the data folder, with its trailing backslash, that
''' MainMenu.resetConfig builds every file path from.
''' </summary>
Public Class ConfigForm

    Private Sub ApplyBtn_Click(sender As Object, e As EventArgs) Handles ApplyBtn.Click

        MainMenu.resetConfig()
        Me.Hide()

    End Sub

    ''' <summary>
    ''' The user's close only hides the window. A closed default instance would come back with an
    ''' empty ConfigPath, and every later file path would be wrong.
    ''' </summary>
    Private Sub ConfigForm_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing

        If e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Me.Hide()
        End If

    End Sub

End Class
