''' <summary>
''' Word, multiple-word and root searches over one surah and over the whole text. Expected counts
''' are counted by hand from the shipped clean text and translation.
''' </summary>
Public Class SearchTests

    ''' <summary>
    ''' Sets both fields on every call, so no term lingers from an earlier call, and returns the
    ''' count line the button leaves.
    ''' </summary>
    Private Shared Function Search(m As MainMenu, button As Button, arabic As String, english As String) As String
        m.SearchWordText.Text = arabic
        m.SearchTransText.Text = english
        button.PerformClick()
        Return m.AnswerText.Text
    End Function

    <Fact>
    Sub WordSurahSearch()
        OnUi(Sub(f)
                 Dim m = f.MainMenu
                 m.SearchSurahNumber.Value = 114
                 ' ExactArabicBox, which is on after Clear, counts whole words only: 4 in surah
                 ' 114, and 6 when words holding ناس count too.
                 Assert.Equal("Found: 4", Search(m, m.wordSurahSearchBtn, "ناس", ""))
                 m.ExactArabicBox.Checked = False
                 Assert.Equal("Found: 6", Search(m, m.wordSurahSearchBtn, "ناس", ""))
                 m.SearchSurahNumber.Value = 113
                 Assert.Equal("Found: 1", Search(m, m.wordSurahSearchBtn, "", "refuge"))
                 ' Under Or, set by OnUi, verses with either term count (5); And cuts this to one
                 ' verse, 113|5.
                 Assert.Equal("Found: 5", Search(m, m.wordSurahSearchBtn, "شر", "daybreak"))
                 m.AndRadio.Checked = True
                 Assert.Equal("Found: 1", Search(m, m.wordSurahSearchBtn, "شر", "envier"))
                 Assert.Equal({"113|5|ومن شر حاسد إذا حسد"}, m.RichTextBox1.Lines.Where(Function(l) l.StartsWith("113|")))
             End Sub)
    End Sub

    <Fact>
    Sub WordQuranSearch()
        OnUi(Sub(f)
                 Dim m = f.MainMenu
                 ' Over the whole text, من counts 6 as a word and 11 when it may sit inside words.
                 Assert.Equal("Found: 6", Search(m, m.wordTotalSearchBtn, "من", ""))
                 m.ExactArabicBox.Checked = False
                 Assert.Equal("Found: 11", Search(m, m.wordTotalSearchBtn, "من", ""))
                 Assert.Equal("Found: 3", Search(m, m.wordTotalSearchBtn, "", "Lord"))
                 Assert.Equal("Found: 7", Search(m, m.wordTotalSearchBtn, "قل", "mankind"))
                 m.AndRadio.Checked = True
                 Assert.Equal("Found: 1", Search(m, m.wordTotalSearchBtn, "قل", "mankind"))
                 ' The one And match, 114|1, is shown with the Bismillah before the verse text.
                 Assert.Contains("114|1|بسم الله الرحمن الرحيم قل أعوذ برب الناس", m.RichTextBox1.Lines)
             End Sub)
    End Sub

    <Fact>
    Sub MultipleWordsSearchTheListedEnglishWords()
        OnUi(Sub(f)
                 Dim m = f.MainMenu
                 For Each word In {"praise", "path"}
                     m.SynBox.Text = word
                     ' AddListBtn adds the text typed in SynBox, and the list keeps the order
                     ' typed.
                     m.AddListBtn.PerformClick()
                 Next
                 Assert.Equal({"praise", "path"}, m.SynBox.Items.Cast(Of String)())
                 ' The list search runs over surah 1, selected by Clear, for any listed English
                 ' word.
                 m.listSurahSearchBtn.PerformClick()
                 Assert.Equal("Found: 3", m.AnswerText.Text)
                 Assert.Contains("1|6|اهدنا الصراط المستقيم", m.RichTextBox1.Lines)
                 ' Button2 empties the list, so only "refuge" is searched over the whole text.
                 m.Button2.PerformClick()
                 Assert.Empty(m.SynBox.Items)
                 m.SynBox.Text = "refuge"
                 m.AddListBtn.PerformClick()
                 m.listTotalSearchBtn.PerformClick()
                 Assert.Equal("Found: 2", m.AnswerText.Text)
                 ' The Arabic field, even holding an unbalanced parenthesis, leaves the list
                 ' search's count unchanged.
                 m.SearchWordText.Text = "("
                 m.listTotalSearchBtn.PerformClick()
                 Assert.Equal("Found: 2", m.AnswerText.Text)
             End Sub)
    End Sub

    <Fact>
    Sub RootSearchFindsWordsHoldingTheRootLettersInOrder()
        OnUi(Sub(f)
                 Dim m = f.MainMenu
                 m.SearchRootText.Text = "رحم"
                 m.rootSurahSearchBtn.PerformClick()
                 Assert.Equal("Found: 2", m.AnswerText.Text)
                 m.rootTotalSearchbtn.PerformClick()
                 ' The whole-text count is followed by the distinct matching words in brackets.
                 Assert.Equal("Found: 5 (الرحمن, الرحيم)", m.AnswerText.Text)
             End Sub)
    End Sub

End Class
