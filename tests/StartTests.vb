''' <summary>
''' Starting the program must make MainMenu the main form, show surah 1's name, fill the letters
''' from Data/letters.txt and list ten statistics.
''' </summary>
Public Class StartTests

    <Fact>
    Sub MainWindowOpensWithFirstSurahLettersAndStatistics()
        OnUi(Sub(f)
                 Assert.Same(f.MainMenu, My.MyProject.Application.ApplicationContext.MainForm)
                 Assert.Equal("Al-Fatihah (The Opening)", f.MainMenu.SurahName.Text)
                 Assert.Equal(File.ReadAllLines(Application.StartupPath & "/Data/letters.txt"), f.MainMenu.LetterSelect.Items.Cast(Of String)())
                 Assert.Equal(10, f.MainMenu.AdvStatsBox.Items.Count)
             End Sub)
    End Sub

End Class
