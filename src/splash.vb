''' <summary>
''' Start-up window. MainMenu_Load shows it before reading the data files and closes it when the
''' main window is ready.
''' </summary>
Public Class splash

    ''' <summary>
    ''' Shows and paints the window at once, because the UI thread is blocked until load_end.
    ''' </summary>
    Sub load_start()

        Me.Show()
        Application.DoEvents()

    End Sub

    Sub load_end()

        Me.Close()

    End Sub

End Class
