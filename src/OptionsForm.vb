''' <summary>
''' Shows the game's settings dialog and writes its choices back to Form1's shared settings. On load
''' it copies the values from Form1 into the controls and builds its background from a darkened,
''' centered crop of Form1's background image. It also centers itself over Form1. The minimum and
''' maximum answer counters limit each other through their ValueChanged handlers. OK copies the
''' controls into Form1, saves each setting through Form1.reg under a key name from StringTable,
''' then redraws Form1 and closes the dialog.
''' </summary>
Public Class OptionsForm
    Private Sub OptionsForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Text = Application.ProductName
        Dim original As Bitmap = New Bitmap(Form1.BackgroundImage)
        Dim image As Bitmap = New Bitmap(Width, Height)
        Dim g As Graphics = Graphics.FromImage(image)
        ' The source rectangle has this form's client size and is centered in Form1's client area,
        ' so the dialog seems to cover that part of the window. For example, an 800x600 Form1 and
        ' a 400x300 dialog crop from (200,150).
        g.DrawImage(original, New Rectangle(0, 0, Me.ClientSize.Width, Me.ClientSize.Height), New Rectangle(Form1.ClientSize.Width / 2 - Me.ClientSize.Width / 2, Form1.ClientSize.Height / 2 - ClientSize.Height / 2, Me.ClientSize.Width, Me.ClientSize.Height), GraphicsUnit.Pixel)
        ' An alpha of 150 out of 255 darkens the crop without hiding it.
        Dim shade As New SolidBrush(Color.FromArgb(150, Color.Black))
        g.FillRectangle(shade, 0, 0, Me.ClientSize.Width, Me.ClientSize.Height)
        shade.Dispose() : g.Dispose() : original.Dispose()

        ' Places the dialog 13 pixels below the exact vertical center of Form1.
        Top = (Form1.Top + Form1.Height / 2) - Height / 2 + 13
        Left = (Form1.Left + Form1.Width / 2) - Width / 2

        BackgroundImage = image

        DifficultyCombo.Items.Add(StringTable.GetString(1027637637))
        DifficultyCombo.Items.Add(StringTable.GetString(1027637654))
        ' The combo's item order has to match the Form1.Difficulty values, because OK casts the
        ' selected index back to that enum.
        DifficultyCombo.SelectedIndex = Form1.SET_OBTIZNOST

        AppearanceCombo.Items.Add(StringTable.GetString(1027637741))
        AppearanceCombo.Items.Add(StringTable.GetString(1027668040))
        AppearanceCombo.Items.Add(StringTable.GetString(1027668052))
        AppearanceCombo.SelectedIndex = Form1.SET_VZHLED
        MoreAnswersCheck.Checked = Form1.SET_VICE_ODPOVEDI
        AuthorWorkCheck.Checked = Form1.SET_TYP_AD
        WorkAuthorCheck.Checked = Form1.SET_TYP_DA
        QuestionsCheck.Checked = Form1.SET_TYP_OT
        FiguresCheck.Checked = Form1.SET_TYP_HR

        TimeLimitCheck.Checked = Form1.SET_NA_CAS
        ' Repeats the TimeLimitCheck handler here, because that handler does not run when Checked
        ' keeps its designer value.
        MinutesUpDown.Enabled = TimeLimitCheck.Checked
        SecondsUpDown.Enabled = TimeLimitCheck.Checked

        ' The Maximum is set before any Value, because NumericUpDown throws when a Value is out of
        ' range. Setting MinAnswersUpDown.Value also sets MaxAnswersUpDown.Minimum through its
        ' ValueChanged handler.
        MinAnswersUpDown.Maximum = Form1.SET_POCET_ODPOVEDI_MAX
        ' A stored minimum above the stored maximum falls back to 3.
        If Form1.SET_POCET_ODPOVEDI_MIN <= MinAnswersUpDown.Maximum Then
            MinAnswersUpDown.Value = Form1.SET_POCET_ODPOVEDI_MIN
        Else
            MinAnswersUpDown.Value = 3
        End If
        ' The stored maximum is checked against MaxAnswersUpDown's own Maximum and falls back to 5
        ' when it is larger.
        If Form1.SET_POCET_ODPOVEDI_MAX <= MaxAnswersUpDown.Maximum Then
            MaxAnswersUpDown.Value = Form1.SET_POCET_ODPOVEDI_MAX
        Else
            MaxAnswersUpDown.Value = 5
        End If

        QuestionCountUpDown.Maximum = Form1.MAX_POCET_OTAZEK
        QuestionCountUpDown.Value = Form1.SET_POCET_OTAZEK

        ShortAuthorAnswersCheck.Checked = Form1.SET_JED_OTAZKY_AUT
        ShortWorkAnswersCheck.Checked = Form1.SET_JED_OTAZKY_DIL

        ShowResultsCheck.Checked = Form1.SET_VYSLEDKY_ZOBRAZIT
        SaveResultsCheck.Checked = Form1.SET_VYSLEDKY_UKLADAT

        ' casMAX is in seconds and is split into minutes and seconds; for example, 150 becomes 2
        ' and 30.
        Dim min As Byte = Form1.casMAX \ 60
        Dim sec As Byte = Form1.casMAX Mod 60

        ' Both parts are clamped into the up-down ranges so that setting Value cannot throw.
        If min > MinutesUpDown.Maximum Then min = Convert.ToByte(MinutesUpDown.Maximum)
        If min < MinutesUpDown.Minimum Then min = Convert.ToByte(MinutesUpDown.Minimum)
        If sec > SecondsUpDown.Maximum Then sec = Convert.ToByte(SecondsUpDown.Maximum)
        If sec < SecondsUpDown.Minimum Then sec = Convert.ToByte(SecondsUpDown.Minimum)

        MinutesUpDown.Value = min
        SecondsUpDown.Value = sec

        ClearResultsButton.ForeColor = Color.Black
        ControlStyler.ApplyStyle(OkButton, ControlStyler.ControlStyle.Normal)
        ControlStyler.ApplyStyle(ClearResultsButton, ControlStyler.ControlStyle.Normal)
        TimeAuthorCheck.Checked = Form1.SET_A_DOBY
        TimeWorkCheck.Checked = Form1.SET_D_DOBY
    End Sub

    ''' <summary>
    ''' Keeps the maximum answer count from going below the minimum.
    ''' </summary>
    Private Sub MinAnswersUpDown_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MinAnswersUpDown.ValueChanged
        MaxAnswersUpDown.Minimum = MinAnswersUpDown.Value
    End Sub

    Private Sub OkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        If TimeLimitCheck.Checked Then
            ' The time is only recomputed while the limit is on, for example 2 min 30 s gives 150.
            ' Otherwise the old casMAX stays and is still saved further down. The countdown
            ' restarts from the new value.
            Form1.casMAX = Convert.ToInt32(MinutesUpDown.Value * 60 + SecondsUpDown.Value)
            Form1.TimeRemaining = Form1.casMAX
        End If

        Form1.SET_NA_CAS = TimeLimitCheck.Checked
        Form1.SET_POCET_OTAZEK = Convert.ToInt16(QuestionCountUpDown.Value)

        Form1.SET_VICE_ODPOVEDI = MoreAnswersCheck.Checked
        Form1.SET_POCET_ODPOVEDI_MAX = Convert.ToInt16(MaxAnswersUpDown.Value)
        Form1.SET_POCET_ODPOVEDI_MIN = Convert.ToInt16(MinAnswersUpDown.Value)

        ' The selected index is cast straight to Form1.Difficulty, which relies on the item order
        ' used at load.
        Form1.SET_OBTIZNOST = CType(DifficultyCombo.SelectedIndex, Form1.Difficulty)

        Form1.SET_TYP_DA = WorkAuthorCheck.Checked
        Form1.SET_TYP_AD = AuthorWorkCheck.Checked
        Form1.SET_TYP_OT = QuestionsCheck.Checked
        Form1.SET_TYP_HR = FiguresCheck.Checked

        Form1.SET_A_DOBY = TimeAuthorCheck.Checked
        Form1.SET_D_DOBY = TimeWorkCheck.Checked

        Form1.SET_VYSLEDKY_UKLADAT = SaveResultsCheck.Checked
        Form1.SET_VYSLEDKY_ZOBRAZIT = ShowResultsCheck.Checked

        ' Each setting is saved under a key name taken from StringTable.
        Form1.reg.SetValue(StringTable.GetString(1027667764), CInt(Form1.SET_OBTIZNOST))

        Form1.reg.SetValue(StringTable.GetString(1027667723), Form1.SET_VICE_ODPOVEDI)
        Form1.reg.SetValue(StringTable.GetString(1027667737), Form1.SET_TYP_AD)
        Form1.reg.SetValue(StringTable.GetString(1027667808), Form1.SET_TYP_DA)
        Form1.reg.SetValue(StringTable.GetString(1027667823), Form1.SET_TYP_OT)
        Form1.reg.SetValue(StringTable.GetString(1027667830), Form1.SET_TYP_HR)

        ' The appearance is set in Form1 before it is saved further down.
        Form1.SET_VZHLED = AppearanceCombo.SelectedIndex

        Form1.reg.SetValue(StringTable.GetString(1027667837), Form1.SET_NA_CAS)
        Form1.reg.SetValue(StringTable.GetString(1027667785), Form1.SET_POCET_ODPOVEDI_MIN)
        Form1.reg.SetValue(StringTable.GetString(1027667801), Form1.SET_POCET_ODPOVEDI_MAX)
        Form1.reg.SetValue(StringTable.GetString(1027667881), Form1.SET_POCET_OTAZEK)

        Form1.reg.SetValue(StringTable.GetString(1027667903), Form1.SET_JED_OTAZKY_AUT)
        Form1.reg.SetValue(StringTable.GetString(1027667854), Form1.SET_JED_OTAZKY_DIL)

        Form1.reg.SetValue(StringTable.GetString(1027667870), Form1.casMAX)

        Form1.reg.SetValue(StringTable.GetString(1027667947), Form1.SET_A_DOBY)
        Form1.reg.SetValue(StringTable.GetString(1027667967), Form1.SET_D_DOBY)

        Form1.reg.SetValue(StringTable.GetString(1027667916), Form1.SET_VYSLEDKY_UKLADAT)
        Form1.reg.SetValue(StringTable.GetString(1027666979), Form1.SET_VYSLEDKY_ZOBRAZIT)

        Form1.reg.SetValue(StringTable.GetString(1027666948), Form1.SET_VZHLED)
        ' Saves a value that this dialog never edits, so it keeps whatever Form1 holds.
        Form1.reg.SetValue(StringTable.GetString(1027666994), Form1.SET_VYSLEDKY_UKLADAT_NA_NET)

        ' Form1 is updated and redrawn after every setting is stored. Setting DialogResult then
        ' closes the modal dialog.
        Form1.nacteni_doby()
        Form1.menu_bled(True)
        Form1.podobrazovka = Form1.menu_tlacitka.None
        Form1.Redraw()
        DialogResult = Windows.Forms.DialogResult.OK
    End Sub

    Private Sub TimeLimitCheck_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimeLimitCheck.CheckedChanged
        MinutesUpDown.Enabled = TimeLimitCheck.Checked
        SecondsUpDown.Enabled = TimeLimitCheck.Checked
    End Sub

    ''' <summary>
    ''' Unlike the other controls, these two checkboxes change Form1 at once rather than on OK, so
    ''' closing without OK keeps the change in memory. They are saved only by OK.
    ''' </summary>
    Private Sub StripedAuthorsCheck_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShortAuthorAnswersCheck.CheckedChanged
        Form1.SET_JED_OTAZKY_AUT = ShortAuthorAnswersCheck.Checked
    End Sub

    Private Sub StripeWorkCheck_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ShortWorkAnswersCheck.CheckedChanged
        Form1.SET_JED_OTAZKY_DIL = ShortWorkAnswersCheck.Checked
    End Sub

    Private Sub ClearResultsButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ClearResultsButton.Click
        ' The results file sits in the user's application data folder and is deleted only if it
        ' exists. The results array then drops to one element and its count becomes 0.
        Dim path As String = ErrorLog.AppendSeparator(Application.UserAppDataPath) & StringTable.GetString(1027668436)
        If IO.File.Exists(path) Then IO.File.Delete(path)
        ReDim Form1.vysledky_pole(0)
        Form1.vysledky_pole_num = 0
        Form1.Redraw()
        ' The background is rebuilt because Form1 has just redrawn without the old results.
        Dim original As Bitmap = New Bitmap(Form1.BackgroundImage)
        Dim image As Bitmap = New Bitmap(Width, Height)
        Dim g As Graphics = Graphics.FromImage(image)
        g.DrawImage(original, New Rectangle(0, 0, Me.ClientSize.Width, Me.ClientSize.Height), New Rectangle(Form1.ClientSize.Width / 2 - Me.ClientSize.Width / 2, Form1.ClientSize.Height / 2 - ClientSize.Height / 2, Me.ClientSize.Width, Me.ClientSize.Height), GraphicsUnit.Pixel)
        Dim shade As New SolidBrush(Color.FromArgb(150, Color.Black))
        g.FillRectangle(shade, 0, 0, Me.ClientSize.Width, Me.ClientSize.Height)
        shade.Dispose() : g.Dispose() : original.Dispose()
        ' The new image is assigned before the old one is disposed, so the form never holds a
        ' disposed background.
        Dim previous As Image = BackgroundImage
        BackgroundImage = image
        If previous IsNot Nothing Then previous.Dispose()
    End Sub

    ''' <summary>
    ''' Mirrors the minimum handler, so the minimum answer count can never exceed the maximum.
    ''' </summary>
    Private Sub MaxAnswersUpDown_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MaxAnswersUpDown.ValueChanged
        MinAnswersUpDown.Maximum = MaxAnswersUpDown.Value

    End Sub
End Class
