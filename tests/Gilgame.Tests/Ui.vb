Imports System.Reflection
Imports System.Threading
Imports Microsoft.Win32

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the program's main form as AppContext.Main does (Form1's default instance), each test
''' on a thread of its own so that it gets a new form, with no stored settings or results; and
''' answers the program's modal dialogs from inside their message loops.
''' </summary>
Friend Module Ui

    Public ReadOnly Property ResultsFile As String
        Get
            Return ErrorLog.AppendSeparator(Application.UserAppDataPath) & StringTable.GetString(1027668436)
        End Get
    End Property

    Public Sub Run(ByVal body As Action(Of Form1), Optional ByVal keepStored As Boolean = False, Optional ByVal prepare As Action = Nothing)
        Dim failure As Exception = Nothing
        Dim worker As New Thread(
            Sub()
                Dim form As Form1 = Nothing
                Try
                    If Not keepStored Then
                        Registry.CurrentUser.DeleteSubKeyTree(Helpers.KeyPath, False)
                        IO.File.Delete(ResultsFile)
                    End If
                    If prepare IsNot Nothing Then prepare()
                    form = Global.Gilgameš.My.MyProject.Forms.Form1
                    form.Show()
                    Application.DoEvents()
                    body(form)
                Catch ex As Exception
                    failure = ex
                Finally
                    ErrorLog.SkipCloseConfirmation = True
                    If form IsNot Nothing Then form.Close()
                    ErrorLog.SkipCloseConfirmation = False
                End Try
            End Sub)
        worker.SetApartmentState(ApartmentState.STA)
        worker.IsBackground = True
        worker.Start()
        If Not worker.Join(TimeSpan.FromSeconds(60)) Then Throw New TimeoutException("The form did not finish, a dialog may be left open.")
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    <ThreadStatic> Private _answered As HashSet(Of Form)

    ''' <summary>
    ''' The next dialog of type T that opens gets the reply.
    ''' </summary>
    Public Sub Answer(Of T As Form)(ByVal reply As Action(Of T))
        If _answered Is Nothing Then _answered = New HashSet(Of Form)
        Dim timer As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each open As Form In Application.OpenForms
                    If TypeOf open Is T AndAlso open.Visible AndAlso _answered.Add(open) Then
                        timer.Stop()
                        reply(CType(open, T))
                        Exit For
                    End If
                Next
            End Sub
        timer.Start()
    End Sub

    ''' <summary>
    ''' The next message box is answered with its first button (OK or Yes) or its second (No), and
    ''' its text is added to seen.
    ''' </summary>
    Public Sub AnswerMessage(ByVal seen As List(Of String), Optional ByVal first As Boolean = True)
        Answer(Of MessageDialog)(Sub(dialog)
                                     seen.Add(dialog.MessageLabel.Text)
                                     If first Then dialog.FirstButton.PerformClick() Else dialog.SecondButton.PerformClick()
                                 End Sub)
    End Sub

    Public Function MenuButton(ByVal form As Form1, ByVal number As Integer) As Button
        Return CType(form.Controls(StringTable.GetString(1027664370) & number), Button)
    End Function

    Public Function Field(ByVal owner As Object, ByVal name As String) As Object
        Return owner.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(owner)
    End Function

    Public Sub SetField(ByVal owner As Object, ByVal name As String, ByVal value As Object)
        owner.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).SetValue(owner, value)
    End Sub

    ''' <summary>
    ''' Raises a control's or timer's event as Windows Forms does, through its protected On method.
    ''' </summary>
    Public Sub Raise(ByVal source As Object, ByVal method As String, ByVal args As EventArgs)
        source.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, New Type() {args.GetType()}, Nothing).Invoke(source, New Object() {args})
    End Sub

    Public Sub Tick(ByVal form As Form1, Optional ByVal times As Integer = 1)
        For i As Integer = 1 To times
            Raise(form.SecondTimer, "OnTick", EventArgs.Empty)
        Next
    End Sub

    Public Function Click() As MouseEventArgs
        Return New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)
    End Function

    ''' <summary>
    ''' Starts a test from the main menu with the given number of questions, not saving results.
    ''' </summary>
    Public Sub StartTest(ByVal form As Form1, Optional ByVal questions As Short = 4, Optional ByVal save As Boolean = False)
        form.SET_POCET_OTAZEK = questions
        form.SET_VYSLEDKY_UKLADAT = save
        MenuButton(form, 1).PerformClick()
    End Sub

    ''' <summary>
    ''' The entries of the test: kind, text, offered answers, right answers, topic.
    ''' </summary>
    Public Function Questions(ByVal form As Form1) As List(Of String())
        Return CType(Field(form, "_questions"), ArrayList).Cast(Of String()).ToList()
    End Function

    Public Function Current(ByVal form As Form1) As String()
        Return Questions(form)(CInt(Field(form, "_currentQuestion")))
    End Function

    Public Function AnswerBoxes(ByVal form As Form1) As List(Of CheckBox)
        Return CType(Field(form, "_answerBoxNames"), ArrayList).Cast(Of String).Select(Function(name) CType(form.Controls(name), CheckBox)).ToList()
    End Function

    ''' <summary>
    ''' Ticks the boxes of the current question whose texts are given.
    ''' </summary>
    Public Sub Tick(ByVal form As Form1, ByVal answers As IEnumerable(Of String))
        For Each box As CheckBox In AnswerBoxes(form)
            box.Checked = answers.Contains(box.Text)
        Next
    End Sub

    Public Function SuccessRate(ByVal form As Form1) As Single
        Return CSng(Field(Field(form, "_resultSummary"), "SuccessRate"))
    End Function

End Module
