Imports Xunit

''' <summary>
''' Drives the main window and the admin dialogs through their controls, against a freshly made
''' database for each test, then checks both the lists on the main window and the stored rows. Each
''' test starts from UseFreshDatabase and seeds rows with the Add helpers. It opens the main window
''' with StartMain and logs in before using the admin buttons, which stay locked until a right PIN
''' is given. Dialogs are filled inside the callback passed to Answering, and the Message arguments
''' after it name, in order, the message boxes that the callback's clicks should raise, with the
''' button that answers them where one is given. Reloaded lists are read back through Names, and
''' saved records through clsUtilities.
''' </summary>
Public Class AdminTests

    ''' <summary>
    ''' Checks that the admin state shows the same way everywhere and returns it. All eight add and
    ''' update buttons must share btnAddCompany's enabled state, the first toolbar and the menu
    ''' strip must show with it, and the second toolbar must show only when it is off. A mixed state
    ''' fails the test instead of returning, so False means fully locked, not partly.
    ''' </summary>
    Private Shared Function Unlocked(ByVal main As frmMain) As Boolean
        Dim buttons() As Button = {main.btnAddCompany, main.btnUpdateCompany, main.btnAddProject, main.btnUpdateProject,
                                   main.btnAddTask, main.btnUpdateTask, main.btnAddEmployee, main.btnUpdateEmployee}
        Dim state As Boolean = main.btnAddCompany.Enabled
        Assert.All(buttons, Sub(b) Assert.Equal(state, b.Enabled))
        Assert.Equal(state, main.UltraToolbarsManager1.Toolbars(0).Visible)
        Assert.Equal(Not state, main.UltraToolbarsManager1.Toolbars(1).Visible)
        Assert.Equal(state, main.MenuStrip1.Visible)
        Return state
    End Function

    ''' <summary>
    ''' Returns the text each item shows, in list order. The items are DataRowView rows, so
    ''' GetItemText gives the displayed column, e.g. "Boss, Pat" for an employee.
    ''' </summary>
    Private Shared Function Names(ByVal combo As ComboBox) As String()
        Return combo.Items.Cast(Of DataRowView)().Select(Function(r) combo.GetItemText(r)).ToArray()
    End Function

    <Fact>
    Public Sub LoginUnlocksOnlyWithTheRightPin()
        UseFreshDatabase()
        Dim main As frmMain = StartMain()
        ' First a wrong PIN of the right length, then one with a letter in it: both leave
        ' everything locked. LoginAsAdmin without a PIN uses the one that unlocks.
        LoginAsAdmin(main, "4321")
        Assert.False(Unlocked(main))
        LoginAsAdmin(main, "12x4")
        Assert.False(Unlocked(main))
        LoginAsAdmin(main)
        Assert.True(Unlocked(main))
        ' Once unlocked, the Activate Product tool opens the license activation dialog, which is
        ' closed here without activating anything.
        Answering(Sub() ClickTool(main, "Activate Product"),
                  Sub(dialog)
                      Assert.IsType(Of frmLicenseActivation)(dialog)
                      dialog.Close()
                  End Sub)
        main.Close()
    End Sub

    <Fact>
    Public Sub LogoffLocksAgain()
        UseFreshDatabase()
        Dim main As frmMain = StartMain()
        LoginAsAdmin(main)
        ' Logging off from the toolbar brings back the full locked state that Unlocked checks.
        ClickTool(main, "Admin Logoff")
        Assert.False(Unlocked(main))
        main.Close()
    End Sub

    <Fact>
    Public Sub AddCompanySavesItAndReloadsTheList()
        UseFreshDatabase()
        AddCompany("Acme")
        Dim main As frmMain = StartMain()
        LoginAsAdmin(main)
        Answering(Sub() main.btnAddCompany.PerformClick(),
                  Sub(f)
                      Dim form As frmAddCompany = DirectCast(f, frmAddCompany)
                      ' The apostrophe checks that the name is stored and read back exactly as
                      ' typed.
                      form.txtCompanyName.Text = "O'Brien Builders"
                      form.txtAddress1.Text = "1 Main St"
                      form.txtCity.Text = "Austin"
                      form.cboState.SelectedIndex = form.cboState.FindStringExact("TX")
                      ' Zip and phone are typed as bare digits into the masked boxes, and the
                      ' check below expects the same bare digits to be saved.
                      form.meZipCode.Text = "787011234"
                      form.mePhone.Text = "5125550100"
                      form.OK_Button.PerformClick()
                  End Sub)
        Assert.Equal({"Acme", "O'Brien Builders"}, Names(main.cboCompany))
        Dim saved As New clsUtilities
        ' The new company is ID 2, because Acme was seeded first into the fresh database and holds
        ' 1.
        saved.ReturnCompany(2)
        Assert.Equal({"O'Brien Builders", "1 Main St", "Austin", "787011234", "5125550100"}, {saved.CompanyName, saved.AddressLine1, saved.City, saved.zip, saved.Phone})
        ' The state is saved as an ID, and looking that ID up in the States table must give back
        ' the code chosen in the box.
        Assert.Equal("TX", New clsUtilities().returnStates().Tables("States").Select("StateID = " & saved.State)(0)("StateCode"))
        ' The same dialog from the toolbar.
        Answering(Sub() ClickTool(main, "Add Company"),
                  Sub(f)
                      DirectCast(f, frmAddCompany).txtCompanyName.Text = "Globex"
                      DirectCast(f, frmAddCompany).OK_Button.PerformClick()
                  End Sub)
        ' There are three companies now: Acme, O'Brien Builders and Globex, which was added with
        ' only a name.
        Assert.Equal(3, Names(main.cboCompany).Length)
        main.Close()
    End Sub

    <Fact>
    Public Sub CompanyDialogChecksNameAndStateAndMatchesATypedState()
        UseFreshDatabase()
        Dim form As New frmAddCompany
        Answering(Sub() form.ShowDialog(),
                  Sub(f)
                      ' An empty name and then a name with no state each make OK fail with its own
                      ' message, in the order given after the callback, and the dialog stays open.
                      form.OK_Button.PerformClick()
                      form.txtCompanyName.Text = "Acme"
                      form.cboState.SelectedIndex = -1
                      form.OK_Button.PerformClick()
                      ' A state code typed in the box is matched when the box loses focus.
                      form.cboState.Focus()
                      form.cboState.Text = "tx"
                      form.txtCity.Focus()
                      Assert.Equal("TX", form.cboState.Text)
                      form.OK_Button.PerformClick()
                  End Sub,
                  Message("Please Enter Company Name"),
                  Message("Please select State"))
        ' Only the last click saves, so exactly one company row is stored.
        Assert.Equal({"Acme"}, New clsUtilities().ReturnCompanies().Tables("Companies").Rows.Cast(Of DataRow).Select(Function(r) CStr(r("CompanyName"))))
    End Sub

    <Fact>
    Public Sub UpdateCompanyLoadsAndSavesItsFields()
        UseFreshDatabase()
        AddCompany("Acme")
        Dim main As frmMain = StartMain()
        LoginAsAdmin(main)
        Answering(Sub() main.btnUpdateCompany.PerformClick(),
                  Sub(f)
                      Dim form As frmAddCompany = DirectCast(f, frmAddCompany)
                      Assert.Equal("Acme", form.txtCompanyName.Text)
                      Assert.Equal("AL", form.cboState.Text)
                      form.txtCompanyName.Text = "Acme Corp"
                      form.txtCity.Text = "Denver"
                      form.OK_Button.PerformClick()
                  End Sub)
        Dim saved As New clsUtilities
        ' Reading company 1 back, with only one company in the list, shows that the update changed
        ' the existing row rather than adding a new one.
        saved.ReturnCompany(1)
        Assert.Equal({"Acme Corp", "Denver"}, {saved.CompanyName, saved.City})
        Assert.Equal({"Acme Corp"}, Names(main.cboCompany))
        main.Close()
    End Sub

    <Fact>
    Public Sub DeleteCompanyAsksThenRemovesItsProjectsTasksAndEmployees()
        UseFreshDatabase()
        AddCompany("Acme")
        AddCompany("Globex")
        ' Each company gets one project, task and employee. The project ID passed to AddTask is
        ' the company number, since project 1 belongs to Acme and project 2 to Globex.
        For company As Integer = 1 To 2
            AddProject(company, "Build")
            AddTask(company, company, "Frame")
            AddEmployee(company, "Avery", 1111)
        Next
        Dim main As frmMain = StartMain()
        LoginAsAdmin(main)
        ' Answering No keeps both companies. The second time, answering Yes deletes the company
        ' the dialog opens on, Acme, the first in the list.
        Answering(Sub() main.btnUpdateCompany.PerformClick(),
                  Sub(f) DirectCast(f, frmAddCompany).btnDelete.PerformClick(),
                  Message("Are you sure you want to delete this Company?", DialogResult.No))
        Assert.Equal(2, Names(main.cboCompany).Length)
        Answering(Sub() main.btnUpdateCompany.PerformClick(),
                  Sub(f) DirectCast(f, frmAddCompany).btnDelete.PerformClick(),
                  Message("Are you sure you want to delete this Company?", DialogResult.Yes))
        Assert.Equal({"Globex"}, Names(main.cboCompany))
        ' Only Globex's rows are left in each of these tables.
        For Each table As String In {"tblCompanyInfo", "tblProject", "tblTask"}
            Assert.Equal(1, Query("select * from " & table).Rows.Count)
        Next
        ' The seeded administrator belongs to no company and stays.
        Assert.Equal({"1", "3"}, Query("select EmployeeID from tblEmployee").Rows.Cast(Of DataRow).Select(Function(r) CStr(r(0))))
        main.Close()
    End Sub

    <Fact>
    Public Sub ProjectsAreAddedRenamedAndDeletedWithTheirTasks()
        UseFreshDatabase()
        AddCompany("Acme")
        AddProject(1, "Build")
        AddTask(1, 1, "Frame")
        Dim main As frmMain = StartMain()
        LoginAsAdmin(main)
        ' An empty project name is refused with its message and adds nothing to the list.
        Answering(Sub() main.btnAddProject.PerformClick(),
                  Sub(f) DirectCast(f, frmAddProject).OK_Button.PerformClick(),
                  Message("Please Enter Project Name"))
        Assert.Equal({"Build"}, Names(main.cboProject))
        Answering(Sub() main.btnAddProject.PerformClick(),
                  Sub(f)
                      DirectCast(f, frmAddProject).txtProjectName.Text = "Paint"
                      DirectCast(f, frmAddProject).OK_Button.PerformClick()
                  End Sub)
        Assert.Equal({"Build", "Paint"}, Names(main.cboProject))
        ' Update opens on the selected project, Build, the first in the list.
        Answering(Sub() main.btnUpdateProject.PerformClick(),
                  Sub(f)
                      Assert.Equal("Build", DirectCast(f, frmAddProject).txtProjectName.Text)
                      DirectCast(f, frmAddProject).txtProjectName.Text = "Construct"
                      DirectCast(f, frmAddProject).OK_Button.PerformClick()
                  End Sub)
        Assert.Equal({"Construct", "Paint"}, Names(main.cboProject))
        ' Index 0 is Construct, the renamed project that owns the Frame task.
        main.cboProject.SelectedIndex = 0
        Answering(Sub() main.btnUpdateProject.PerformClick(),
                  Sub(f) DirectCast(f, frmAddProject).btnDelete.PerformClick(),
                  Message("Are you sure you want to delete this Prject?", DialogResult.Yes))
        Assert.Equal({"Paint"}, Names(main.cboProject))
        ' Deleting the project also removed its task.
        Assert.Equal(0, Query("select * from tblTask").Rows.Count)
        main.Close()
    End Sub

    <Fact>
    Public Sub TasksAreAddedRenamedAndDeleted()
        UseFreshDatabase()
        AddCompany("Acme")
        AddProject(1, "Build")
        Dim main As frmMain = StartMain()
        LoginAsAdmin(main)
        Answering(Sub() main.btnAddTask.PerformClick(),
                  Sub(f)
                      DirectCast(f, frmAddTask).OK_Button.PerformClick()
                      ' The empty name kept the dialog open.
                      Assert.True(f.Visible)
                      DirectCast(f, frmAddTask).txtTaskName.Text = "Frame"
                      DirectCast(f, frmAddTask).OK_Button.PerformClick()
                  End Sub,
                  Message("Please Enter Task Name"))
        Assert.Equal({"Frame"}, Names(main.cboTask))
        Answering(Sub() main.btnUpdateTask.PerformClick(),
                  Sub(f)
                      DirectCast(f, frmAddTask).txtTaskName.Text = "Roof"
                      DirectCast(f, frmAddTask).OK_Button.PerformClick()
                  End Sub)
        Assert.Equal({"Roof"}, Names(main.cboTask))
        ' Deleting the only task leaves the task list empty.
        Answering(Sub() main.btnUpdateTask.PerformClick(),
                  Sub(f) DirectCast(f, frmAddTask).btnDelete.PerformClick(),
                  Message("Are you sure you want to delete this Task?", DialogResult.Yes))
        Assert.Empty(Names(main.cboTask))
        main.Close()
    End Sub

    <Fact>
    Public Sub AddEmployeeSavesAllItsFields()
        UseFreshDatabase()
        AddCompany("Acme")
        AddProject(1, "Build")
        AddTask(1, 1, "Frame")
        ' Boss becomes employee 2, after the seeded administrator. Index 0 of the supervisor list
        ' is Boss, so the supervisor ID saved below is 2.
        AddEmployee(1, "Boss", 1111)
        Dim main As frmMain = StartMain()
        LoginAsAdmin(main)
        Answering(Sub() main.btnAddEmployee.PerformClick(),
                  Sub(f)
                      Dim form As frmAddEmployee = DirectCast(f, frmAddEmployee)
                      ' A PIN with letters fails first and the dialog stays open. Then the cleared
                      ' PIN, with no name typed, fails on the name. The two messages must come in
                      ' that order.
                      form.txtPin.Text = "12ab"
                      form.OK_Button.PerformClick()
                      Assert.True(form.Visible)
                      form.txtPin.Text = ""
                      form.OK_Button.PerformClick()
                  End Sub,
                  Message("Please Enter a numeric PIN"),
                  Message("Please Enter Employee Name"))
        Answering(Sub() ClickTool(main, "Add Employee"),
                  Sub(f)
                      Dim form As frmAddEmployee = DirectCast(f, frmAddEmployee)
                      form.txtLastName.Text = "Smith"
                      form.txtFirstName.Text = "Ann"
                      form.txtPin.Text = "4242"
                      form.meREgPayRate.Text = "12.50"
                      form.meOTPayRate.Text = "18.75"
                      form.cboSupervisor.SelectedIndex = 0
                      form.chkadmin.Checked = True
                      form.chkActive.Checked = True
                      form.OK_Button.PerformClick()
                  End Sub)
        ' The new employee is ID 3, after the administrator and Boss. The rates are compared at
        ' two decimals, so 12.5 reads as "12.50".
        Assert.Equal({"Boss, Pat", "Smith, Ann"}, Names(main.cboEmployee))
        Dim saved As New clsUtilities With {.CompanyID = 1}
        saved.ReturnEmployee(3)
        Assert.Equal({"Smith", "Ann", "4242", "2", "12.50", "18.75", "True", "True"},
                     {saved.LastName, saved.FirstName, CStr(saved.PIN), CStr(saved.supervisorid), saved.RegPayRate.ToString("0.00"), saved.OTPayRate.ToString("0.00"), CStr(saved.Admin), CStr(saved.Active)})
        main.Close()
    End Sub

    <Fact>
    Public Sub PayRatesAreSavedWhateverTheRegionalFormat()
        UseFreshDatabase()
        ' Saving and updating run under German settings, where the decimal separator is a comma,
        ' and the rates read back must still be 20.25 and 18.75.
        Dim employee As New clsUtilities With {.CompanyID = 1, .LastName = "Smith", .RegPayRate = 12.5D, .OTPayRate = 18.75D}
        Answering(Sub() InCulture("de-DE", Sub() Assert.True(employee.SaveEmployee())))
        ' The saved employee took ID 2, since the administrator holds 1, so setting it makes
        ' UpdateEmployee change that same row.
        employee.EmployeeID = 2
        employee.RegPayRate = 20.25D
        Answering(Sub() InCulture("de-DE", AddressOf employee.UpdateEmployee))
        Dim saved As New clsUtilities With {.CompanyID = 1}
        saved.ReturnEmployee(2)
        Assert.Equal({20.25D, 18.75D}, {saved.RegPayRate, saved.OTPayRate})
    End Sub

    <Fact>
    Public Sub UpdateEmployeeSavesToTheChosenOneAndDeleteRemovesIt()
        UseFreshDatabase()
        AddCompany("Acme")
        AddProject(1, "Build")
        AddTask(1, 1, "Frame")
        AddEmployee(1, "Avery", 1111)
        AddEmployee(1, "Blake", 2222, active:=False)
        Dim main As frmMain = StartMain()
        LoginAsAdmin(main)
        Answering(Sub() main.btnUpdateEmployee.PerformClick(),
                  Sub(f)
                      Dim form As frmAddEmployee = DirectCast(f, frmAddEmployee)
                      ' The chooser lists all of the company's employees, inactive ones too.
                      Assert.Equal({"Avery, Pat", "Blake, Pat"}, Names(form.cboChooseEmployee))
                      Assert.Equal("Avery", form.txtLastName.Text)
                      ' Choosing the second entry loads Blake, the inactive employee, so the PIN
                      ' box shows 2222.
                      form.cboChooseEmployee.SelectedIndex = 1
                      Assert.Equal("2222", form.txtPin.Text)
                      form.chkActive.Checked = True
                      form.meREgPayRate.Text = "20"
                      form.OK_Button.PerformClick()
                  End Sub)
        Dim saved As New clsUtilities With {.CompanyID = 1}
        ' Blake is ID 3 (administrator 1, Avery 2). The changes must land on the employee chosen
        ' in the box, not on the one the dialog first showed.
        saved.ReturnEmployee(3)
        Assert.True(saved.Active)
        Assert.Equal(20D, saved.RegPayRate)
        ' Blake is active now, so the main list shows both employees.
        Assert.Equal({"Avery, Pat", "Blake, Pat"}, Names(main.cboEmployee))
        ' Update opens on Avery, the first entry, so Delete removes Avery.
        Answering(Sub() main.btnUpdateEmployee.PerformClick(),
                  Sub(f) DirectCast(f, frmAddEmployee).btnDelete.PerformClick(),
                  Message("Are you sure you want to delete this Employee?", DialogResult.Yes))
        Assert.Equal({"Blake, Pat"}, Names(main.cboEmployee))
        main.Close()
    End Sub

    <Fact>
    Public Sub EachListIsFilteredByTheOnesAboveItAndShowsActiveEmployeesOnly()
        UseFreshDatabase()
        AddCompany("Acme")
        AddCompany("Globex")
        AddProject(1, "Build")
        AddProject(2, "Mine")
        AddProject(2, "Ship")
        AddTask(2, 2, "Dig")
        AddTask(2, 3, "Load")
        AddEmployee(1, "Avery", 1111)
        AddEmployee(2, "Blake", 2222)
        AddEmployee(2, "Casey", 3333, active:=False)
        ' No login here: the lists fill and filter without admin rights.
        Dim main As frmMain = StartMain()
        ' Before any choice, Acme is selected and only its project is shown.
        Assert.Equal({"Build"}, Names(main.cboProject))
        ' Choosing Globex refills the projects, the tasks of its first project Mine, and the
        ' employees. Casey is left out because Casey is inactive.
        main.cboCompany.SelectedIndex = 1
        Assert.Equal({"Mine", "Ship"}, Names(main.cboProject))
        Assert.Equal({"Dig"}, Names(main.cboTask))
        Assert.Equal({"Blake, Pat"}, Names(main.cboEmployee))
        ' Ship is project 3, which owns Load.
        main.cboProject.SelectedIndex = 1
        Assert.Equal({"Load"}, Names(main.cboTask))
        main.Close()
    End Sub

    <Fact>
    Public Sub TheTrayMenuBringsTheWindowBack()
        UseFreshDatabase()
        Dim main As frmMain = StartMain()
        ' With the window minimized, the tray menu's show item must restore it to Normal.
        main.WindowState = FormWindowState.Minimized
        main.ShowTimeTraxToolStripMenuItem.PerformClick()
        Assert.Equal(FormWindowState.Normal, main.WindowState)
        main.Close()
    End Sub
End Class
