Imports System.Collections.Concurrent
Imports System.Threading

''' <summary>
''' Runs test bodies on one long-lived UI thread, so that the program's default form instances
''' (which are kept per thread) are the same in every test, and answers the program's modal
''' message boxes and file dialogs from a queue the test fills.
''' </summary>
Public Module Ui
    Private ReadOnly work As New BlockingCollection(Of Action)
    Private uiThread As Thread
    Private ReadOnly answers As New Queue(Of String)
    Private answerTimer As System.Windows.Forms.Timer
    Private formFailure As Exception
    ''' <summary>The texts of the message boxes answered so far.</summary>
    Public ReadOnly Messages As New List(Of String)

    Friend ReadOnly Property Forms As Global.FendeBex.My.MyProject.MyForms
        Get
            Return Global.FendeBex.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Runs the body on the UI thread and rethrows what it throws.</summary>
    Public Sub Run(ByVal body As Action)
        SyncLock work
            If uiThread Is Nothing Then
                uiThread = New Thread(Sub()
                                          For Each a As Action In work.GetConsumingEnumerable()
                                              a()
                                          Next
                                      End Sub)
                uiThread.SetApartmentState(ApartmentState.STA)
                uiThread.IsBackground = True
                uiThread.Start()
            End If
        End SyncLock
        Dim failure As Exception = Nothing
        Using done As New ManualResetEventSlim()
            work.Add(Sub()
                         Try
                             If answerTimer Is Nothing Then
                                 answerTimer = New System.Windows.Forms.Timer With {.Interval = 50}
                                 AddHandler answerTimer.Tick, AddressOf AnswerDialogs
                                 answerTimer.Start()
                                 AddHandler Application.ThreadException, Sub(o, ev) formFailure = ev.Exception
                             End If
                             formFailure = Nothing
                             answers.Clear()
                             Messages.Clear()
                             body()
                             If formFailure IsNot Nothing Then failure = formFailure
                         Catch ex As Exception
                             failure = ex
                         Finally
                             done.Set()
                         End Try
                     End Sub)
            done.Wait()
        End Using
        If failure IsNot Nothing Then Runtime.ExceptionServices.ExceptionDispatchInfo.Capture(failure).Throw()
    End Sub

    ''' <summary>
    ''' Queues answers for the next dialogs: a button caption ("Yes", "No", "OK", "Cancel") for a
    ''' message box, a file path (or "Cancel") for a file dialog.
    ''' </summary>
    Public Sub Answer(ByVal ParamArray texts() As String)
        For Each t As String In texts
            answers.Enqueue(t)
        Next
    End Sub

    ''' <summary>
    ''' Shows main (its Load takes the command line as the project path), then makes the project
    ''' "p" in a fresh temp folder the open one and gives its path; part files are that path plus
    ''' their suffix.
    ''' </summary>
    Public Function NewProject() As String
        Forms.main.Show()
        Dim dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Directory.CreateDirectory(dir)
        Forms.masirs.masir1.Text = Path.Combine(dir, "p")
        Return Forms.masirs.masir1.Text
    End Function

    ''' <summary>The fields of a part file, read with Input as the program reads them.</summary>
    Public Function Fields(ByVal part As String) As List(Of String)
        Dim all As New List(Of String)
        Dim s As String = ""
        Dim f As Integer = FreeFile()
        FileOpen(f, part, OpenMode.Input)
        Do While Not EOF(f)
            Input(f, s)
            all.Add(s)
        Loop
        FileClose(f)
        Return all
    End Function

    ''' <summary>The entities of a drawing held by the CAD stand-in.</summary>
    Friend Function Entities(ByVal hDwg As Integer) As List(Of FendeBex.CadEntity)
        Return FendeBex.CadDrawing.Find(Of FendeBex.CadDrawing)(hDwg).Entities
    End Function

    ''' <summary>
    ''' Runs show, which opens a print preview, and gives the pages the preview renders of its
    ''' document once shown; the preview is then closed.
    ''' </summary>
    Public Function PreviewPages(ByVal show As Action) As Integer
        Dim pages As Integer = -1
        Dim closer As New System.Windows.Forms.Timer With {.Interval = 100}
        AddHandler closer.Tick, Sub()
                                    Dim dlg = Application.OpenForms.OfType(Of PrintPreviewDialog)().FirstOrDefault(Function(f) f.Visible)
                                    If dlg Is Nothing Then Return
                                    If pages < 0 Then
                                        pages = 0
                                        AddHandler dlg.Document.PrintPage, Sub() pages += 1
                                        dlg.PrintPreviewControl.InvalidatePreview()
                                        dlg.PrintPreviewControl.Refresh()
                                    End If
                                    dlg.Close()
                                End Sub
        closer.Start()
        show()
        closer.Dispose()
        Return pages
    End Function

    ''' <summary>Lets the forms handle their pending messages.</summary>
    Public Sub Pump()
        For k As Integer = 1 To 5
            Application.DoEvents()
        Next
    End Sub

    Private Sub AnswerDialogs(ByVal sender As Object, ByVal e As EventArgs)
        ' The last opened first: a dialog opened over another one is answered first.
        For Each f As Form In Application.OpenForms.Cast(Of Form)().Reverse()
            If Not f.Modal OrElse Not f.Visible Then Continue For
            Dim kind As String = f.GetType().Name
            If kind = "MessageBoxForm" Then
                Messages.Add(MessageText(f))
                Dim reply As String = If(answers.Count > 0, answers.Dequeue(), "OK")
                For Each b As Button In AllControls(f).OfType(Of Button)()
                    If b.Text.Replace("&", "") = reply Then
                        b.PerformClick()
                        Return
                    End If
                Next
                f.DialogResult = DialogResult.Cancel
                f.Close()
                Return
            ElseIf kind = "DialogForm" Then
                Dim reply As String = If(answers.Count > 0, answers.Dequeue(), "Cancel")
                AnswerFileDialog(f, reply)
                Return
            End If
        Next
    End Sub

    Private Function MessageText(ByVal f As Form) As String
        Dim field = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        If field IsNot Nothing Then Return CStr(field.GetValue(f))
        Return f.Text
    End Function

    Private Sub AnswerFileDialog(ByVal f As Form, ByVal reply As String)
        Dim flags = Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance
        Dim owner As Object = f.GetType().GetField("owner", flags).GetValue(f)
        If reply <> "Cancel" Then CType(GetType(FileDialog).GetField("fileNameComboBox", flags).GetValue(owner), Control).Text = reply
        CType(GetType(FileDialog).GetField(If(reply = "Cancel", "cancelButton", "openSaveButton"), flags).GetValue(owner), Button).PerformClick()
    End Sub

    Private Iterator Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        For Each c As Control In parent.Controls
            Yield c
            For Each child In AllControls(c)
                Yield child
            Next
        Next
    End Function
End Module
