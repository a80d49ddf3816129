<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MainMenu
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.verseEnd = New System.Windows.Forms.NumericUpDown()
        Me.verseStart = New System.Windows.Forms.NumericUpDown()
        Me.viewBtn = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.SurahName = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LetterSelect = New System.Windows.Forms.ComboBox()
        Me.SearchSurahNumber = New System.Windows.Forms.NumericUpDown()
        Me.AnswerText = New System.Windows.Forms.TextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.GoStats = New System.Windows.Forms.Button()
        Me.AdvStatsBox = New System.Windows.Forms.ComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.ExactEnglishBox = New System.Windows.Forms.CheckBox()
        Me.ExactArabicBox = New System.Windows.Forms.CheckBox()
        Me.ArabicTransliterationBtn = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.OrRadio = New System.Windows.Forms.RadioButton()
        Me.AndRadio = New System.Windows.Forms.RadioButton()
        Me.SearchTransText = New System.Windows.Forms.TextBox()
        Me.wordTotalSearchBtn = New System.Windows.Forms.Button()
        Me.wordSurahSearchBtn = New System.Windows.Forms.Button()
        Me.SearchWordText = New System.Windows.Forms.TextBox()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.translateBox = New System.Windows.Forms.CheckBox()
        Me.useVowels = New System.Windows.Forms.CheckBox()
        Me.AllWords = New System.Windows.Forms.ComboBox()
        Me.SynBox = New System.Windows.Forms.ComboBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.listTotalSearchBtn = New System.Windows.Forms.Button()
        Me.listSurahSearchBtn = New System.Windows.Forms.Button()
        Me.AddListBtn = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.rootSurahSearchBtn = New System.Windows.Forms.Button()
        Me.rootTotalSearchbtn = New System.Windows.Forms.Button()
        Me.RootTransliterationBtn = New System.Windows.Forms.Button()
        Me.SearchRootText = New System.Windows.Forms.TextBox()
        Me.ignoreBasmallah = New System.Windows.Forms.CheckBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.clearBtn = New System.Windows.Forms.Button()
        Me.AllTrans = New System.Windows.Forms.ComboBox()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.AllVerses = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.btnLoad = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.GroupBox1.SuspendLayout()
        CType(Me.verseEnd, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.verseStart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SearchSurahNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox1.Location = New System.Drawing.Point(9, 60)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(620, 511)
        Me.RichTextBox1.TabIndex = 0
        Me.RichTextBox1.Text = ""
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.verseEnd)
        Me.GroupBox1.Controls.Add(Me.verseStart)
        Me.GroupBox1.Controls.Add(Me.viewBtn)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Button5)
        Me.GroupBox1.Controls.Add(Me.SurahName)
        Me.GroupBox1.Controls.Add(Me.Label9)
        Me.GroupBox1.Controls.Add(Me.Label8)
        Me.GroupBox1.Controls.Add(Me.LetterSelect)
        Me.GroupBox1.Controls.Add(Me.SearchSurahNumber)
        Me.GroupBox1.Location = New System.Drawing.Point(635, 53)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(400, 130)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Selection (Apples to All)"
        '
        'verseEnd
        '
        Me.verseEnd.Location = New System.Drawing.Point(169, 67)
        Me.verseEnd.Maximum = New Decimal(New Integer() {290, 0, 0, 0})
        Me.verseEnd.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.verseEnd.Name = "verseEnd"
        Me.verseEnd.Size = New System.Drawing.Size(60, 20)
        Me.verseEnd.TabIndex = 31
        Me.verseEnd.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'verseStart
        '
        Me.verseStart.Location = New System.Drawing.Point(94, 67)
        Me.verseStart.Maximum = New Decimal(New Integer() {290, 0, 0, 0})
        Me.verseStart.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.verseStart.Name = "verseStart"
        Me.verseStart.Size = New System.Drawing.Size(60, 20)
        Me.verseStart.TabIndex = 30
        Me.verseStart.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'viewBtn
        '
        Me.viewBtn.Location = New System.Drawing.Point(9, 96)
        Me.viewBtn.Name = "viewBtn"
        Me.viewBtn.Size = New System.Drawing.Size(75, 23)
        Me.viewBtn.TabIndex = 29
        Me.viewBtn.Text = "View"
        Me.viewBtn.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(158, 69)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(10, 13)
        Me.Label3.TabIndex = 27
        Me.Label3.Text = "-"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 69)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(39, 13)
        Me.Label1.TabIndex = 25
        Me.Label1.Text = "Verses"
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(94, 96)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(89, 23)
        Me.Button5.TabIndex = 24
        Me.Button5.Text = "Load Dictionary"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'SurahName
        '
        Me.SurahName.AutoSize = True
        Me.SurahName.Font = New System.Drawing.Font("Palatino Linotype", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SurahName.Location = New System.Drawing.Point(6, 18)
        Me.SurahName.Name = "SurahName"
        Me.SurahName.Size = New System.Drawing.Size(164, 18)
        Me.SurahName.TabIndex = 23
        Me.SurahName.Text = "Al-Fatihah (The Opening)"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(166, 43)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(84, 13)
        Me.Label9.TabIndex = 22
        Me.Label9.Text = "Selected Letters"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 43)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(80, 13)
        Me.Label8.TabIndex = 21
        Me.Label8.Text = "Selected Surah"
        '
        'LetterSelect
        '
        Me.LetterSelect.FormattingEnabled = True
        Me.LetterSelect.Location = New System.Drawing.Point(254, 40)
        Me.LetterSelect.Name = "LetterSelect"
        Me.LetterSelect.Size = New System.Drawing.Size(40, 21)
        Me.LetterSelect.TabIndex = 1
        '
        'SearchSurahNumber
        '
        Me.SearchSurahNumber.Location = New System.Drawing.Point(94, 41)
        Me.SearchSurahNumber.Maximum = New Decimal(New Integer() {114, 0, 0, 0})
        Me.SearchSurahNumber.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.SearchSurahNumber.Name = "SearchSurahNumber"
        Me.SearchSurahNumber.Size = New System.Drawing.Size(59, 20)
        Me.SearchSurahNumber.TabIndex = 7
        Me.SearchSurahNumber.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'AnswerText
        '
        Me.AnswerText.Location = New System.Drawing.Point(6, 19)
        Me.AnswerText.Name = "AnswerText"
        Me.AnswerText.Size = New System.Drawing.Size(386, 20)
        Me.AnswerText.TabIndex = 8
        '
        'GroupBox6
        '
        Me.GroupBox6.Controls.Add(Me.AnswerText)
        Me.GroupBox6.Location = New System.Drawing.Point(636, 518)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(402, 53)
        Me.GroupBox6.TabIndex = 9
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Answers"
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.GoStats)
        Me.GroupBox5.Controls.Add(Me.AdvStatsBox)
        Me.GroupBox5.Location = New System.Drawing.Point(636, 462)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(399, 50)
        Me.GroupBox5.TabIndex = 10
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Advanced Statistics"
        '
        'GoStats
        '
        Me.GoStats.Location = New System.Drawing.Point(307, 20)
        Me.GoStats.Name = "GoStats"
        Me.GoStats.Size = New System.Drawing.Size(84, 23)
        Me.GoStats.TabIndex = 15
        Me.GoStats.Text = "Go"
        Me.GoStats.UseVisualStyleBackColor = True
        '
        'AdvStatsBox
        '
        Me.AdvStatsBox.FormattingEnabled = True
        Me.AdvStatsBox.Location = New System.Drawing.Point(8, 20)
        Me.AdvStatsBox.Name = "AdvStatsBox"
        Me.AdvStatsBox.Size = New System.Drawing.Size(293, 21)
        Me.AdvStatsBox.TabIndex = 14
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ExactEnglishBox)
        Me.GroupBox2.Controls.Add(Me.ExactArabicBox)
        Me.GroupBox2.Controls.Add(Me.ArabicTransliterationBtn)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.OrRadio)
        Me.GroupBox2.Controls.Add(Me.AndRadio)
        Me.GroupBox2.Controls.Add(Me.SearchTransText)
        Me.GroupBox2.Controls.Add(Me.wordTotalSearchBtn)
        Me.GroupBox2.Controls.Add(Me.wordSurahSearchBtn)
        Me.GroupBox2.Controls.Add(Me.SearchWordText)
        Me.GroupBox2.Location = New System.Drawing.Point(636, 189)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(399, 109)
        Me.GroupBox2.TabIndex = 11
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Word Search"
        '
        'ExactEnglishBox
        '
        Me.ExactEnglishBox.AutoSize = True
        Me.ExactEnglishBox.Checked = True
        Me.ExactEnglishBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ExactEnglishBox.Location = New System.Drawing.Point(94, 88)
        Me.ExactEnglishBox.Name = "ExactEnglishBox"
        Me.ExactEnglishBox.Size = New System.Drawing.Size(90, 17)
        Me.ExactEnglishBox.TabIndex = 17
        Me.ExactEnglishBox.Text = "Exact English"
        Me.ExactEnglishBox.UseVisualStyleBackColor = True
        '
        'ExactArabicBox
        '
        Me.ExactArabicBox.AutoSize = True
        Me.ExactArabicBox.Checked = True
        Me.ExactArabicBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ExactArabicBox.Location = New System.Drawing.Point(10, 88)
        Me.ExactArabicBox.Name = "ExactArabicBox"
        Me.ExactArabicBox.Size = New System.Drawing.Size(86, 17)
        Me.ExactArabicBox.TabIndex = 16
        Me.ExactArabicBox.Text = "Exact Arabic"
        Me.ExactArabicBox.UseVisualStyleBackColor = True
        '
        'ArabicTransliterationBtn
        '
        Me.ArabicTransliterationBtn.Location = New System.Drawing.Point(13, 28)
        Me.ArabicTransliterationBtn.Name = "ArabicTransliterationBtn"
        Me.ArabicTransliterationBtn.Size = New System.Drawing.Size(45, 23)
        Me.ArabicTransliterationBtn.TabIndex = 15
        Me.ArabicTransliterationBtn.Text = "Arabic"
        Me.ArabicTransliterationBtn.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(18, 62)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(41, 13)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "English"
        '
        'OrRadio
        '
        Me.OrRadio.AutoSize = True
        Me.OrRadio.Checked = True
        Me.OrRadio.Location = New System.Drawing.Point(350, 11)
        Me.OrRadio.Name = "OrRadio"
        Me.OrRadio.Size = New System.Drawing.Size(36, 17)
        Me.OrRadio.TabIndex = 11
        Me.OrRadio.TabStop = True
        Me.OrRadio.Text = "Or"
        Me.OrRadio.UseVisualStyleBackColor = True
        '
        'AndRadio
        '
        Me.AndRadio.AutoSize = True
        Me.AndRadio.Location = New System.Drawing.Point(300, 11)
        Me.AndRadio.Name = "AndRadio"
        Me.AndRadio.Size = New System.Drawing.Size(44, 17)
        Me.AndRadio.TabIndex = 10
        Me.AndRadio.Text = "And"
        Me.AndRadio.UseVisualStyleBackColor = True
        '
        'SearchTransText
        '
        Me.SearchTransText.Location = New System.Drawing.Point(64, 56)
        Me.SearchTransText.Name = "SearchTransText"
        Me.SearchTransText.Size = New System.Drawing.Size(321, 20)
        Me.SearchTransText.TabIndex = 9
        '
        'wordTotalSearchBtn
        '
        Me.wordTotalSearchBtn.Location = New System.Drawing.Point(305, 82)
        Me.wordTotalSearchBtn.Name = "wordTotalSearchBtn"
        Me.wordTotalSearchBtn.Size = New System.Drawing.Size(88, 23)
        Me.wordTotalSearchBtn.TabIndex = 8
        Me.wordTotalSearchBtn.Text = "Quran Search"
        Me.wordTotalSearchBtn.UseVisualStyleBackColor = True
        '
        'wordSurahSearchBtn
        '
        Me.wordSurahSearchBtn.Location = New System.Drawing.Point(213, 82)
        Me.wordSurahSearchBtn.Name = "wordSurahSearchBtn"
        Me.wordSurahSearchBtn.Size = New System.Drawing.Size(88, 23)
        Me.wordSurahSearchBtn.TabIndex = 1
        Me.wordSurahSearchBtn.Text = "Surah Search"
        Me.wordSurahSearchBtn.UseVisualStyleBackColor = True
        '
        'SearchWordText
        '
        Me.SearchWordText.Location = New System.Drawing.Point(65, 28)
        Me.SearchWordText.Name = "SearchWordText"
        Me.SearchWordText.Size = New System.Drawing.Size(321, 20)
        Me.SearchWordText.TabIndex = 0
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(70, 46)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(88, 23)
        Me.Button4.TabIndex = 23
        Me.Button4.Text = "Synonyms"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(975, 3)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(52, 23)
        Me.Button1.TabIndex = 13
        Me.Button1.Text = "Setup"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'translateBox
        '
        Me.translateBox.AutoSize = True
        Me.translateBox.Checked = True
        Me.translateBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.translateBox.Location = New System.Drawing.Point(642, 7)
        Me.translateBox.Name = "translateBox"
        Me.translateBox.Size = New System.Drawing.Size(70, 17)
        Me.translateBox.TabIndex = 14
        Me.translateBox.Text = "Translate"
        Me.translateBox.UseVisualStyleBackColor = True
        '
        'useVowels
        '
        Me.useVowels.AutoSize = True
        Me.useVowels.Location = New System.Drawing.Point(717, 7)
        Me.useVowels.Name = "useVowels"
        Me.useVowels.Size = New System.Drawing.Size(82, 17)
        Me.useVowels.TabIndex = 16
        Me.useVowels.Text = "Use Vowels"
        Me.useVowels.UseVisualStyleBackColor = True
        '
        'AllWords
        '
        Me.AllWords.FormattingEnabled = True
        Me.AllWords.Location = New System.Drawing.Point(11, 29)
        Me.AllWords.Name = "AllWords"
        Me.AllWords.Size = New System.Drawing.Size(69, 21)
        Me.AllWords.TabIndex = 2
        Me.AllWords.Visible = False
        '
        'SynBox
        '
        Me.SynBox.FormattingEnabled = True
        Me.SynBox.Location = New System.Drawing.Point(70, 19)
        Me.SynBox.Name = "SynBox"
        Me.SynBox.Size = New System.Drawing.Size(321, 21)
        Me.SynBox.TabIndex = 18
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Button4)
        Me.GroupBox3.Controls.Add(Me.Button2)
        Me.GroupBox3.Controls.Add(Me.listTotalSearchBtn)
        Me.GroupBox3.Controls.Add(Me.listSurahSearchBtn)
        Me.GroupBox3.Controls.Add(Me.AddListBtn)
        Me.GroupBox3.Controls.Add(Me.SynBox)
        Me.GroupBox3.Location = New System.Drawing.Point(636, 304)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(399, 74)
        Me.GroupBox3.TabIndex = 19
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Multiple Words (English)"
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(12, 45)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(52, 23)
        Me.Button2.TabIndex = 22
        Me.Button2.Text = "Clear"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'listTotalSearchBtn
        '
        Me.listTotalSearchBtn.Location = New System.Drawing.Point(305, 46)
        Me.listTotalSearchBtn.Name = "listTotalSearchBtn"
        Me.listTotalSearchBtn.Size = New System.Drawing.Size(88, 23)
        Me.listTotalSearchBtn.TabIndex = 21
        Me.listTotalSearchBtn.Text = "Quran Search"
        Me.listTotalSearchBtn.UseVisualStyleBackColor = True
        '
        'listSurahSearchBtn
        '
        Me.listSurahSearchBtn.Location = New System.Drawing.Point(213, 46)
        Me.listSurahSearchBtn.Name = "listSurahSearchBtn"
        Me.listSurahSearchBtn.Size = New System.Drawing.Size(88, 23)
        Me.listSurahSearchBtn.TabIndex = 20
        Me.listSurahSearchBtn.Text = "Surah Search"
        Me.listSurahSearchBtn.UseVisualStyleBackColor = True
        '
        'AddListBtn
        '
        Me.AddListBtn.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AddListBtn.Location = New System.Drawing.Point(12, 19)
        Me.AddListBtn.Name = "AddListBtn"
        Me.AddListBtn.Size = New System.Drawing.Size(52, 23)
        Me.AddListBtn.TabIndex = 19
        Me.AddListBtn.Text = "Add"
        Me.AddListBtn.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.rootSurahSearchBtn)
        Me.GroupBox4.Controls.Add(Me.rootTotalSearchbtn)
        Me.GroupBox4.Controls.Add(Me.RootTransliterationBtn)
        Me.GroupBox4.Controls.Add(Me.SearchRootText)
        Me.GroupBox4.Location = New System.Drawing.Point(636, 384)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(399, 72)
        Me.GroupBox4.TabIndex = 20
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Find Using Root (Arabic)"
        '
        'rootSurahSearchBtn
        '
        Me.rootSurahSearchBtn.Location = New System.Drawing.Point(213, 42)
        Me.rootSurahSearchBtn.Name = "rootSurahSearchBtn"
        Me.rootSurahSearchBtn.Size = New System.Drawing.Size(88, 23)
        Me.rootSurahSearchBtn.TabIndex = 3
        Me.rootSurahSearchBtn.Text = "Surah Search"
        Me.rootSurahSearchBtn.UseVisualStyleBackColor = True
        '
        'rootTotalSearchbtn
        '
        Me.rootTotalSearchbtn.Location = New System.Drawing.Point(305, 42)
        Me.rootTotalSearchbtn.Name = "rootTotalSearchbtn"
        Me.rootTotalSearchbtn.Size = New System.Drawing.Size(88, 23)
        Me.rootTotalSearchbtn.TabIndex = 2
        Me.rootTotalSearchbtn.Text = "Quran Search"
        Me.rootTotalSearchbtn.UseVisualStyleBackColor = True
        '
        'RootTransliterationBtn
        '
        Me.RootTransliterationBtn.Location = New System.Drawing.Point(11, 16)
        Me.RootTransliterationBtn.Name = "RootTransliterationBtn"
        Me.RootTransliterationBtn.Size = New System.Drawing.Size(52, 23)
        Me.RootTransliterationBtn.TabIndex = 1
        Me.RootTransliterationBtn.Text = "Arabic"
        Me.RootTransliterationBtn.UseVisualStyleBackColor = True
        '
        'SearchRootText
        '
        Me.SearchRootText.Location = New System.Drawing.Point(70, 20)
        Me.SearchRootText.Name = "SearchRootText"
        Me.SearchRootText.Size = New System.Drawing.Size(320, 20)
        Me.SearchRootText.TabIndex = 0
        '
        'ignoreBasmallah
        '
        Me.ignoreBasmallah.AutoSize = True
        Me.ignoreBasmallah.Checked = True
        Me.ignoreBasmallah.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ignoreBasmallah.Location = New System.Drawing.Point(800, 7)
        Me.ignoreBasmallah.Name = "ignoreBasmallah"
        Me.ignoreBasmallah.Size = New System.Drawing.Size(107, 17)
        Me.ignoreBasmallah.TabIndex = 21
        Me.ignoreBasmallah.Text = "Ignore Basmallah"
        Me.ignoreBasmallah.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        '
        'clearBtn
        '
        Me.clearBtn.Location = New System.Drawing.Point(919, 3)
        Me.clearBtn.Name = "clearBtn"
        Me.clearBtn.Size = New System.Drawing.Size(52, 23)
        Me.clearBtn.TabIndex = 22
        Me.clearBtn.Text = "Clear"
        Me.clearBtn.UseVisualStyleBackColor = True
        '
        'AllTrans
        '
        Me.AllTrans.FormattingEnabled = True
        Me.AllTrans.Location = New System.Drawing.Point(86, 29)
        Me.AllTrans.Name = "AllTrans"
        Me.AllTrans.Size = New System.Drawing.Size(206, 21)
        Me.AllTrans.TabIndex = 23
        Me.AllTrans.Visible = False
        '
        'BackgroundWorker1
        '
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(11, 12)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(52, 13)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "All-Words"
        Me.Label2.Visible = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(160, 7)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(39, 13)
        Me.Label5.TabIndex = 25
        Me.Label5.Text = "Transl."
        Me.Label5.Visible = False
        '
        'AllVerses
        '
        Me.AllVerses.FormattingEnabled = True
        Me.AllVerses.Location = New System.Drawing.Point(298, 29)
        Me.AllVerses.Name = "AllVerses"
        Me.AllVerses.Size = New System.Drawing.Size(207, 21)
        Me.AllVerses.TabIndex = 28
        Me.AllVerses.Visible = False
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(370, 9)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(53, 13)
        Me.Label7.TabIndex = 29
        Me.Label7.Text = "Full Verse"
        Me.Label7.Visible = False
        '
        'btnLoad
        '
        Me.btnLoad.Location = New System.Drawing.Point(511, 12)
        Me.btnLoad.Name = "btnLoad"
        Me.btnLoad.Size = New System.Drawing.Size(54, 40)
        Me.btnLoad.TabIndex = 30
        Me.btnLoad.Text = "Load to File"
        Me.btnLoad.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(571, 12)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(52, 40)
        Me.Button3.TabIndex = 31
        Me.Button3.Text = "Load to Result"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'MainMenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1045, 580)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.btnLoad)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.AllVerses)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.AllTrans)
        Me.Controls.Add(Me.clearBtn)
        Me.Controls.Add(Me.ignoreBasmallah)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.useVowels)
        Me.Controls.Add(Me.AllWords)
        Me.Controls.Add(Me.translateBox)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox5)
        Me.Controls.Add(Me.GroupBox6)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.RichTextBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Name = "MainMenu"
        Me.Text = "Quran Stats - Main Menu"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.verseEnd, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.verseStart, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SearchSurahNumber, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents AnswerText As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents LetterSelect As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents wordSurahSearchBtn As System.Windows.Forms.Button
    Friend WithEvents SearchWordText As System.Windows.Forms.TextBox
    Friend WithEvents SearchSurahNumber As System.Windows.Forms.NumericUpDown
    Friend WithEvents wordTotalSearchBtn As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents translateBox As System.Windows.Forms.CheckBox
    Friend WithEvents ArabicTransliterationBtn As System.Windows.Forms.Button
    Friend WithEvents OrRadio As System.Windows.Forms.RadioButton
    Friend WithEvents AndRadio As System.Windows.Forms.RadioButton
    Friend WithEvents SearchTransText As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents useVowels As System.Windows.Forms.CheckBox
    Friend WithEvents AllWords As System.Windows.Forms.ComboBox
    Friend WithEvents SynBox As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents listTotalSearchBtn As System.Windows.Forms.Button
    Friend WithEvents listSurahSearchBtn As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents AddListBtn As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents ExactEnglishBox As System.Windows.Forms.CheckBox
    Friend WithEvents ExactArabicBox As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents RootTransliterationBtn As System.Windows.Forms.Button
    Friend WithEvents SearchRootText As System.Windows.Forms.TextBox
    Friend WithEvents rootTotalSearchbtn As System.Windows.Forms.Button
    Friend WithEvents rootSurahSearchBtn As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ignoreBasmallah As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents SurahName As System.Windows.Forms.Label
    Friend WithEvents clearBtn As System.Windows.Forms.Button
    Friend WithEvents AllTrans As System.Windows.Forms.ComboBox
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents GoStats As System.Windows.Forms.Button
    Friend WithEvents AdvStatsBox As System.Windows.Forms.ComboBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents viewBtn As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents verseEnd As System.Windows.Forms.NumericUpDown
    Friend WithEvents verseStart As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents AllVerses As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents btnLoad As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button

End Class
