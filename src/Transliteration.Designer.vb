<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Transliteration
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

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.UseTextBtn = New System.Windows.Forms.Button()
        Me.WebBrowser1 = New System.Windows.Forms.WebBrowser()
        Me.SuspendLayout()
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(12, 12)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.Size = New System.Drawing.Size(600, 20)
        Me.TextBox1.TabIndex = 0
        Me.TextBox1.Text = "https://www.lexilogos.com/keyboard/arabic_conversion.htm"
        '
        'UseTextBtn
        '
        Me.UseTextBtn.Location = New System.Drawing.Point(618, 10)
        Me.UseTextBtn.Name = "UseTextBtn"
        Me.UseTextBtn.Size = New System.Drawing.Size(170, 23)
        Me.UseTextBtn.TabIndex = 1
        Me.UseTextBtn.Text = "Use Copied Arabic Text"
        Me.UseTextBtn.UseVisualStyleBackColor = True
        '
        'WebBrowser1
        '
        Me.WebBrowser1.Location = New System.Drawing.Point(12, 40)
        Me.WebBrowser1.Name = "WebBrowser1"
        Me.WebBrowser1.ScriptErrorsSuppressed = True
        Me.WebBrowser1.Size = New System.Drawing.Size(776, 548)
        Me.WebBrowser1.TabIndex = 2
        '
        'Transliteration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(800, 600)
        Me.Controls.Add(Me.WebBrowser1)
        Me.Controls.Add(Me.UseTextBtn)
        Me.Controls.Add(Me.TextBox1)
        Me.Name = "Transliteration"
        Me.Text = "Transliteration"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents UseTextBtn As System.Windows.Forms.Button
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser

End Class
