<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OptionsForm
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.OkButton = New System.Windows.Forms.Button
        Me.ResultsGroup = New System.Windows.Forms.GroupBox
        Me.ClearResultsButton = New System.Windows.Forms.Button
        Me.SaveResultsCheck = New System.Windows.Forms.CheckBox
        Me.ShowResultsCheck = New System.Windows.Forms.CheckBox
        Me.ShortAnswersGroup = New System.Windows.Forms.GroupBox
        Me.ShortWorkAnswersCheck = New System.Windows.Forms.CheckBox
        Me.ShortAuthorAnswersCheck = New System.Windows.Forms.CheckBox
        Me.QuestionCountUpDown = New System.Windows.Forms.NumericUpDown
        Me.QuestionCountLabel = New System.Windows.Forms.Label
        Me.TimeWorkCheck = New System.Windows.Forms.CheckBox
        Me.TimeAuthorCheck = New System.Windows.Forms.CheckBox
        Me.DifficultyCombo = New System.Windows.Forms.ComboBox
        Me.TimeGroup = New System.Windows.Forms.GroupBox
        Me.MinSecLabel = New System.Windows.Forms.Label
        Me.SecondsUpDown = New System.Windows.Forms.NumericUpDown
        Me.MinutesUpDown = New System.Windows.Forms.NumericUpDown
        Me.TimeLimitCheck = New System.Windows.Forms.CheckBox
        Me.ColonLabel = New System.Windows.Forms.Label
        Me.MoreAnswersCheck = New System.Windows.Forms.CheckBox
        Me.QuestionTypesGroup = New System.Windows.Forms.GroupBox
        Me.FiguresCheck = New System.Windows.Forms.CheckBox
        Me.QuestionsCheck = New System.Windows.Forms.CheckBox
        Me.AuthorWorkCheck = New System.Windows.Forms.CheckBox
        Me.WorkAuthorCheck = New System.Windows.Forms.CheckBox
        Me.TextSearchCheck = New System.Windows.Forms.CheckBox
        Me.AnswersGroup = New System.Windows.Forms.GroupBox
        Me.MaxAnswersUpDown = New System.Windows.Forms.NumericUpDown
        Me.MinAnswersUpDown = New System.Windows.Forms.NumericUpDown
        Me.MaxLabel = New System.Windows.Forms.Label
        Me.MinLabel = New System.Windows.Forms.Label
        Me.DifficultyLabel = New System.Windows.Forms.Label
        Me.AppearanceCombo = New System.Windows.Forms.ComboBox
        Me.AppearanceLabel = New System.Windows.Forms.Label
        Me.ResultsGroup.SuspendLayout()
        Me.ShortAnswersGroup.SuspendLayout()
        CType(Me.QuestionCountUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TimeGroup.SuspendLayout()
        CType(Me.SecondsUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MinutesUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.QuestionTypesGroup.SuspendLayout()
        Me.AnswersGroup.SuspendLayout()
        CType(Me.MaxAnswersUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MinAnswersUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OkButton
        '
        Me.OkButton.ForeColor = System.Drawing.Color.Black
        Me.OkButton.Location = New System.Drawing.Point(149, 305)
        Me.OkButton.Name = "btnOk"
        Me.OkButton.Size = New System.Drawing.Size(75, 23)
        Me.OkButton.TabIndex = 0
        Me.OkButton.Text = "Accept!"
        Me.OkButton.UseVisualStyleBackColor = True
        '
        'ResultsGroup
        '
        Me.ResultsGroup.Controls.Add(Me.ClearResultsButton)
        Me.ResultsGroup.Controls.Add(Me.SaveResultsCheck)
        Me.ResultsGroup.Controls.Add(Me.ShowResultsCheck)
        Me.ResultsGroup.ForeColor = System.Drawing.Color.LightSkyBlue
        Me.ResultsGroup.Location = New System.Drawing.Point(12, 232)
        Me.ResultsGroup.Name = "grpVysledky"
        Me.ResultsGroup.Size = New System.Drawing.Size(212, 67)
        Me.ResultsGroup.TabIndex = 31
        Me.ResultsGroup.TabStop = False
        Me.ResultsGroup.Text = "Test results"
        '
        'ClearResultsButton
        '
        Me.ClearResultsButton.AutoSize = True
        Me.ClearResultsButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ClearResultsButton.Font = New System.Drawing.Font("Segoe Script", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.ClearResultsButton.ForeColor = System.Drawing.Color.Black
        Me.ClearResultsButton.Location = New System.Drawing.Point(141, 25)
        Me.ClearResultsButton.Name = "btnVymazatVysledky"
        Me.ClearResultsButton.Size = New System.Drawing.Size(57, 23)
        Me.ClearResultsButton.TabIndex = 31
        Me.ClearResultsButton.Text = "Erase!"
        Me.ClearResultsButton.UseVisualStyleBackColor = True
        '
        'SaveResultsCheck
        '
        Me.SaveResultsCheck.AutoSize = True
        Me.SaveResultsCheck.ForeColor = System.Drawing.Color.White
        Me.SaveResultsCheck.Location = New System.Drawing.Point(9, 19)
        Me.SaveResultsCheck.Name = "chkUkladatVysledky"
        Me.SaveResultsCheck.Size = New System.Drawing.Size(63, 17)
        Me.SaveResultsCheck.TabIndex = 29
        Me.SaveResultsCheck.Tag = ""
        Me.SaveResultsCheck.Text = "Save It"
        Me.SaveResultsCheck.UseVisualStyleBackColor = True
        '
        'ShowResultsCheck
        '
        Me.ShowResultsCheck.AutoSize = True
        Me.ShowResultsCheck.ForeColor = System.Drawing.Color.White
        Me.ShowResultsCheck.Location = New System.Drawing.Point(9, 42)
        Me.ShowResultsCheck.Name = "chkZobrazitVysledky"
        Me.ShowResultsCheck.Size = New System.Drawing.Size(102, 17)
        Me.ShowResultsCheck.TabIndex = 30
        Me.ShowResultsCheck.Tag = ""
        Me.ShowResultsCheck.Text = "Show results"
        Me.ShowResultsCheck.UseVisualStyleBackColor = True
        '
        'ShortAnswersGroup
        '
        Me.ShortAnswersGroup.Controls.Add(Me.ShortWorkAnswersCheck)
        Me.ShortAnswersGroup.Controls.Add(Me.ShortAuthorAnswersCheck)
        Me.ShortAnswersGroup.ForeColor = System.Drawing.Color.LightSkyBlue
        Me.ShortAnswersGroup.Location = New System.Drawing.Point(236, 71)
        Me.ShortAnswersGroup.Name = "grpStrohe"
        Me.ShortAnswersGroup.Size = New System.Drawing.Size(126, 44)
        Me.ShortAnswersGroup.TabIndex = 28
        Me.ShortAnswersGroup.TabStop = False
        Me.ShortAnswersGroup.Text = "Short answers only"
        '
        'ShortWorkAnswersCheck
        '
        Me.ShortWorkAnswersCheck.AutoSize = True
        Me.ShortWorkAnswersCheck.ForeColor = System.Drawing.Color.White
        Me.ShortWorkAnswersCheck.Location = New System.Drawing.Point(68, 19)
        Me.ShortWorkAnswersCheck.Name = "chkStrohaDila"
        Me.ShortWorkAnswersCheck.Size = New System.Drawing.Size(46, 17)
        Me.ShortWorkAnswersCheck.TabIndex = 28
        Me.ShortWorkAnswersCheck.Tag = ""
        Me.ShortWorkAnswersCheck.Text = "Title"
        Me.ShortWorkAnswersCheck.UseVisualStyleBackColor = True
        '
        'ShortAuthorAnswersCheck
        '
        Me.ShortAuthorAnswersCheck.AutoSize = True
        Me.ShortAuthorAnswersCheck.ForeColor = System.Drawing.Color.White
        Me.ShortAuthorAnswersCheck.Location = New System.Drawing.Point(10, 19)
        Me.ShortAuthorAnswersCheck.Name = "chkStroheAutori"
        Me.ShortAuthorAnswersCheck.Size = New System.Drawing.Size(54, 17)
        Me.ShortAuthorAnswersCheck.TabIndex = 27
        Me.ShortAuthorAnswersCheck.Tag = ""
        Me.ShortAuthorAnswersCheck.Text = "Author"
        Me.ShortAuthorAnswersCheck.UseVisualStyleBackColor = True
        '
        'QuestionCountUpDown
        '
        Me.QuestionCountUpDown.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.QuestionCountUpDown.ForeColor = System.Drawing.Color.White
        Me.QuestionCountUpDown.Location = New System.Drawing.Point(141, 46)
        Me.QuestionCountUpDown.Maximum = New Decimal(New Integer() {30, 0, 0, 0})
        Me.QuestionCountUpDown.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.QuestionCountUpDown.Name = "numPocetOtazek"
        Me.QuestionCountUpDown.Size = New System.Drawing.Size(53, 20)
        Me.QuestionCountUpDown.TabIndex = 26
        Me.QuestionCountUpDown.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'QuestionCountLabel
        '
        Me.QuestionCountLabel.AutoSize = True
        Me.QuestionCountLabel.ForeColor = System.Drawing.Color.White
        Me.QuestionCountLabel.Location = New System.Drawing.Point(12, 49)
        Me.QuestionCountLabel.Name = "lblPocetOtazek"
        Me.QuestionCountLabel.Size = New System.Drawing.Size(123, 13)
        Me.QuestionCountLabel.TabIndex = 25
        Me.QuestionCountLabel.Text = "number of questions:"
        '
        'TimeWorkCheck
        '
        Me.TimeWorkCheck.AutoSize = True
        Me.TimeWorkCheck.ForeColor = System.Drawing.Color.White
        Me.TimeWorkCheck.Location = New System.Drawing.Point(9, 124)
        Me.TimeWorkCheck.Name = "chkDobaDila"
        Me.TimeWorkCheck.Size = New System.Drawing.Size(171, 17)
        Me.TimeWorkCheck.TabIndex = 16
        Me.TimeWorkCheck.Tag = "SET_TYP_DA"
        Me.TimeWorkCheck.Text = "ask about work year"
        Me.TimeWorkCheck.UseVisualStyleBackColor = True
        '
        'TimeAuthorCheck
        '
        Me.TimeAuthorCheck.AutoSize = True
        Me.TimeAuthorCheck.ForeColor = System.Drawing.Color.White
        Me.TimeAuthorCheck.Location = New System.Drawing.Point(9, 101)
        Me.TimeAuthorCheck.Name = "chkDobaAutori"
        Me.TimeAuthorCheck.Size = New System.Drawing.Size(182, 17)
        Me.TimeAuthorCheck.TabIndex = 15
        Me.TimeAuthorCheck.Tag = "SET_TYP_DA"
        Me.TimeAuthorCheck.Text = "ask about authors year of birth"
        Me.TimeAuthorCheck.UseVisualStyleBackColor = True
        '
        'DifficultyCombo
        '
        Me.DifficultyCombo.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.DifficultyCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DifficultyCombo.ForeColor = System.Drawing.Color.White
        Me.DifficultyCombo.FormattingEnabled = True
        Me.DifficultyCombo.Location = New System.Drawing.Point(268, 46)
        Me.DifficultyCombo.Name = "cbObt"
        Me.DifficultyCombo.Size = New System.Drawing.Size(94, 21)
        Me.DifficultyCombo.TabIndex = 20
        '
        'TimeGroup
        '
        Me.TimeGroup.Controls.Add(Me.MinSecLabel)
        Me.TimeGroup.Controls.Add(Me.SecondsUpDown)
        Me.TimeGroup.Controls.Add(Me.MinutesUpDown)
        Me.TimeGroup.Controls.Add(Me.TimeLimitCheck)
        Me.TimeGroup.Controls.Add(Me.ColonLabel)
        Me.TimeGroup.ForeColor = System.Drawing.Color.LightSkyBlue
        Me.TimeGroup.Location = New System.Drawing.Point(239, 240)
        Me.TimeGroup.Name = "grpCas"
        Me.TimeGroup.Size = New System.Drawing.Size(123, 59)
        Me.TimeGroup.TabIndex = 23
        Me.TimeGroup.TabStop = False
        Me.TimeGroup.Text = "Time"
        '
        'MinSecLabel
        '
        Me.MinSecLabel.AutoSize = True
        Me.MinSecLabel.Location = New System.Drawing.Point(8, 42)
        Me.MinSecLabel.Name = "lblMinsec"
        Me.MinSecLabel.Size = New System.Drawing.Size(86, 13)
        Me.MinSecLabel.TabIndex = 29
        Me.MinSecLabel.Text = "Minutes-seconds"
        '
        'SecondsUpDown
        '
        Me.SecondsUpDown.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.SecondsUpDown.ForeColor = System.Drawing.Color.White
        Me.SecondsUpDown.Location = New System.Drawing.Point(59, 19)
        Me.SecondsUpDown.Name = "txtSec"
        Me.SecondsUpDown.Size = New System.Drawing.Size(38, 20)
        Me.SecondsUpDown.TabIndex = 15
        '
        'MinutesUpDown
        '
        Me.MinutesUpDown.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.MinutesUpDown.ForeColor = System.Drawing.Color.White
        Me.MinutesUpDown.Location = New System.Drawing.Point(9, 19)
        Me.MinutesUpDown.Maximum = New Decimal(New Integer() {240, 0, 0, 0})
        Me.MinutesUpDown.Name = "txtMin"
        Me.MinutesUpDown.Size = New System.Drawing.Size(38, 20)
        Me.MinutesUpDown.TabIndex = 14
        '
        'TimeLimitCheck
        '
        Me.TimeLimitCheck.AutoSize = True
        Me.TimeLimitCheck.ForeColor = System.Drawing.Color.White
        Me.TimeLimitCheck.Location = New System.Drawing.Point(97, 0)
        Me.TimeLimitCheck.Name = "chkNaCas"
        Me.TimeLimitCheck.Size = New System.Drawing.Size(15, 14)
        Me.TimeLimitCheck.TabIndex = 10
        Me.TimeLimitCheck.UseVisualStyleBackColor = True
        '
        'ColonLabel
        '
        Me.ColonLabel.AutoSize = True
        Me.ColonLabel.Location = New System.Drawing.Point(48, 22)
        Me.ColonLabel.Name = "lblColon"
        Me.ColonLabel.Size = New System.Drawing.Size(10, 13)
        Me.ColonLabel.TabIndex = 13
        Me.ColonLabel.Text = ":"
        '
        'MoreAnswersCheck
        '
        Me.MoreAnswersCheck.AutoSize = True
        Me.MoreAnswersCheck.ForeColor = System.Drawing.Color.White
        Me.MoreAnswersCheck.Location = New System.Drawing.Point(9, 78)
        Me.MoreAnswersCheck.Name = "chkMore"
        Me.MoreAnswersCheck.Size = New System.Drawing.Size(192, 17)
        Me.MoreAnswersCheck.TabIndex = 17
        Me.MoreAnswersCheck.Text = "answers may be repeated"
        Me.MoreAnswersCheck.UseVisualStyleBackColor = True
        '
        'QuestionTypesGroup
        '
        Me.QuestionTypesGroup.Controls.Add(Me.FiguresCheck)
        Me.QuestionTypesGroup.Controls.Add(Me.QuestionsCheck)
        Me.QuestionTypesGroup.Controls.Add(Me.AuthorWorkCheck)
        Me.QuestionTypesGroup.Controls.Add(Me.WorkAuthorCheck)
        Me.QuestionTypesGroup.ForeColor = System.Drawing.Color.LightSkyBlue
        Me.QuestionTypesGroup.Location = New System.Drawing.Point(236, 121)
        Me.QuestionTypesGroup.Name = "grpHledat"
        Me.QuestionTypesGroup.Size = New System.Drawing.Size(126, 113)
        Me.QuestionTypesGroup.TabIndex = 22
        Me.QuestionTypesGroup.TabStop = False
        Me.QuestionTypesGroup.Text = "Ask"
        '
        'FiguresCheck
        '
        Me.FiguresCheck.AutoSize = True
        Me.FiguresCheck.ForeColor = System.Drawing.Color.White
        Me.FiguresCheck.Location = New System.Drawing.Point(10, 65)
        Me.FiguresCheck.Name = "chkPostavy"
        Me.FiguresCheck.Size = New System.Drawing.Size(63, 17)
        Me.FiguresCheck.TabIndex = 11
        Me.FiguresCheck.Tag = "Movie-a <- divorces-whose"
        Me.FiguresCheck.Text = StringTable.GetString(1027638269)
        Me.FiguresCheck.UseVisualStyleBackColor = True
        '
        'QuestionsCheck
        '
        Me.QuestionsCheck.AutoSize = True
        Me.QuestionsCheck.ForeColor = System.Drawing.Color.White
        Me.QuestionsCheck.Location = New System.Drawing.Point(10, 88)
        Me.QuestionsCheck.Name = "chkOtazky"
        Me.QuestionsCheck.Size = New System.Drawing.Size(108, 17)
        Me.QuestionsCheck.TabIndex = 10
        Me.QuestionsCheck.Tag = StringTable.GetString(1027667029)
        Me.QuestionsCheck.Text = "questions theme:"
        Me.QuestionsCheck.UseVisualStyleBackColor = True
        '
        'AuthorWorkCheck
        '
        Me.AuthorWorkCheck.AutoSize = True
        Me.AuthorWorkCheck.ForeColor = System.Drawing.Color.White
        Me.AuthorWorkCheck.Location = New System.Drawing.Point(10, 19)
        Me.AuthorWorkCheck.Name = "chkAutorDilo"
        Me.AuthorWorkCheck.Size = New System.Drawing.Size(83, 17)
        Me.AuthorWorkCheck.TabIndex = 6
        Me.AuthorWorkCheck.Tag = "SET_TYP_DA"
        Me.AuthorWorkCheck.Text = "Author->opus"
        Me.AuthorWorkCheck.UseVisualStyleBackColor = True
        '
        'WorkAuthorCheck
        '
        Me.WorkAuthorCheck.AutoSize = True
        Me.WorkAuthorCheck.ForeColor = System.Drawing.Color.White
        Me.WorkAuthorCheck.Location = New System.Drawing.Point(10, 42)
        Me.WorkAuthorCheck.Name = "chkDiloAutor"
        Me.WorkAuthorCheck.Size = New System.Drawing.Size(81, 17)
        Me.WorkAuthorCheck.TabIndex = 7
        Me.WorkAuthorCheck.Tag = "SET_TYP_AD"
        Me.WorkAuthorCheck.Text = "opus -> author"
        Me.WorkAuthorCheck.UseVisualStyleBackColor = True
        '
        'TextSearchCheck
        '
        Me.TextSearchCheck.AutoSize = True
        Me.TextSearchCheck.Enabled = False
        Me.TextSearchCheck.ForeColor = System.Drawing.Color.White
        Me.TextSearchCheck.Location = New System.Drawing.Point(298, 322)
        Me.TextSearchCheck.Name = "chkTxt"
        Me.TextSearchCheck.Size = New System.Drawing.Size(57, 17)
        Me.TextSearchCheck.TabIndex = 9
        Me.TextSearchCheck.Tag = "Movie-a <- divorces-whose"
        Me.TextSearchCheck.Text = "detailed"
        Me.TextSearchCheck.UseVisualStyleBackColor = True
        Me.TextSearchCheck.Visible = False
        '
        'AnswersGroup
        '
        Me.AnswersGroup.Controls.Add(Me.TimeWorkCheck)
        Me.AnswersGroup.Controls.Add(Me.MaxAnswersUpDown)
        Me.AnswersGroup.Controls.Add(Me.TimeAuthorCheck)
        Me.AnswersGroup.Controls.Add(Me.MinAnswersUpDown)
        Me.AnswersGroup.Controls.Add(Me.MaxLabel)
        Me.AnswersGroup.Controls.Add(Me.MinLabel)
        Me.AnswersGroup.Controls.Add(Me.MoreAnswersCheck)
        Me.AnswersGroup.ForeColor = System.Drawing.Color.LightSkyBlue
        Me.AnswersGroup.Location = New System.Drawing.Point(12, 72)
        Me.AnswersGroup.Name = "grpOdpovedi"
        Me.AnswersGroup.Size = New System.Drawing.Size(212, 154)
        Me.AnswersGroup.TabIndex = 18
        Me.AnswersGroup.TabStop = False
        Me.AnswersGroup.Text = "Settings"
        '
        'MaxAnswersUpDown
        '
        Me.MaxAnswersUpDown.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.MaxAnswersUpDown.ForeColor = System.Drawing.Color.White
        Me.MaxAnswersUpDown.Location = New System.Drawing.Point(97, 48)
        Me.MaxAnswersUpDown.Maximum = New Decimal(New Integer() {7, 0, 0, 0})
        Me.MaxAnswersUpDown.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.MaxAnswersUpDown.Name = "numMax"
        Me.MaxAnswersUpDown.Size = New System.Drawing.Size(53, 20)
        Me.MaxAnswersUpDown.TabIndex = 5
        Me.MaxAnswersUpDown.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'MinAnswersUpDown
        '
        Me.MinAnswersUpDown.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.MinAnswersUpDown.ForeColor = System.Drawing.Color.White
        Me.MinAnswersUpDown.Location = New System.Drawing.Point(97, 22)
        Me.MinAnswersUpDown.Maximum = New Decimal(New Integer() {8, 0, 0, 0})
        Me.MinAnswersUpDown.Minimum = New Decimal(New Integer() {2, 0, 0, 0})
        Me.MinAnswersUpDown.Name = "numMin"
        Me.MinAnswersUpDown.Size = New System.Drawing.Size(53, 20)
        Me.MinAnswersUpDown.TabIndex = 4
        Me.MinAnswersUpDown.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'MaxLabel
        '
        Me.MaxLabel.AutoSize = True
        Me.MaxLabel.ForeColor = System.Drawing.Color.White
        Me.MaxLabel.Location = New System.Drawing.Point(6, 50)
        Me.MaxLabel.Name = "lblMax"
        Me.MaxLabel.Size = New System.Drawing.Size(88, 13)
        Me.MaxLabel.TabIndex = 3
        Me.MaxLabel.Text = "the maximum of:"
        '
        'MinLabel
        '
        Me.MinLabel.AutoSize = True
        Me.MinLabel.ForeColor = System.Drawing.Color.White
        Me.MinLabel.Location = New System.Drawing.Point(6, 24)
        Me.MinLabel.Name = "lblMin"
        Me.MinLabel.Size = New System.Drawing.Size(85, 13)
        Me.MinLabel.TabIndex = 1
        Me.MinLabel.Text = "the minimum of:"
        '
        'DifficultyLabel
        '
        Me.DifficultyLabel.AutoSize = True
        Me.DifficultyLabel.ForeColor = System.Drawing.Color.White
        Me.DifficultyLabel.Location = New System.Drawing.Point(206, 49)
        Me.DifficultyLabel.Name = "lblObtiznost"
        Me.DifficultyLabel.Size = New System.Drawing.Size(56, 13)
        Me.DifficultyLabel.TabIndex = 21
        Me.DifficultyLabel.Text = "difficulty:"
        '
        'AppearanceCombo
        '
        Me.AppearanceCombo.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.AppearanceCombo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AppearanceCombo.ForeColor = System.Drawing.Color.White
        Me.AppearanceCombo.FormattingEnabled = True
        Me.AppearanceCombo.Location = New System.Drawing.Point(104, 13)
        Me.AppearanceCombo.Name = "cbVzhled"
        Me.AppearanceCombo.Size = New System.Drawing.Size(120, 21)
        Me.AppearanceCombo.TabIndex = 0
        '
        'AppearanceLabel
        '
        Me.AppearanceLabel.AutoSize = True
        Me.AppearanceLabel.ForeColor = System.Drawing.Color.White
        Me.AppearanceLabel.Location = New System.Drawing.Point(9, 16)
        Me.AppearanceLabel.Name = "lblVzhled"
        Me.AppearanceLabel.Size = New System.Drawing.Size(89, 13)
        Me.AppearanceLabel.TabIndex = 32
        Me.AppearanceLabel.Text = "style:"
        '
        'OptionsForm
        '
        Me.AcceptButton = Me.OkButton
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(372, 341)
        Me.Controls.Add(Me.AppearanceLabel)
        Me.Controls.Add(Me.AppearanceCombo)
        Me.Controls.Add(Me.ResultsGroup)
        Me.Controls.Add(Me.ShortAnswersGroup)
        Me.Controls.Add(Me.TextSearchCheck)
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.QuestionCountUpDown)
        Me.Controls.Add(Me.DifficultyLabel)
        Me.Controls.Add(Me.QuestionCountLabel)
        Me.Controls.Add(Me.AnswersGroup)
        Me.Controls.Add(Me.DifficultyCombo)
        Me.Controls.Add(Me.QuestionTypesGroup)
        Me.Controls.Add(Me.TimeGroup)
        Me.DoubleBuffered = True
        Me.ForeColor = System.Drawing.Color.LightSkyBlue
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "options"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "options"
        Me.ResultsGroup.ResumeLayout(False)
        Me.ResultsGroup.PerformLayout()
        Me.ShortAnswersGroup.ResumeLayout(False)
        Me.ShortAnswersGroup.PerformLayout()
        CType(Me.QuestionCountUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TimeGroup.ResumeLayout(False)
        Me.TimeGroup.PerformLayout()
        CType(Me.SecondsUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MinutesUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.QuestionTypesGroup.ResumeLayout(False)
        Me.QuestionTypesGroup.PerformLayout()
        Me.AnswersGroup.ResumeLayout(False)
        Me.AnswersGroup.PerformLayout()
        CType(Me.MaxAnswersUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MinAnswersUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OkButton As System.Windows.Forms.Button
    Friend WithEvents ResultsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents ClearResultsButton As System.Windows.Forms.Button
    Friend WithEvents SaveResultsCheck As System.Windows.Forms.CheckBox
    Friend WithEvents ShowResultsCheck As System.Windows.Forms.CheckBox
    Friend WithEvents ShortAnswersGroup As System.Windows.Forms.GroupBox
    Friend WithEvents ShortWorkAnswersCheck As System.Windows.Forms.CheckBox
    Friend WithEvents ShortAuthorAnswersCheck As System.Windows.Forms.CheckBox
    Friend WithEvents QuestionCountUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents QuestionCountLabel As System.Windows.Forms.Label
    Friend WithEvents TimeWorkCheck As System.Windows.Forms.CheckBox
    Friend WithEvents TimeAuthorCheck As System.Windows.Forms.CheckBox
    Friend WithEvents DifficultyCombo As System.Windows.Forms.ComboBox
    Friend WithEvents TimeGroup As System.Windows.Forms.GroupBox
    Friend WithEvents MinSecLabel As System.Windows.Forms.Label
    Friend WithEvents SecondsUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents MinutesUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents TimeLimitCheck As System.Windows.Forms.CheckBox
    Friend WithEvents ColonLabel As System.Windows.Forms.Label
    Friend WithEvents MoreAnswersCheck As System.Windows.Forms.CheckBox
    Friend WithEvents QuestionTypesGroup As System.Windows.Forms.GroupBox
    Friend WithEvents FiguresCheck As System.Windows.Forms.CheckBox
    Friend WithEvents QuestionsCheck As System.Windows.Forms.CheckBox
    Friend WithEvents AuthorWorkCheck As System.Windows.Forms.CheckBox
    Friend WithEvents WorkAuthorCheck As System.Windows.Forms.CheckBox
    Friend WithEvents TextSearchCheck As System.Windows.Forms.CheckBox
    Friend WithEvents AnswersGroup As System.Windows.Forms.GroupBox
    Friend WithEvents MaxAnswersUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents MinAnswersUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents MaxLabel As System.Windows.Forms.Label
    Friend WithEvents MinLabel As System.Windows.Forms.Label
    Friend WithEvents DifficultyLabel As System.Windows.Forms.Label
    Friend WithEvents AppearanceCombo As System.Windows.Forms.ComboBox
    Friend WithEvents AppearanceLabel As System.Windows.Forms.Label
End Class
