''' <summary>
''' Gives buttons the look of their role, and makes the keys that authors are kept under.
''' </summary>
Public Module ControlStyler

    Public Enum ControlStyle : Normal : Dialog : Action : Navigation : Accept : End Enum

    Public Sub ApplyStyle(ByVal control As Control, ByVal style As ControlStyle)
        Dim button As Button = TryCast(control, Button)
        If button Is Nothing Then Return
        button.FlatStyle = FlatStyle.Flat
        button.UseVisualStyleBackColor = False
        Select Case style
            Case ControlStyle.Dialog
                button.BackColor = Color.FromArgb(40, 40, 40)
                button.ForeColor = Color.White
                button.FlatAppearance.BorderColor = Color.Gray
                button.FlatAppearance.MouseOverBackColor = Color.DimGray
            Case ControlStyle.Action, ControlStyle.Accept
                button.BackColor = Color.Peru
                button.ForeColor = Color.Black
                button.FlatAppearance.BorderColor = Color.Goldenrod
                button.FlatAppearance.MouseOverBackColor = Color.Gold
            Case ControlStyle.Navigation
                button.BackColor = Color.DarkSeaGreen
                button.ForeColor = Color.Black
                button.FlatAppearance.BorderColor = Color.DarkGreen
                button.FlatAppearance.MouseOverBackColor = Color.LightSteelBlue
            Case Else
                button.BackColor = Color.Gainsboro
                button.FlatAppearance.BorderColor = Color.Gray
                button.FlatAppearance.MouseOverBackColor = Color.White
        End Select
    End Sub

    ''' <summary>
    ''' The key an author or a work is kept under: its name trimmed and in capitals.
    ''' </summary>
    Public Function MakeKey(ByVal name As String) As String
        Return name.Trim().ToUpperInvariant()
    End Function

End Module
