''' <summary>
''' Checks that the form opens with an 800 by 600 client area and that menu buttons 1 to 5 are all
''' visible and enabled.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartShowsTheMainMenuWithItsFiveButtons()
        Ui.Run(Sub(form)
                   Assert.Equal(New Size(800, 600), form.ClientSize)
                   For number As Integer = 1 To 5
                       Assert.True(Ui.MenuButton(form, number).Visible)
                       Assert.True(Ui.MenuButton(form, number).Enabled)
                   Next
               End Sub)
    End Sub

End Class
