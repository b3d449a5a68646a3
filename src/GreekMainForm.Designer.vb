<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GreekMainForm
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnAlphabet = New System.Windows.Forms.Button()
        Me.btnTransliterate = New System.Windows.Forms.Button()
        Me.btnVocab1 = New System.Windows.Forms.Button()
        Me.btnVocab2 = New System.Windows.Forms.Button()
        Me.btnVocab3 = New System.Windows.Forms.Button()
        Me.btnVocab4 = New System.Windows.Forms.Button()
        Me.btnVocab5 = New System.Windows.Forms.Button()
        Me.btnVocab6 = New System.Windows.Forms.Button()
        Me.btnVocab7 = New System.Windows.Forms.Button()
        Me.btnVocab8 = New System.Windows.Forms.Button()
        Me.btnVocab9 = New System.Windows.Forms.Button()
        Me.btnVocab10 = New System.Windows.Forms.Button()
        Me.btnTrans2 = New System.Windows.Forms.Button()
        Me.btnTrans3 = New System.Windows.Forms.Button()
        Me.btnTrans4 = New System.Windows.Forms.Button()
        Me.btnTrans5 = New System.Windows.Forms.Button()
        Me.btnTrans6 = New System.Windows.Forms.Button()
        Me.btnTrans7 = New System.Windows.Forms.Button()
        Me.btnTrans8 = New System.Windows.Forms.Button()
        Me.btnNom = New System.Windows.Forms.Button()
        Me.btnGen = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("High Tower Text", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(150, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(310, 57)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Greek Lessons"
        '
        'btnAlphabet
        '
        Me.btnAlphabet.Location = New System.Drawing.Point(30, 100)
        Me.btnAlphabet.Name = "btnAlphabet"
        Me.btnAlphabet.Size = New System.Drawing.Size(170, 30)
        Me.btnAlphabet.TabIndex = 1
        Me.btnAlphabet.Text = "Alphabet"
        Me.btnAlphabet.UseVisualStyleBackColor = True
        '
        'btnTransliterate
        '
        Me.btnTransliterate.Location = New System.Drawing.Point(30, 140)
        Me.btnTransliterate.Name = "btnTransliterate"
        Me.btnTransliterate.Size = New System.Drawing.Size(170, 30)
        Me.btnTransliterate.TabIndex = 2
        Me.btnTransliterate.Text = "Transliterate"
        Me.btnTransliterate.UseVisualStyleBackColor = True
        '
        'btnVocab1
        '
        Me.btnVocab1.Location = New System.Drawing.Point(30, 180)
        Me.btnVocab1.Name = "btnVocab1"
        Me.btnVocab1.Size = New System.Drawing.Size(170, 30)
        Me.btnVocab1.TabIndex = 3
        Me.btnVocab1.Text = "Vocabulary 1"
        Me.btnVocab1.UseVisualStyleBackColor = True
        '
        'btnVocab2
        '
        Me.btnVocab2.Location = New System.Drawing.Point(30, 220)
        Me.btnVocab2.Name = "btnVocab2"
        Me.btnVocab2.Size = New System.Drawing.Size(170, 30)
        Me.btnVocab2.TabIndex = 4
        Me.btnVocab2.Text = "Vocabulary 2"
        Me.btnVocab2.UseVisualStyleBackColor = True
        '
        'btnVocab3
        '
        Me.btnVocab3.Location = New System.Drawing.Point(30, 260)
        Me.btnVocab3.Name = "btnVocab3"
        Me.btnVocab3.Size = New System.Drawing.Size(170, 30)
        Me.btnVocab3.TabIndex = 5
        Me.btnVocab3.Text = "Vocabulary 3"
        Me.btnVocab3.UseVisualStyleBackColor = True
        '
        'btnVocab4
        '
        Me.btnVocab4.Location = New System.Drawing.Point(30, 300)
        Me.btnVocab4.Name = "btnVocab4"
        Me.btnVocab4.Size = New System.Drawing.Size(170, 30)
        Me.btnVocab4.TabIndex = 6
        Me.btnVocab4.Text = "Vocabulary 4"
        Me.btnVocab4.UseVisualStyleBackColor = True
        '
        'btnVocab5
        '
        Me.btnVocab5.Location = New System.Drawing.Point(30, 340)
        Me.btnVocab5.Name = "btnVocab5"
        Me.btnVocab5.Size = New System.Drawing.Size(170, 30)
        Me.btnVocab5.TabIndex = 7
        Me.btnVocab5.Text = "Vocabulary 5"
        Me.btnVocab5.UseVisualStyleBackColor = True
        '
        'btnVocab6
        '
        Me.btnVocab6.Location = New System.Drawing.Point(220, 100)
        Me.btnVocab6.Name = "btnVocab6"
        Me.btnVocab6.Size = New System.Drawing.Size(170, 30)
        Me.btnVocab6.TabIndex = 8
        Me.btnVocab6.Text = "Vocabulary 6"
        Me.btnVocab6.UseVisualStyleBackColor = True
        '
        'btnVocab7
        '
        Me.btnVocab7.Location = New System.Drawing.Point(220, 140)
        Me.btnVocab7.Name = "btnVocab7"
        Me.btnVocab7.Size = New System.Drawing.Size(170, 30)
        Me.btnVocab7.TabIndex = 9
        Me.btnVocab7.Text = "Vocabulary 7"
        Me.btnVocab7.UseVisualStyleBackColor = True
        '
        'btnVocab8
        '
        Me.btnVocab8.Location = New System.Drawing.Point(220, 180)
        Me.btnVocab8.Name = "btnVocab8"
        Me.btnVocab8.Size = New System.Drawing.Size(170, 30)
        Me.btnVocab8.TabIndex = 10
        Me.btnVocab8.Text = "Vocabulary 8"
        Me.btnVocab8.UseVisualStyleBackColor = True
        '
        'btnVocab9
        '
        Me.btnVocab9.Location = New System.Drawing.Point(220, 220)
        Me.btnVocab9.Name = "btnVocab9"
        Me.btnVocab9.Size = New System.Drawing.Size(170, 30)
        Me.btnVocab9.TabIndex = 11
        Me.btnVocab9.Text = "Vocabulary 9"
        Me.btnVocab9.UseVisualStyleBackColor = True
        '
        'btnVocab10
        '
        Me.btnVocab10.Location = New System.Drawing.Point(220, 260)
        Me.btnVocab10.Name = "btnVocab10"
        Me.btnVocab10.Size = New System.Drawing.Size(170, 30)
        Me.btnVocab10.TabIndex = 12
        Me.btnVocab10.Text = "Vocabulary 10"
        Me.btnVocab10.UseVisualStyleBackColor = True
        '
        'btnTrans2
        '
        Me.btnTrans2.Location = New System.Drawing.Point(220, 300)
        Me.btnTrans2.Name = "btnTrans2"
        Me.btnTrans2.Size = New System.Drawing.Size(170, 30)
        Me.btnTrans2.TabIndex = 13
        Me.btnTrans2.Text = "Translation 2"
        Me.btnTrans2.UseVisualStyleBackColor = True
        '
        'btnTrans3
        '
        Me.btnTrans3.Location = New System.Drawing.Point(220, 340)
        Me.btnTrans3.Name = "btnTrans3"
        Me.btnTrans3.Size = New System.Drawing.Size(170, 30)
        Me.btnTrans3.TabIndex = 14
        Me.btnTrans3.Text = "Translation 3"
        Me.btnTrans3.UseVisualStyleBackColor = True
        '
        'btnTrans4
        '
        Me.btnTrans4.Location = New System.Drawing.Point(410, 100)
        Me.btnTrans4.Name = "btnTrans4"
        Me.btnTrans4.Size = New System.Drawing.Size(170, 30)
        Me.btnTrans4.TabIndex = 15
        Me.btnTrans4.Text = "Translation 4"
        Me.btnTrans4.UseVisualStyleBackColor = True
        '
        'btnTrans5
        '
        Me.btnTrans5.Location = New System.Drawing.Point(410, 140)
        Me.btnTrans5.Name = "btnTrans5"
        Me.btnTrans5.Size = New System.Drawing.Size(170, 30)
        Me.btnTrans5.TabIndex = 16
        Me.btnTrans5.Text = "Translation 5"
        Me.btnTrans5.UseVisualStyleBackColor = True
        '
        'btnTrans6
        '
        Me.btnTrans6.Location = New System.Drawing.Point(410, 180)
        Me.btnTrans6.Name = "btnTrans6"
        Me.btnTrans6.Size = New System.Drawing.Size(170, 30)
        Me.btnTrans6.TabIndex = 17
        Me.btnTrans6.Text = "Translation 6"
        Me.btnTrans6.UseVisualStyleBackColor = True
        '
        'btnTrans7
        '
        Me.btnTrans7.Location = New System.Drawing.Point(410, 220)
        Me.btnTrans7.Name = "btnTrans7"
        Me.btnTrans7.Size = New System.Drawing.Size(170, 30)
        Me.btnTrans7.TabIndex = 18
        Me.btnTrans7.Text = "Translation 7"
        Me.btnTrans7.UseVisualStyleBackColor = True
        '
        'btnTrans8
        '
        Me.btnTrans8.Location = New System.Drawing.Point(410, 260)
        Me.btnTrans8.Name = "btnTrans8"
        Me.btnTrans8.Size = New System.Drawing.Size(170, 30)
        Me.btnTrans8.TabIndex = 19
        Me.btnTrans8.Text = "Translation 8"
        Me.btnTrans8.UseVisualStyleBackColor = True
        '
        'btnNom
        '
        Me.btnNom.Location = New System.Drawing.Point(410, 300)
        Me.btnNom.Name = "btnNom"
        Me.btnNom.Size = New System.Drawing.Size(170, 30)
        Me.btnNom.TabIndex = 20
        Me.btnNom.Text = "Nominatives"
        Me.btnNom.UseVisualStyleBackColor = True
        '
        'btnGen
        '
        Me.btnGen.Location = New System.Drawing.Point(410, 340)
        Me.btnGen.Name = "btnGen"
        Me.btnGen.Size = New System.Drawing.Size(170, 30)
        Me.btnGen.TabIndex = 21
        Me.btnGen.Text = "Genitives"
        Me.btnGen.UseVisualStyleBackColor = True
        '
        'GreekMainForm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(613, 400)
        Me.Controls.Add(Me.btnGen)
        Me.Controls.Add(Me.btnNom)
        Me.Controls.Add(Me.btnTrans8)
        Me.Controls.Add(Me.btnTrans7)
        Me.Controls.Add(Me.btnTrans6)
        Me.Controls.Add(Me.btnTrans5)
        Me.Controls.Add(Me.btnTrans4)
        Me.Controls.Add(Me.btnTrans3)
        Me.Controls.Add(Me.btnTrans2)
        Me.Controls.Add(Me.btnVocab10)
        Me.Controls.Add(Me.btnVocab9)
        Me.Controls.Add(Me.btnVocab8)
        Me.Controls.Add(Me.btnVocab7)
        Me.Controls.Add(Me.btnVocab6)
        Me.Controls.Add(Me.btnVocab5)
        Me.Controls.Add(Me.btnVocab4)
        Me.Controls.Add(Me.btnVocab3)
        Me.Controls.Add(Me.btnVocab2)
        Me.Controls.Add(Me.btnVocab1)
        Me.Controls.Add(Me.btnTransliterate)
        Me.Controls.Add(Me.btnAlphabet)
        Me.Controls.Add(Me.Label1)
        Me.Name = "GreekMainForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Greek Lessons"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnAlphabet As System.Windows.Forms.Button
    Friend WithEvents btnTransliterate As System.Windows.Forms.Button
    Friend WithEvents btnVocab1 As System.Windows.Forms.Button
    Friend WithEvents btnVocab2 As System.Windows.Forms.Button
    Friend WithEvents btnVocab3 As System.Windows.Forms.Button
    Friend WithEvents btnVocab4 As System.Windows.Forms.Button
    Friend WithEvents btnVocab5 As System.Windows.Forms.Button
    Friend WithEvents btnVocab6 As System.Windows.Forms.Button
    Friend WithEvents btnVocab7 As System.Windows.Forms.Button
    Friend WithEvents btnVocab8 As System.Windows.Forms.Button
    Friend WithEvents btnVocab9 As System.Windows.Forms.Button
    Friend WithEvents btnVocab10 As System.Windows.Forms.Button
    Friend WithEvents btnTrans2 As System.Windows.Forms.Button
    Friend WithEvents btnTrans3 As System.Windows.Forms.Button
    Friend WithEvents btnTrans4 As System.Windows.Forms.Button
    Friend WithEvents btnTrans5 As System.Windows.Forms.Button
    Friend WithEvents btnTrans6 As System.Windows.Forms.Button
    Friend WithEvents btnTrans7 As System.Windows.Forms.Button
    Friend WithEvents btnTrans8 As System.Windows.Forms.Button
    Friend WithEvents btnNom As System.Windows.Forms.Button
    Friend WithEvents btnGen As System.Windows.Forms.Button
End Class
