''' <summary>
''' The program's message box: a text and OK, or Yes and No (typ OK or YesNo). Form1.ShowMessage
''' sets it up and reads its DialogResult.
''' </summary>
Public Class MessageDialog
    Inherits System.Windows.Forms.Form

    Friend WithEvents MessageLabel As System.Windows.Forms.Label
    Friend WithEvents FirstButton As System.Windows.Forms.Button
    Friend WithEvents SecondButton As System.Windows.Forms.Button
    ''' <summary>
    ''' Decides what the first button reports: OK when typ is OK, otherwise Yes. The second button
    ''' always reports No.
    ''' </summary>
    Public typ As Form1.MessageButtons = Form1.MessageButtons.OK

    Public Sub New()
        Me.MessageLabel = New System.Windows.Forms.Label()
        Me.FirstButton = New System.Windows.Forms.Button()
        Me.SecondButton = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        Me.MessageLabel.AutoSize = True
        Me.MessageLabel.Font = New System.Drawing.Font(FontFamily.GenericSansSerif, 11.25!, System.Drawing.FontStyle.Italic)
        Me.MessageLabel.ForeColor = System.Drawing.Color.White
        Me.MessageLabel.Location = New System.Drawing.Point(20, 20)
        ' A height of 0 leaves the height free, so the AutoSize label wraps at 500 pixels and
        ' grows downward. The 200 minimum keeps a short message from narrowing it.
        Me.MessageLabel.MaximumSize = New System.Drawing.Size(500, 0)
        Me.MessageLabel.MinimumSize = New System.Drawing.Size(200, 0)
        Me.FirstButton.Location = New System.Drawing.Point(20, 60)
        Me.FirstButton.Size = New System.Drawing.Size(90, 23)
        Me.FirstButton.Text = StringTable.GetString(1027655347)
        Me.SecondButton.Location = New System.Drawing.Point(105, 60)
        Me.SecondButton.Size = New System.Drawing.Size(90, 23)
        Me.BackColor = System.Drawing.Color.Black
        ' This is only a starting size, because PlaceButtons resets Height on Load.
        Me.ClientSize = New System.Drawing.Size(220, 100)
        Me.Controls.Add(Me.MessageLabel)
        Me.Controls.Add(Me.FirstButton)
        Me.Controls.Add(Me.SecondButton)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.ResumeLayout(False)
        Me.PerformLayout()
        ControlStyler.ApplyStyle(FirstButton, ControlStyle.Accept)
        ControlStyler.ApplyStyle(SecondButton, ControlStyle.Accept)
    End Sub

    ''' <summary>
    ''' The buttons sit below the text, however many lines it takes.
    ''' </summary>
    Private Sub PlaceButtons(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        ' Runs on Load, once the label has measured its wrapped text, so Bottom reflects the
        ' number of lines. For example, a label ending at 60 puts the buttons at 75 and the form
        ' height at 75 + 23 + 15 = 113.
        FirstButton.Top = MessageLabel.Bottom + 15
        SecondButton.Top = FirstButton.Top
        Height = FirstButton.Bottom + 15
    End Sub

    Private Sub OnFirstClick(ByVal sender As Object, ByVal e As EventArgs) Handles FirstButton.Click
        ' Setting DialogResult on a modally shown form closes it and returns this value to the
        ' caller.
        DialogResult = If(typ = Form1.MessageButtons.OK, DialogResult.OK, DialogResult.Yes)
    End Sub

    Private Sub OnSecondClick(ByVal sender As Object, ByVal e As EventArgs) Handles SecondButton.Click
        DialogResult = DialogResult.No
    End Sub

    Private Sub DrawBorder(ByVal sender As Object, ByVal e As PaintEventArgs) Handles Me.Paint
        ' The edges are drawn at width-1 and height-1 because DrawRectangle also draws the right
        ' and bottom pixels, which would otherwise fall outside. With no border style, this
        ' outline is the form's only frame.
        e.Graphics.DrawRectangle(Pens.DimGray, 0, 0, ClientSize.Width - 1, ClientSize.Height - 1)
    End Sub

End Class
