Namespace My

    'Startup settings of the Windows Forms application framework (MyType WindowsForms).
    Partial Friend Class MyApplication

        <Global.System.Diagnostics.DebuggerStepThroughAttribute()> _
        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.QuranStats.MainMenu
        End Sub

    End Class

End Namespace
