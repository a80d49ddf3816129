''' <summary>
''' Small "Loading..." window shown while a search or statistic runs on the UI thread.
''' </summary>
Public Class Loading

    ''' <summary>
    ''' Paints at once, because the work that follows keeps the UI thread busy.
    ''' </summary>
    Sub load_start()

        Me.Show()
        Application.DoEvents()

    End Sub

    Sub load_end()

        Me.Hide()

    End Sub

End Class
