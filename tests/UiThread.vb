<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program once, as its own start does, on a thread of its own, and runs each test's
''' steps on that thread, where the program's default form instances live.
''' </summary>
Friend Module UiThread

    Private ReadOnly window As Form = StartProgram()

    Private Function StartProgram() As Form

        Dim ui As New Threading.Thread(Sub() My.MyProject.Application.Run(New String() {}))
        ui.SetApartmentState(Threading.ApartmentState.STA)
        ui.IsBackground = True
        ui.Start()

        ' The statistics list is filled near the end of MainMenu_Load, and nothing that follows
        ' pumps messages, so a call sent from here runs after the load.
        Do
            Threading.Thread.Sleep(100)
            For Each f In Application.OpenForms.OfType(Of MainMenu)().ToList()
                If f.AdvStatsBox.Items.Count > 0 Then Return f
            Next
        Loop

    End Function

    ''' <summary>
    ''' Runs the steps on the program's thread, after putting the window back as Clear leaves it,
    ''' with Or chosen, on the shipped Data folder.
    ''' </summary>
    Sub OnUi(steps As Action(Of My.MyProject.MyForms))

        window.EndInvoke(window.BeginInvoke(Sub()
                          Dim forms = My.MyProject.Forms
                          forms.ConfigForm.ConfigPath.Text = Application.StartupPath & "\Data\"
                          forms.MainMenu.clearform()
                          forms.MainMenu.resetConfig()
                          forms.MainMenu.OrRadio.Checked = True
                          steps(forms)
                      End Sub))

    End Sub

End Module
