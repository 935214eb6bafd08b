Imports System.IO
Imports System.Reflection
Imports Xunit

' The tests share the program's settings and forms, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>A fresh database for each test, and answers to the dialogs that a step opens.</summary>
Friend Module TestSupport

    ''' <summary>Points the program at a new database file, made from the shipped schema on first use.</summary>
    Friend Sub UseFreshDatabase()
        Dim file As String = Path.Combine(Path.GetTempPath(), "timeclock-test-" & Guid.NewGuid().ToString("N") & ".db")
        Global.RENBEDOR.TimeClock.My.MySettings.Default("TimeClockConnectionString") = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & file
    End Sub

    ''' <summary>
    ''' Runs a step; each modal form that becomes visible while it runs (dialogs and message boxes)
    ''' is handed, in order, to the next answer, which must close or hide it.
    ''' </summary>
    Friend Sub Answering(ByVal [step] As Action, ByVal ParamArray answers() As Action(Of Form))
        Dim pending As New Queue(Of Action(Of Form))(answers)
        Dim seen As New HashSet(Of Form)(VisibleForms())
        Dim unexpected As String = Nothing
        Dim failure As Exception = Nothing
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each f As Form In VisibleForms()
                    If seen.Add(f) Then
                        If pending.Count = 0 Then
                            unexpected = If(unexpected, f.Text & ": " & MessageText(f))
                            f.BeginInvoke(New Action(AddressOf f.Close))
                        Else
                            Dim answer As Action(Of Form) = pending.Dequeue()
                            f.BeginInvoke(New Action(
                                Sub()
                                    Try
                                        answer(f)
                                    Catch ex As Exception
                                        failure = If(failure, ex)
                                        f.Close()
                                    End Try
                                End Sub))
                        End If
                    End If
                Next
                seen.RemoveWhere(Function(f) Not f.Visible)
            End Sub
        timer.Start()
        Try
            [step]()
        Finally
            timer.Stop()
            timer.Dispose()
        End Try
        If failure IsNot Nothing Then Throw New Exception("A dialog's answer failed", failure)
        Assert.True(unexpected Is Nothing, "Unexpected dialog: " & unexpected)
        Assert.True(pending.Count = 0, pending.Count & " dialog(s) expected but not shown")
    End Sub

    Private Function VisibleForms() As List(Of Form)
        Return Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible AndAlso f.Modal).ToList()
    End Function

    ''' <summary>The text of a message box (Mono's message box form keeps it in a private field).</summary>
    Friend Function MessageText(ByVal box As Form) As String
        Dim field As FieldInfo = box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
        Return If(field Is Nothing, box.Text, CStr(field.GetValue(box)))
    End Function

    ''' <summary>An answer that checks a message box's text and closes it with the given button.</summary>
    Friend Function Message(ByVal expected As String, Optional ByVal result As DialogResult = DialogResult.OK) As Action(Of Form)
        Return Sub(box)
                   Assert.Contains(expected, MessageText(box))
                   box.DialogResult = result
               End Sub
    End Function
End Module
