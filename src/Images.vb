Imports System.Drawing.Drawing2D

''' <summary>
''' Blank placeholder pictures made in code: the program's art is not part of these sources. Day
''' and night backgrounds are told apart by colour.
''' </summary>
Public NotInheritable Class Images

    Private Shared _button, _day, _night As Image

    Private Shared Function Blank(ByVal width As Integer, ByVal height As Integer, ByVal top As Color, ByVal bottom As Color) As Image
        Dim picture As New Bitmap(width, height)
        Using g As Graphics = Graphics.FromImage(picture), brush As New LinearGradientBrush(New Rectangle(0, 0, width, height), top, bottom, LinearGradientMode.Vertical)
            g.FillRectangle(brush, 0, 0, width, height)
        End Using
        Return picture
    End Function

    ''' <summary>
    ''' The menu buttons' background.
    ''' </summary>
    Public Shared ReadOnly Property ButtonBackground As Image
        Get
            If _button Is Nothing Then _button = Blank(300, 60, Color.FromArgb(90, 60, 30), Color.FromArgb(30, 20, 10))
            Return _button
        End Get
    End Property

    Public Shared ReadOnly Property DayBackground As Image
        Get
            If _day Is Nothing Then _day = Blank(800, 600, Color.FromArgb(70, 110, 160), Color.FromArgb(150, 120, 80))
            Return _day
        End Get
    End Property

    Public Shared ReadOnly Property NightBackground As Image
        Get
            If _night Is Nothing Then _night = Blank(800, 600, Color.FromArgb(5, 5, 30), Color.FromArgb(30, 25, 45))
            Return _night
        End Get
    End Property

End Class
