''' <summary>
''' Transliteration page. The user types Latin letters on the page, copies the Arabic result, and
''' UseTextBtn puts the copied text into the MainMenu field that whichSearch names.
''' </summary>
Public Class Transliteration

    ''' <summary>
    ''' "Arabic Search" or "Root Search", set by the MainMenu button that opened this window.
    ''' </summary>
    Public whichSearch As String = ""

    Private Sub UseTextBtn_Click(sender As Object, e As EventArgs) Handles UseTextBtn.Click

        If whichSearch = "Arabic Search" Then
            MainMenu.SearchWordText.Text = Clipboard.GetText()
        ElseIf whichSearch = "Root Search" Then
            MainMenu.SearchRootText.Text = Clipboard.GetText()
        End If

        Me.Hide()

    End Sub

End Class
