Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading.Tasks
Imports Microsoft.Win32
Imports Gilgameš.Stubs

''' <summary>
''' Covers the results list: saving after a test and trimming the file, reading the file at start,
''' erasing it from Options, and sending a result over HTTP to a loopback stub or to a port with
''' nothing listening.
''' </summary>
Public Class ResultsTests

    ''' <summary>
    ''' Answers the name box with the given name, and the question whether to send the result.
    ''' </summary>
    Private Shared Sub GiveName(ByVal name As String, ByVal seen As List(Of String), ByVal send As Boolean)
        Ui.Answer(Of InputDialog)(Sub(dialog)
                                      dialog.txt.Text = name
                                      dialog.btnOk.PerformClick()
                                      ' The reply to the send question is set up inside the name
                                      ' dialog callback, right after btnOk. Send passes True for
                                      ' Eva and False for Bob, and the stub is expected to keep
                                      ' exactly one line.
                                      Ui.AnswerMessage(seen, first:=send)
                                  End Sub)
    End Sub

    <Fact>
    Public Sub ASavedResultIsListedOnTheMenuWithSixEarlierOnes()
        ' There are eight earlier lines, old1 to old8. After Eva's result the file must hold old3
        ' to old8 and then Eva, seven lines in all. Skip(2) drops old1 and old2, so only the six
        ' newest earlier results remain.
        Dim earlier As IEnumerable(Of String) = Enumerable.Range(1, 8).Select(Function(i) "old" & i & "|10|5|50")
        Ui.Run(Sub(form)
                   Dim seen As New List(Of String)
                   Ui.StartTest(form, 1, save:=True)
                   Ui.Answer(Of InputDialog)(Sub(dialog)
                                                 ' OK with an empty name must leave the dialog open
                                                 ' and produce the first text in seen. The second
                                                 ' text, answered with first:=False, is the one Send
                                                 ' expects first, so this result is not sent.
                                                 Ui.AnswerMessage(seen)
                                                 dialog.txt.Text = String.Empty
                                                 dialog.btnOk.PerformClick()
                                                 Assert.True(dialog.Visible)
                                                 dialog.txt.Text = "Eva"
                                                 Ui.AnswerMessage(seen, first:=False)
                                                 dialog.btnOk.PerformClick()
                                             End Sub)
                   form.NextButton.PerformClick()
                   Assert.Equal({StringTable.GetString(1027639168), StringTable.GetString(1027668857)}, seen)
                   Dim lines As String() = File.ReadAllLines(Ui.ResultsFile)
                   Assert.Equal(earlier.Skip(2), lines.Take(6))
                   Assert.Equal(7, lines.Length)
                   Assert.StartsWith("Eva|", lines(6))
                   Ui.AnswerMessage(seen)
                   form.MenuButton.PerformClick()
                   ' The in-memory list must match the trimmed file, with seven entries and Eva at
                   ' index 6. The name is also kept in reg under a StringTable value name.
                   Assert.Equal(7S, form.vysledky_pole_num)
                   Assert.Equal("Eva", form.vysledky_pole(6)(0))
                   Assert.Equal("Eva", form.reg.GetValue(StringTable.GetString(1027668753)))
               End Sub, prepare:=Sub() File.WriteAllLines(Ui.ResultsFile, earlier))
    End Sub

    ''' <summary>
    ''' Of the five lines, only ok|10|5|50 and the 40-letter name line have exactly four fields. The
    ''' three-field line, the empty line and the five-field line are skipped, which gives a count of
    ''' 2. The long name is cut to 30 letters plus a StringTable suffix.
    ''' </summary>
    <Fact>
    Public Sub MalformedLinesAreSkippedAndLongNamesCut()
        Ui.Run(Sub(form)
                   Assert.Equal(2S, form.vysledky_pole_num)
                   Assert.Equal("ok", form.vysledky_pole(0)(0))
                   Assert.Equal(New String("n"c, 30) & StringTable.GetString(1027667246), form.vysledky_pole(1)(0))
               End Sub, prepare:=Sub() File.WriteAllLines(Ui.ResultsFile, {"ok|10|5|50", "bad|10|5", String.Empty, "x|1|2|3|4", New String("n"c, 40) & "|10|5|50"}))
    End Sub

    <Fact>
    Public Sub EraseInOptionsEmptiesTheListAndTheFile()
        Ui.Run(Sub(form)
                   Assert.Equal(1S, form.vysledky_pole_num)
                   Ui.Answer(Of OptionsForm)(Sub(dialog)
                                                 dialog.ClearResultsButton.PerformClick()
                                                 dialog.OkButton.PerformClick()
                                             End Sub)
                   Ui.MenuButton(form, 3).PerformClick()
                   ' Erasing must delete the file rather than empty it, and the count drops from 1
                   ' to 0.
                   Assert.False(File.Exists(Ui.ResultsFile))
                   Assert.Equal(0S, form.vysledky_pole_num)
               End Sub, prepare:=Sub() File.WriteAllLines(Ui.ResultsFile, {"ok|10|5|50"}))
    End Sub

    Private Shared Function FreePort() As Integer
        ' Port 0 lets the system pick an unused loopback port. The probe is stopped at once so
        ' that the stub can take that number, or so that nothing listens on it in
        ' NoServerGivesTheFailureMessage.
        Dim probe As New TcpListener(IPAddress.Loopback, 0)
        probe.Start()
        FreePort = CType(probe.LocalEndpoint, IPEndPoint).Port
        probe.Stop()
    End Function

    Private Shared Sub PointAt(ByVal port As Integer)
        Using key As RegistryKey = Registry.CurrentUser.CreateSubKey(Helpers.KeyPath)
            key.SetValue("ResultsServer", "http://127.0.0.1:" & port & "/")
        End Using
    End Sub

    ''' <summary>
    ''' Finishes a one-question test as Eva, sends the result to the server on the port, and gives
    ''' the messages shown and the install id. In the same run a second result is then saved and
    ''' Options still writes: the send must leave the settings key alive.
    ''' </summary>
    Private Shared Function Send(ByVal port As Integer, Optional ByRef installId As String = Nothing) As List(Of String)
        Dim seen As New List(Of String)
        Dim id As String = Nothing
        Ui.Run(Sub(form)
                   Ui.StartTest(form, 1, save:=True)
                   GiveName("Eva", seen, True)
                   Ui.AnswerMessage(seen)
                   form.NextButton.PerformClick()
                   id = form.reg.GetValue("InstallId").ToString()
                   ' Later messages go into more, so the list Send returns keeps only the two
                   ' texts from Eva's send.
                   Dim more As New List(Of String)
                   Ui.AnswerMessage(more)
                   form.MenuButton.PerformClick()
                   Ui.StartTest(form, 1, save:=True)
                   GiveName("Bob", more, False)
                   form.NextButton.PerformClick()
                   Ui.AnswerMessage(more)
                   form.MenuButton.PerformClick()
                   Assert.Equal({"Eva", "Bob"}, File.ReadAllLines(Ui.ResultsFile).Skip(1).Select(Function(line) line.Split("|"c)(0)))
                   Assert.Equal(2S, form.vysledky_pole_num)
                   Assert.Equal("Bob", form.reg.GetValue(StringTable.GetString(1027668753)))
                   Ui.Answer(Of OptionsForm)(Sub(dialog)
                                                 dialog.QuestionCountUpDown.Value = 7
                                                 dialog.OkButton.PerformClick()
                                             End Sub)
                   Ui.MenuButton(form, 3).PerformClick()
                   ' Assert.Equal compares the boxed value with Integer 7, so the count must be
                   ' stored as a 32-bit integer; a string "7" would fail.
                   Assert.Equal(7, form.reg.GetValue(StringTable.GetString(1027667881)))
               End Sub, prepare:=Sub() PointAt(port))
        ' Visual Basic does not allow a ByRef parameter inside a lambda, so the id passes through
        ' the local id and is copied out after Ui.Run returns.
        installId = id
        Return seen
    End Function

    <Fact>
    Public Sub ASentResultGetsTheServersAnswerAndTheStubKeepsIt()
        Dim port As Integer = FreePort()
        Dim store As String = Path.GetTempFileName()
        Dim listener As HttpListener = ResultsServer.Start(port)
        ' Serve answers a single request on a worker task. Waiting 30 seconds fails the test
        ' instead of hanging if no request comes, and listener.Stop in Finally also ends a
        ' GetContext that is still waiting.
        Dim server As Task = Task.Run(Sub() ResultsServer.Serve(listener.GetContext(), store))
        Try
            Dim installId As String = Nothing
            Assert.Equal({StringTable.GetString(1027668857), StringTable.GetString(1027638969)}, Send(port, installId))
            Assert.True(server.Wait(TimeSpan.FromSeconds(30)))
            Dim kept As String() = File.ReadAllLines(store)
            Assert.Single(kept)
            ' The stub's one line is tab-separated, and its first two fields must be the InstallId
            ' read from reg and the name Eva.
            Assert.Equal({installId, "Eva"}, kept(0).Split(ControlChars.Tab).Take(2))
        Finally
            listener.Stop()
            File.Delete(store)
        End Try
    End Sub

    <Fact>
    Public Sub NoServerGivesTheFailureMessage()
        ' Nothing listens on the freed port, so the send question is the same as in the successful
        ' case and only the second text differs.
        Assert.Equal({StringTable.GetString(1027668857), StringTable.GetString(1027638988)}, Send(FreePort()))
    End Sub

End Class
