Imports System.IO
Imports System.Reflection
Imports Mono.Data.Sqlite
Imports Xunit

' The tests share the program's settings and forms, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>A fresh database for each test, and answers to the dialogs that a step opens.</summary>
Friend Module TestSupport

    Private DatabaseFile As String

    ''' <summary>Points the program at a new database file, made from the shipped schema on first use.</summary>
    Friend Sub UseFreshDatabase()
        DatabaseFile = Path.Combine(Path.GetTempPath(), "timeclock-test-" & Guid.NewGuid().ToString("N") & ".db")
        Global.RENBEDOR.TimeClock.My.MySettings.Default("TimeClockConnectionString") = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & DatabaseFile
    End Sub

    ''' <summary>Reads the test's database directly, for what the program has no reader of.</summary>
    Friend Function Query(ByVal sql As String) As DataTable
        Dim table As New DataTable
        Using adapter As New SqliteDataAdapter(sql, "Data Source=" & DatabaseFile)
            adapter.Fill(table)
        End Using
        Return table
    End Function

    ''' <summary>A finished punch at the given times (the program itself only punches at Now).</summary>
    Friend Sub AddPunch(ByVal employeeID As Integer, ByVal companyID As Integer, ByVal projectID As Integer, ByVal taskID As Integer, ByVal punchIn As Date, ByVal punchOut As Date)
        Using connection As New SqliteConnection("Data Source=" & DatabaseFile)
            connection.Open()
            Using command As New SqliteCommand("insert into tblEmployeeTimeCard (EmployeeID, CompanyID, ProjectID, TaskID, PunchInTime, PunchOutTime) values (@e, @c, @p, @t, @in, @out)", connection)
                command.Parameters.AddWithValue("@e", employeeID)
                command.Parameters.AddWithValue("@c", companyID)
                command.Parameters.AddWithValue("@p", projectID)
                command.Parameters.AddWithValue("@t", taskID)
                command.Parameters.AddWithValue("@in", punchIn.ToString("yyyy-MM-dd HH:mm:ss"))
                command.Parameters.AddWithValue("@out", punchOut.ToString("yyyy-MM-dd HH:mm:ss"))
                command.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    Friend Sub AddCompany(ByVal name As String)
        Assert.True(New clsUtilities With {.CompanyName = name, .State = 1}.SaveCompanyData())
    End Sub

    Friend Sub AddProject(ByVal companyID As Integer, ByVal name As String)
        Call New clsUtilities With {.CompanyID = companyID, .ProjectName = name}.SaveProject()
    End Sub

    Friend Sub AddTask(ByVal companyID As Integer, ByVal projectID As Integer, ByVal name As String)
        Call New clsUtilities With {.CompanyID = companyID, .ProjectID = projectID, .TaskName = name}.SaveTask()
    End Sub

    Friend Sub AddEmployee(ByVal companyID As Integer, ByVal lastName As String, ByVal pin As Integer, Optional ByVal active As Boolean = True)
        Assert.True(New clsUtilities With {.CompanyID = companyID, .LastName = lastName, .FirstName = "Pat", .PIN = pin, .Active = active}.SaveEmployee())
    End Sub

    ''' <summary>Runs a step with the regional settings of the named culture.</summary>
    Friend Sub InCulture(ByVal name As String, ByVal [step] As Action)
        Dim culture As Globalization.CultureInfo = Threading.Thread.CurrentThread.CurrentCulture
        Threading.Thread.CurrentThread.CurrentCulture = New Globalization.CultureInfo(name)
        Try
            [step]()
        Finally
            Threading.Thread.CurrentThread.CurrentCulture = culture
        End Try
    End Sub

    ''' <summary>
    ''' Runs a step; each modal form that becomes visible while it runs (dialogs and message boxes)
    ''' is handed, in order, to the next answer, which must close or hide it.
    ''' </summary>
    Friend Sub Answering(ByVal [step] As Action, ByVal ParamArray answers() As Action(Of Form))
        Dim pending As New Queue(Of Action(Of Form))(answers)
        Dim boxes As New List(Of Form)
        Dim seen As New HashSet(Of Form)(VisibleForms())
        Dim unexpected As String = Nothing
        Dim failure As Exception = Nothing
        Dim timer As New Timer With {.Interval = 50}
        AddHandler timer.Tick,
            Sub()
                For Each f As Form In VisibleForms()
                    If seen.Add(f) Then
                        ' A dialog shown again (as the same object) counts as new once hidden.
                        AddHandler f.VisibleChanged, Sub() If Not f.Visible Then seen.Remove(f)
                        If MessageField(f) IsNot Nothing Then boxes.Add(f)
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
            ' Disposed here rather than by Mono's finalizer, which lays out their owner dialogs.
            boxes.ForEach(Sub(box) box.Dispose())
        End Try
        If failure IsNot Nothing Then Throw New Exception("A dialog's answer failed", failure)
        Assert.True(unexpected Is Nothing, "Unexpected dialog: " & unexpected)
        Assert.True(pending.Count = 0, pending.Count & " dialog(s) expected but not shown")
    End Sub

    Private Function VisibleForms() As List(Of Form)
        Return Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Visible AndAlso f.Modal).ToList()
    End Function

    ''' <summary>Shows the main window as the program does; the licence dialog that its Load opens is closed.</summary>
    Friend Function StartMain() As frmMain
        Dim main As New frmMain
        Answering(Sub() main.Show(), Sub(dialog) dialog.Close())
        Return main
    End Function

    ''' <summary>Clicks the toolbar button of the tool with the given key, as a user would.</summary>
    Friend Sub ClickTool(ByVal main As frmMain, ByVal key As String)
        main._frmMain_Toolbars_Dock_Area_Top.Controls.OfType(Of Button)().Single(Function(b) b.Text = key).PerformClick()
    End Sub

    ''' <summary>Logs the seeded administrator (employee 1, PIN 1234) in through the login tool.</summary>
    Friend Sub LoginAsAdmin(ByVal main As frmMain, Optional ByVal pin As String = "1234")
        Answering(Sub() ClickTool(main, "Administrative Login"),
                  Sub(login)
                      DirectCast(login, frmLogin).cboEmp.SelectedIndex = DirectCast(login, frmLogin).cboEmp.FindStringExact("Administrator, System")
                      DirectCast(login, frmLogin).txtPin.Text = pin
                      DirectCast(login, frmLogin).OK.PerformClick()
                  End Sub)
    End Sub

    ''' <summary>The text of a message box (Mono's message box form keeps it in a private field).</summary>
    Friend Function MessageText(ByVal box As Form) As String
        Return If(MessageField(box) Is Nothing, box.Text, CStr(MessageField(box).GetValue(box)))
    End Function

    Private Function MessageField(ByVal box As Form) As FieldInfo
        Return box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
    End Function

    ''' <summary>An answer that checks a message box's text and closes it with the given button.</summary>
    Friend Function Message(ByVal expected As String, Optional ByVal result As DialogResult = DialogResult.OK) As Action(Of Form)
        Return Sub(box)
                   Assert.Contains(expected, MessageText(box))
                   box.DialogResult = result
               End Sub
    End Function
End Module
