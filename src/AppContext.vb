''' <summary>
''' The start of the program: it runs Form1's default instance, which the other parts reach as
''' Form1.
''' </summary>
Public NotInheritable Class AppContext

    <STAThread()> _
    Public Shared Sub Main()
        Application.EnableVisualStyles()
        Application.Run(My.Forms.Form1)
    End Sub

End Class
