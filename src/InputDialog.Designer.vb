<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InputDialog
    Inherits System.Windows.Forms.Form

    Friend WithEvents btnOk As System.Windows.Forms.Button
    Friend WithEvents lblText As System.Windows.Forms.Label
    Friend WithEvents txt As System.Windows.Forms.TextBox

    Private components As System.ComponentModel.IContainer
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then components.Dispose()
        MyBase.Dispose(disposing)
    End Sub
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.btnOk = New System.Windows.Forms.Button
        Me.lblText = New System.Windows.Forms.Label
        Me.txt = New System.Windows.Forms.TextBox
        Me.SuspendLayout()
        Me.btnOk.BackColor = System.Drawing.Color.Peru
        Me.btnOk.FlatAppearance.BorderColor = System.Drawing.Color.Goldenrod
        Me.btnOk.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Gold
        Me.btnOk.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOk.Font = New System.Drawing.Font(StringTable.GetString(1027655239), 9.0!)
        Me.btnOk.Location = New System.Drawing.Point(63, 68)
        Me.btnOk.Name = StringTable.GetString(1027639119)
        Me.btnOk.Size = New System.Drawing.Size(75, 23)
        Me.btnOk.TabIndex = 2
        Me.btnOk.Text = StringTable.GetString(1027639131)
        Me.btnOk.UseVisualStyleBackColor = False
        Me.lblText.AutoSize = True
        Me.lblText.Font = New System.Drawing.Font(StringTable.GetString(1027655407), 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.lblText.ForeColor = System.Drawing.Color.White
        Me.lblText.Location = New System.Drawing.Point(9, 14)
        Me.lblText.Name = StringTable.GetString(1027639202)
        Me.lblText.Size = New System.Drawing.Size(47, 17)
        Me.lblText.TabIndex = 2
        Me.lblText.Text = StringTable.GetString(1027639202)
        Me.txt.BackColor = System.Drawing.Color.FromArgb(CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer), CType(CType(30, Byte), Integer))
        Me.txt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txt.Font = New System.Drawing.Font(StringTable.GetString(1027655407), 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(238, Byte))
        Me.txt.ForeColor = System.Drawing.Color.White
        Me.txt.Location = New System.Drawing.Point(22, 34)
        Me.txt.Name = StringTable.GetString(1027639212)
        Me.txt.Size = New System.Drawing.Size(171, 25)
        Me.txt.TabIndex = 1
        Me.txt.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(205, 103)
        Me.Controls.Add(Me.txt)
        Me.Controls.Add(Me.lblText)
        Me.Controls.Add(Me.btnOk)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = StringTable.GetString(1027639226)
        Me.Opacity = 0.9
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = StringTable.GetString(1027639226)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
