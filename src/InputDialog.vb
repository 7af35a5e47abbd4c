''' <summary>
''' Asks for a line of text in txt. OK sets DialogResult to OK only when the box is not empty;
''' otherwise a message is shown through Form1 and the dialog stays open. Painting adds a dark grey
''' one-pixel border.
''' </summary>
Public Class InputDialog
    Public typ As Integer = 0
    Private Sub InputDialog_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        Me.Text = Application.ProductName
        ControlStyler.ApplyStyle(btnOk, ControlStyler.ControlStyle.Accept)
    End Sub
    Private Sub btnOk_Click(sender As Object, e As System.EventArgs) Handles btnOk.Click
        If Not (txt.Text = String.Empty) Then
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Else
            Form1.ShowMessage(StringTable.GetString(1027639168), Form1.MessageButtons.OK)
        End If
    End Sub
    Private Sub InputDialog_Paint(sender As Object, e As System.Windows.Forms.PaintEventArgs) Handles MyBase.Paint
        Dim g As Graphics = CreateGraphics()
        Dim border As New Pen(Color.FromArgb(50, 50, 50))
        ' Subtracting 1 keeps the right and bottom edges inside the client area.
        g.DrawRectangle(border, 0, 0, Me.ClientRectangle.Width - 1, Me.ClientRectangle.Height - 1)
        border.Dispose()
        g.Dispose()
    End Sub
    Sub New()
        InitializeComponent()
    End Sub
End Class
