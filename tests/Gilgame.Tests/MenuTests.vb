''' <summary>
''' Drives Form1's main menu through its numbered buttons and checks what each one opens: the topic
''' checklist, the options dialog, the about screen and the exit question. The next assertion reads
''' whatever state the previous click left, such as a disabled menu button or a checked topic. The
''' options test spans two Ui.Run calls, and the second one, with keepStored:=True, only asserts
''' values chosen in the first.
''' </summary>
Public Class MenuTests

    ''' <summary>
    ''' Menu button 2 is expected to show 27 topics, with 0 and 1 checked, lying wholly inside the
    ''' client area, and to keep menu button 1 disabled until OK is pressed.
    ''' </summary>
    <Fact>
    Public Sub TopicsListTheTopicsInsideTheWindowAndOkKeepsTheChoice()
        Ui.Run(Sub(form)
                   Ui.MenuButton(form, 2).PerformClick()
                   Assert.True(form.TopicsCheckList.Visible)
                   Assert.Equal(27, form.TopicsCheckList.Items.Count)
                   Assert.True(form.ClientRectangle.Contains(form.TopicsCheckList.Bounds))
                   Assert.False(Ui.MenuButton(form, 1).Enabled)
                   Assert.Equal({0, 1}, form.TopicsCheckList.CheckedIndices.Cast(Of Integer)())
                   form.TopicsCheckList.SetItemChecked(1, False)
                   form.SubscreenOkButton.PerformClick()
                   Assert.False(form.TopicsCheckList.Visible)
                   Assert.True(Ui.MenuButton(form, 1).Enabled)
                   ' Row 0, still checked, and row 1, unchecked just before OK, are compared with
                   ' StringTable entries of different ids in column 1 of arr_temata. The next test
                   ' expects row 2, never checked, to hold the same entry as row 1.
                   Assert.Equal(StringTable.GetString(1027653960), form.arr_temata(0, 1))
                   Assert.Equal(StringTable.GetString(1027653912), form.arr_temata(1, 1))
               End Sub)
    End Sub

    ''' <summary>
    ''' Only indices 0 and 1 may stay checked: ticking index 2 is undone, and Select all checks just
    ''' those two. The messages list must hold the same StringTable text exactly twice, so an extra
    ''' message or a different one fails.
    ''' </summary>
    <Fact>
    Public Sub TheTrialRefusesATopicPastTheSecond()
        Ui.Run(Sub(form)
                   Dim messages As New List(Of String)
                   Ui.MenuButton(form, 2).PerformClick()
                   Ui.AnswerMessage(messages)
                   form.TopicsCheckList.SetItemChecked(2, True)
                   ' The item is already unchecked when SetItemChecked returns, so the refusal
                   ' happens during that call.
                   Assert.False(form.TopicsCheckList.GetItemChecked(2))
                   form.DeselectAllTopicsButton.PerformClick()
                   Ui.AnswerMessage(messages)
                   form.SelectAllTopicsButton.PerformClick()
                   Assert.Equal({0, 1}, form.TopicsCheckList.CheckedIndices.Cast(Of Integer)())
                   Assert.Equal({StringTable.GetString(1027668402), StringTable.GetString(1027668402)}, messages)
                   form.SubscreenOkButton.PerformClick()
                   Assert.Equal(StringTable.GetString(1027653912), form.arr_temata(2, 1))
               End Sub)
    End Sub

    <Fact>
    Public Sub OptionsAreWrittenAndReadBackAtTheNextStart()
        Ui.Run(Sub(form)
                   Ui.Answer(Of OptionsForm)(Sub(dialog)
                                                 Assert.Equal(30D, dialog.QuestionCountUpDown.Value)
                                                 dialog.QuestionCountUpDown.Value = 7
                                                 dialog.MinutesUpDown.Value = 1
                                                 dialog.SecondsUpDown.Value = 30
                                                 dialog.FiguresCheck.Checked = False
                                                 dialog.DifficultyCombo.SelectedIndex = 1
                                                 dialog.AppearanceCombo.SelectedIndex = 2
                                                 dialog.OkButton.PerformClick()
                                             End Sub)
                   Ui.MenuButton(form, 3).PerformClick()
                   Assert.Equal(7S, form.SET_POCET_OTAZEK)
                   Assert.True(Ui.MenuButton(form, 1).Enabled)
               End Sub)
        ' The second run expects the first run's choices. One minute 30 seconds reads back as
        ' casMAX 90 (1 × 60 + 30). FiguresCheck off gives SET_TYP_HR False with SET_TYP_AD True.
        ' DifficultyCombo index 1 gives pokrocila. AppearanceCombo index 2 gives SET_VZHLED 2,
        ' _doba at Night, and the night background's pixel at (2, 300).
        Ui.Run(Sub(form)
                   Assert.Equal(7S, form.SET_POCET_OTAZEK)
                   Assert.Equal(90, form.casMAX)
                   Assert.False(form.SET_TYP_HR)
                   Assert.True(form.SET_TYP_AD)
                   Assert.Equal(Form1.Difficulty.pokrocila, form.SET_OBTIZNOST)
                   Assert.Equal(CByte(2), form.SET_VZHLED)
                   Assert.Equal(Form1.denni_doba.Night, Ui.Field(form, "_doba"))
                   Assert.Equal(CType(Images.NightBackground, Bitmap).GetPixel(2, 300), CType(form.BackgroundImage, Bitmap).GetPixel(2, 300))
               End Sub, keepStored:=True)
    End Sub

    <Fact>
    Public Sub AboutOpensAndOkCloses()
        Ui.Run(Sub(form)
                   Ui.MenuButton(form, 4).PerformClick()
                   Assert.True(form.SubscreenOkButton.Visible)
                   Assert.False(form.TopicsCheckList.Visible)
                   Assert.False(Ui.MenuButton(form, 4).Enabled)
                   form.SubscreenOkButton.PerformClick()
                   Assert.False(form.SubscreenOkButton.Visible)
                   Assert.True(Ui.MenuButton(form, 4).Enabled)
               End Sub)
    End Sub

    ''' <summary>
    ''' Menu button 5 must ask exactly one StringTable question. With first:=False the form stays
    ''' visible. The next click, given the default reply, leaves the form disposed, which Visible
    ''' alone could not tell apart from hidden.
    ''' </summary>
    <Fact>
    Public Sub ExitAsksAndClosesOnlyOnYes()
        Ui.Run(Sub(form)
                   Dim asked As New List(Of String)
                   Ui.AnswerMessage(asked, first:=False)
                   Ui.MenuButton(form, 5).PerformClick()
                   Assert.Equal({StringTable.GetString(1027667695)}, asked)
                   Assert.True(form.Visible)
                   Ui.AnswerMessage(asked)
                   Ui.MenuButton(form, 5).PerformClick()
                   Assert.True(form.IsDisposed)
               End Sub)
    End Sub

End Class
