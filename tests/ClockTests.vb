Imports Xunit

''' <summary>
''' These tests drive the main window's Clock In and Clock Out buttons through the PIN pad and read
''' the punches back from tblEmployeeTimeCard. One test calls clsUtilities directly instead.
''' </summary>
Public Class ClockTests

    ''' <summary>Acme (1) with project 1 and task 1; employees Avery (1, PIN 1111) and Blake (2, PIN 2222).</summary>
    Private Function StartWithTwoEmployees() As frmMain
        UseFreshDatabase()
        AddCompany("Acme")
        AddProject(1, "Build")
        AddTask(1, 1, "Frame")
        AddEmployee(1, "Avery", 1111)
        AddEmployee(1, "Blake", 2222)
        ' The seeded administrator is employee 1 of no company, so Acme's start at 2.
        AddCompany("Globex")
        ' Globex becomes company 2, with project 2 and task 2. Because it has no employees,
        ' selecting it leaves no employee chosen.
        AddProject(2, "Mine")
        AddTask(2, 2, "Dig")
        Return StartMain()
    End Function

    ''' <summary>
    ''' This returns an answer for Answering that types the PIN into the pad and clicks OK. If the
    ''' dialog shown is not a frmPINPad, the cast throws, and Answering reports that as a failed
    ''' answer.
    ''' </summary>
    Private Shared Function PinPad(ByVal pin As String) As Action(Of Form)
        Return Sub(pad)
                   DirectCast(pad, frmPINPad).txtPin.Text = pin
                   DirectCast(pad, frmPINPad).OK.PerformClick()
               End Sub
    End Function

    <Fact>
    Public Sub ClockInWithTheRightPinWritesAPunchAndSwapsTheButtons()
        Dim main As frmMain = StartWithTwoEmployees()
        ' Index 1 is Blake, so the punch below is expected to carry EmployeeID 3.
        main.cboEmployee.SelectedIndex = 1
        Assert.True(main.btnClockIn.Enabled)
        Assert.False(main.btnClockOut.Enabled)
        Answering(Sub() main.btnClockIn.PerformClick(), PinPad("2222"))
        Dim punches As DataTable = Query("select EmployeeID, CompanyID, ProjectID, TaskID, PunchInTime, PunchOutTime from tblEmployeeTimeCard")
        Assert.Equal(1, punches.Rows.Count)
        ' ItemArray follows the select list's column order, so the first four values are employee
        ' 3, company 1, project 1 and task 1.
        Assert.Equal({3, 1, 1, 1}, punches.Rows(0).ItemArray.Take(4).Select(Function(v) CInt(v)))
        ' The punch time is taken at the moment of the click, so it must fall within a minute
        ' either side of Now.
        Assert.InRange(CDate(punches.Rows(0)("PunchInTime")), Now.AddMinutes(-1), Now.AddMinutes(1))
        Assert.False(main.btnClockIn.Enabled)
        Assert.True(main.btnClockOut.Enabled)
        ' Choosing the other employee, who has no open punch, enables Clock In again.
        main.cboEmployee.SelectedIndex = 0
        Assert.True(main.btnClockIn.Enabled)
        main.Close()
    End Sub

    <Fact>
    Public Sub ClockOutWithTheRightPinClosesThePunch()
        Dim main As frmMain = StartWithTwoEmployees()
        ' The selection is left as it starts, on Avery (employee 2), so PIN 1111 is accepted for
        ' both clicks.
        Answering(Sub() main.btnClockIn.PerformClick(), PinPad("1111"))
        Answering(Sub() main.btnClockOut.PerformClick(), PinPad("1111"))
        ' No row may be left with a null PunchOutTime once clock-out has run.
        Assert.Equal(0, Query("select * from tblEmployeeTimeCard where PunchOutTime is null").Rows.Count)
        Assert.False(New clsUtilities().EmployeeClockedIn(2))
        Assert.True(main.btnClockIn.Enabled)
        Assert.False(main.btnClockOut.Enabled)
        main.Close()
    End Sub

    <Fact>
    Public Sub AWrongPinWritesNothingAndSaysSo()
        Dim main As frmMain = StartWithTwoEmployees()
        ' Globex has no employees, so none is chosen and no PIN is right.
        main.cboCompany.SelectedIndex = 1
        Answering(Sub() main.btnClockIn.PerformClick(), PinPad("0"), Message("Incorrect PIN Number"))
        main.cboCompany.SelectedIndex = 0
        ' Back at Acme with Avery selected, Blake's PIN 2222 is wrong for the chosen employee.
        Answering(Sub() main.btnClockIn.PerformClick(), PinPad("2222"), Message("Incorrect PIN Number"))
        Assert.Equal(0, Query("select * from tblEmployeeTimeCard").Rows.Count)
        Answering(Sub() main.btnClockIn.PerformClick(), PinPad("1111"))
        ' A non-numeric PIN is refused at clock-out, so Avery's punch stays open, as the next line
        ' checks.
        Answering(Sub() main.btnClockOut.PerformClick(), PinPad("12ab"), Message("Incorrect PIN. Employee not clocked out."))
        Assert.True(New clsUtilities().EmployeeClockedIn(2))
        main.Close()
    End Sub

    <Fact>
    Public Sub ClockOutClosesEveryOpenPunchOfThatEmployeeOnly()
        ' With no form involved, the company, project and task are set on the object before each
        ' ClockInEmployee call. Employee 2 gets two open punches and employee 3 gets one.
        UseFreshDatabase()
        Dim clock As New clsUtilities With {.CompanyID = 1, .ProjectID = 1, .TaskID = 1}
        clock.ClockInEmployee(2)
        clock.ClockInEmployee(2)
        clock.ClockInEmployee(3)
        Assert.True(clock.EmployeeClockedIn(2))
        clock.ClockOutEmployee(2)
        Assert.False(clock.EmployeeClockedIn(2))
        Assert.True(clock.EmployeeClockedIn(3))
        ' Both of employee 2's punches must now have a PunchOutTime, not just the latest one.
        Assert.Equal(2, Query("select * from tblEmployeeTimeCard where EmployeeID = 2 and PunchOutTime is not null").Rows.Count)
    End Sub
End Class
