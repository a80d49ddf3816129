''' <summary>
''' Thesaurus page, opened from MainMenu's Synonyms button so that the user can pick synonyms to
''' add to the word list.
''' </summary>
Public Class thesaurus

    Sub goToWebsite(ByVal word As String)

        Me.Visible = True
        WebBrowser1.Navigate("https://www.thesaurus.com/browse/" & word)

    End Sub

End Class
