''' <summary>
''' The start of the program, and the way its other parts reach the running main form: every
''' name below leads to Form1's default instance, which is the form Main runs.
''' </summary>
Public NotInheritable Class AppContext

    Private Shared ReadOnly _instance As New AppContext

    <STAThread()> _
    Public Shared Sub Main()
        Application.EnableVisualStyles()
        Application.Run(My.Forms.Form1)
    End Sub

    Public Shared ReadOnly Property Current As AppContext
        Get
            Return _instance
        End Get
    End Property

    Public Shared ReadOnly Property Forms As AppContext
        Get
            Return _instance
        End Get
    End Property

    Public Shared Function GetCurrent() As AppContext
        Return _instance
    End Function

    Public Shared Function qq() As AppContext
        Return _instance
    End Function

    Public ReadOnly Property Form1 As Form1
        Get
            Return My.Forms.Form1
        End Get
    End Property

    Public ReadOnly Property Settings As Form1
        Get
            Return My.Forms.Form1
        End Get
    End Property

    Public Function MainForm() As Form1
        Return My.Forms.Form1
    End Function

    Public Function GetSettings() As Form1
        Return My.Forms.Form1
    End Function

    Public Function qy() As Form1
        Return My.Forms.Form1
    End Function

End Class
