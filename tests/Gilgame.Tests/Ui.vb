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
            Return ErrorLog.AppendSeparator(Application.UserAppDataPath) & StringTable.dk(1027668436)
        End Get
    End Property

    Public Sub Run(ByVal body As Action(Of Form1), Optional ByVal keepStored As Boolean = False)
        Dim failure As Exception = Nothing
        Dim worker As New Thread(
            Sub()
                Dim form As Form1 = Nothing
                Try
                    If Not keepStored Then
                        Registry.CurrentUser.DeleteSubKeyTree(Helpers.KeyPath, False)
                        IO.File.Delete(ResultsFile)
                    End If
                    form = AppContext.Current.MainForm()
                    form.Show()
                    Application.DoEvents()
                    body(form)
                Catch ex As Exception
                    failure = ex
                Finally
                    ErrorLog.bj = True
                    If form IsNot Nothing Then form.Close()
                    ErrorLog.bj = False
                End Try
            End Sub)
        worker.SetApartmentState(ApartmentState.STA)
        worker.Start()
        worker.Join()
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub

    ''' <summary>
    ''' The next dialog of type T that opens gets the reply.
    ''' </summary>
    Public Sub Answer(Of T As Form)(ByVal reply As Action(Of T))
        Dim timer As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each open As Form In Application.OpenForms
                    If TypeOf open Is T AndAlso open.Visible Then
                        timer.Stop()
                        reply(CType(open, T))
                        Exit For
                    End If
                Next
            End Sub
        timer.Start()
    End Sub

    Public Function MenuButton(ByVal form As Form1, ByVal number As Integer) As Button
        Return CType(form.Controls(StringTable.dk(1027664370) & number), Button)
    End Function

End Module
