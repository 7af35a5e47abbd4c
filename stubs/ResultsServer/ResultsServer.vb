Imports System.Collections.Specialized
Imports System.IO
Imports System.Net
Imports System.Web

''' <summary>
''' Stand-in for the results server, which is not part of these sources. A console program that
''' listens on the loopback address, reads the fields that Form1.SubmitResults posts (under the same
''' StringTable numbers), checks the check field against the install id, keeps every accepted
''' result as a line of a file and answers "1" (accepted) or "0" (refused).
''' Start: mono ResultsServer.exe [port, 8731 by default] [file, results.txt by default]
''' </summary>
Public Module ResultsServer

    ''' <summary>
    ''' The posted fields: check, install id, name, points, answers, right answers, time, difficulty.
    ''' </summary>
    Private ReadOnly Fields() As Integer = {1027638838, 1027657054, 1027638787, 1027638799, 1027638808, 1027638891, 1027638901, 1027638851}

    Public Sub Main(ByVal args() As String)
        Dim listener As HttpListener = Start(If(args.Length > 0, CInt(args(0)), 8731))
        Dim store As String = If(args.Length > 1, args(1), "results.txt")
        Console.WriteLine("Results server listening on " & listener.Prefixes(0) & ", keeping results in " & Path.GetFullPath(store))
        Do
            Serve(listener.GetContext(), store)
        Loop
    End Sub

    Public Function Start(ByVal port As Integer) As HttpListener
        Dim listener As New HttpListener
        listener.Prefixes.Add("http://127.0.0.1:" & port & "/")
        listener.Start()
        Return listener
    End Function

    Public Sub Serve(ByVal context As HttpListenerContext, ByVal store As String)
        Dim body As String
        Using reader As New StreamReader(context.Request.InputStream, Text.Encoding.UTF8)
            body = reader.ReadToEnd()
        End Using
        Dim answer As Byte() = Text.Encoding.UTF8.GetBytes(Accept(HttpUtility.ParseQueryString(body, Text.Encoding.UTF8), store))
        context.Response.OutputStream.Write(answer, 0, answer.Length)
        context.Response.Close()
    End Sub

    ''' <summary>
    ''' Keeps a result whose fields are all there and whose check field is the install id reversed,
    ''' with 0 written 5 and 1 written 7.
    ''' </summary>
    Public Function Accept(ByVal posted As NameValueCollection, ByVal store As String) As String
        Dim values As New List(Of String)
        For Each id As Integer In Fields
            If posted(StringTable.GetString(id)) Is Nothing Then Return StringTable.GetString(1027653912)
            values.Add(posted(StringTable.GetString(id)))
        Next
        If values(0) <> StrReverse(values(1)).Replace("0", "5").Replace("1", "7") Then Return StringTable.GetString(1027653912)
        File.AppendAllText(store, String.Join(vbTab, values.GetRange(1, values.Count - 1)) & Environment.NewLine)
        Return StringTable.GetString(1027653960)
    End Function

End Module
