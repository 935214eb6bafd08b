<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Dim UltraToolbar1 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("UltraToolbar1")
        Dim ButtonTool11 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add Company")
        Dim ButtonTool21 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add Employee")
        Dim ButtonTool22 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Admin Logoff")
        Dim ButtonTool23 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Activate Product")
        Dim UltraToolbar2 As Infragistics.Win.UltraWinToolbars.UltraToolbar = New Infragistics.Win.UltraWinToolbars.UltraToolbar("Activation")
        Dim ButtonTool24 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Administrative Login")
        Dim ButtonTool7 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add Employee")
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance4 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool25 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Security")
        Dim Appearance5 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool26 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Reports")
        Dim ButtonTool27 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add User")
        Dim Appearance6 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance7 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool13 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add Company")
        Dim Appearance8 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool1 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Add PayRate")
        Dim Appearance9 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance11 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool2 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Administrative Lock")
        Dim Appearance3 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool3 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Administrative Login")
        Dim Appearance12 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool4 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Admin Logoff")
        Dim Appearance13 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool5 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Print Employee TimeSheet")
        Dim ButtonTool6 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Print Project TimeSheet")
        Dim ButtonTool8 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Print Task Timesheet")
        Dim ButtonTool9 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Print Company TimeSheet")
        Dim ButtonTool10 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("Activate Product")
        Dim Appearance14 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim ButtonTool16 As Infragistics.Win.UltraWinToolbars.ButtonTool = New Infragistics.Win.UltraWinToolbars.ButtonTool("ButtonTool1")
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ShowTimeTraxToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.BindingNavigatorMoveFirstItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorMovePreviousItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.BindingNavigatorPositionItem = New System.Windows.Forms.ToolStripTextBox
        Me.BindingNavigatorCountItem = New System.Windows.Forms.ToolStripLabel
        Me.BindingNavigatorSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.BindingNavigatorMoveNextItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorMoveLastItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.BindingNavigatorAddNewItem = New System.Windows.Forms.ToolStripButton
        Me.BindingNavigatorDeleteItem = New System.Windows.Forms.ToolStripButton
        Me.btnAddCompany = New System.Windows.Forms.Button
        Me.btnAddProject = New System.Windows.Forms.Button
        Me.btnAddEmployee = New System.Windows.Forms.Button
        Me.btnUpdateEmployee = New System.Windows.Forms.Button
        Me.btnUpdateTask = New System.Windows.Forms.Button
        Me.btnUpdateProject = New System.Windows.Forms.Button
        Me.btnUpdateCompany = New System.Windows.Forms.Button
        Me.btnClockOut = New System.Windows.Forms.Button
        Me.btnClockIn = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.cboEmployee = New System.Windows.Forms.ComboBox
        Me.btnAddTask = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboTask = New System.Windows.Forms.ComboBox
        Me.cboProject = New System.Windows.Forms.ComboBox
        Me.cboCompany = New System.Windows.Forms.ComboBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.frmMain_Fill_Panel = New System.Windows.Forms.Panel
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem
        Me.EmployeeTimeSheetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.TaskTimeSheetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ProjectTimeSheetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CompanyTimeSheetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me._frmMain_Toolbars_Dock_Area_Top = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.UltraToolbarsManager1 = New Infragistics.Win.UltraWinToolbars.UltraToolbarsManager(Me.components)
        Me._frmMain_Toolbars_Dock_Area_Bottom = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmMain_Toolbars_Dock_Area_Left = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me._frmMain_Toolbars_Dock_Area_Right = New Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
        Me.ContextMenuStrip1.SuspendLayout()
        Me.frmMain_Fill_Panel.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NotifyIcon1.Icon = CType(resources.GetObject("NotifyIcon1.Icon"), System.Drawing.Icon)
        Me.NotifyIcon1.Text = "RENBEDOR TimeClock"
        Me.NotifyIcon1.Visible = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ShowTimeTraxToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(148, 26)
        '
        'ShowTimeTraxToolStripMenuItem
        '
        Me.ShowTimeTraxToolStripMenuItem.Name = "ShowTimeTraxToolStripMenuItem"
        Me.ShowTimeTraxToolStripMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.ShowTimeTraxToolStripMenuItem.Text = "Show TimeTrax"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "PlayHS.png")
        Me.ImageList1.Images.SetKeyName(1, "StopHS.png")
        Me.ImageList1.Images.SetKeyName(2, "PauseHS.png")
        '
        'BindingNavigatorMoveFirstItem
        '
        Me.BindingNavigatorMoveFirstItem.Name = "BindingNavigatorMoveFirstItem"
        Me.BindingNavigatorMoveFirstItem.Size = New System.Drawing.Size(23, 23)
        '
        'BindingNavigatorMovePreviousItem
        '
        Me.BindingNavigatorMovePreviousItem.Name = "BindingNavigatorMovePreviousItem"
        Me.BindingNavigatorMovePreviousItem.Size = New System.Drawing.Size(23, 23)
        '
        'BindingNavigatorSeparator
        '
        Me.BindingNavigatorSeparator.Name = "BindingNavigatorSeparator"
        Me.BindingNavigatorSeparator.Size = New System.Drawing.Size(6, 6)
        '
        'BindingNavigatorPositionItem
        '
        Me.BindingNavigatorPositionItem.Name = "BindingNavigatorPositionItem"
        Me.BindingNavigatorPositionItem.Size = New System.Drawing.Size(100, 21)
        '
        'BindingNavigatorCountItem
        '
        Me.BindingNavigatorCountItem.Name = "BindingNavigatorCountItem"
        Me.BindingNavigatorCountItem.Size = New System.Drawing.Size(23, 23)
        '
        'BindingNavigatorSeparator1
        '
        Me.BindingNavigatorSeparator1.Name = "BindingNavigatorSeparator1"
        Me.BindingNavigatorSeparator1.Size = New System.Drawing.Size(6, 6)
        '
        'BindingNavigatorMoveNextItem
        '
        Me.BindingNavigatorMoveNextItem.Name = "BindingNavigatorMoveNextItem"
        Me.BindingNavigatorMoveNextItem.Size = New System.Drawing.Size(23, 23)
        '
        'BindingNavigatorMoveLastItem
        '
        Me.BindingNavigatorMoveLastItem.Name = "BindingNavigatorMoveLastItem"
        Me.BindingNavigatorMoveLastItem.Size = New System.Drawing.Size(23, 23)
        '
        'BindingNavigatorSeparator2
        '
        Me.BindingNavigatorSeparator2.Name = "BindingNavigatorSeparator2"
        Me.BindingNavigatorSeparator2.Size = New System.Drawing.Size(6, 6)
        '
        'BindingNavigatorAddNewItem
        '
        Me.BindingNavigatorAddNewItem.Name = "BindingNavigatorAddNewItem"
        Me.BindingNavigatorAddNewItem.Size = New System.Drawing.Size(23, 23)
        '
        'BindingNavigatorDeleteItem
        '
        Me.BindingNavigatorDeleteItem.Name = "BindingNavigatorDeleteItem"
        Me.BindingNavigatorDeleteItem.Size = New System.Drawing.Size(23, 23)
        '
        'btnAddCompany
        '
        Me.btnAddCompany.BackColor = System.Drawing.Color.SteelBlue
        Me.btnAddCompany.Enabled = False
        Me.btnAddCompany.Image = CType(resources.GetObject("btnAddCompany.Image"), System.Drawing.Image)
        Me.btnAddCompany.Location = New System.Drawing.Point(600, 54)
        Me.btnAddCompany.Name = "btnAddCompany"
        Me.btnAddCompany.Size = New System.Drawing.Size(29, 24)
        Me.btnAddCompany.TabIndex = 54
        Me.ToolTip1.SetToolTip(Me.btnAddCompany, "Add Company")
        Me.btnAddCompany.UseVisualStyleBackColor = False
        '
        'btnAddProject
        '
        Me.btnAddProject.BackColor = System.Drawing.Color.SteelBlue
        Me.btnAddProject.Enabled = False
        Me.btnAddProject.Image = CType(resources.GetObject("btnAddProject.Image"), System.Drawing.Image)
        Me.btnAddProject.Location = New System.Drawing.Point(600, 86)
        Me.btnAddProject.Name = "btnAddProject"
        Me.btnAddProject.Size = New System.Drawing.Size(29, 24)
        Me.btnAddProject.TabIndex = 53
        Me.ToolTip1.SetToolTip(Me.btnAddProject, "Add Project")
        Me.btnAddProject.UseVisualStyleBackColor = False
        '
        'btnAddEmployee
        '
        Me.btnAddEmployee.BackColor = System.Drawing.Color.SteelBlue
        Me.btnAddEmployee.Enabled = False
        Me.btnAddEmployee.Image = CType(resources.GetObject("btnAddEmployee.Image"), System.Drawing.Image)
        Me.btnAddEmployee.Location = New System.Drawing.Point(600, 150)
        Me.btnAddEmployee.Name = "btnAddEmployee"
        Me.btnAddEmployee.Size = New System.Drawing.Size(29, 24)
        Me.btnAddEmployee.TabIndex = 52
        Me.ToolTip1.SetToolTip(Me.btnAddEmployee, "Add Employee")
        Me.btnAddEmployee.UseVisualStyleBackColor = False
        '
        'btnUpdateEmployee
        '
        Me.btnUpdateEmployee.BackColor = System.Drawing.Color.SteelBlue
        Me.btnUpdateEmployee.Enabled = False
        Me.btnUpdateEmployee.Image = CType(resources.GetObject("btnUpdateEmployee.Image"), System.Drawing.Image)
        Me.btnUpdateEmployee.Location = New System.Drawing.Point(635, 150)
        Me.btnUpdateEmployee.Name = "btnUpdateEmployee"
        Me.btnUpdateEmployee.Size = New System.Drawing.Size(29, 24)
        Me.btnUpdateEmployee.TabIndex = 51
        Me.btnUpdateEmployee.Text = "..."
        Me.ToolTip1.SetToolTip(Me.btnUpdateEmployee, "Update Employee")
        Me.btnUpdateEmployee.UseVisualStyleBackColor = False
        '
        'btnUpdateTask
        '
        Me.btnUpdateTask.BackColor = System.Drawing.Color.SteelBlue
        Me.btnUpdateTask.Enabled = False
        Me.btnUpdateTask.Image = CType(resources.GetObject("btnUpdateTask.Image"), System.Drawing.Image)
        Me.btnUpdateTask.Location = New System.Drawing.Point(635, 118)
        Me.btnUpdateTask.Name = "btnUpdateTask"
        Me.btnUpdateTask.Size = New System.Drawing.Size(29, 24)
        Me.btnUpdateTask.TabIndex = 50
        Me.btnUpdateTask.Text = "..."
        Me.ToolTip1.SetToolTip(Me.btnUpdateTask, "Update Task")
        Me.btnUpdateTask.UseVisualStyleBackColor = False
        '
        'btnUpdateProject
        '
        Me.btnUpdateProject.BackColor = System.Drawing.Color.SteelBlue
        Me.btnUpdateProject.Enabled = False
        Me.btnUpdateProject.Image = CType(resources.GetObject("btnUpdateProject.Image"), System.Drawing.Image)
        Me.btnUpdateProject.Location = New System.Drawing.Point(635, 86)
        Me.btnUpdateProject.Name = "btnUpdateProject"
        Me.btnUpdateProject.Size = New System.Drawing.Size(29, 24)
        Me.btnUpdateProject.TabIndex = 49
        Me.btnUpdateProject.Text = "..."
        Me.ToolTip1.SetToolTip(Me.btnUpdateProject, "Update Project")
        Me.btnUpdateProject.UseVisualStyleBackColor = False
        '
        'btnUpdateCompany
        '
        Me.btnUpdateCompany.BackColor = System.Drawing.Color.SteelBlue
        Me.btnUpdateCompany.Enabled = False
        Me.btnUpdateCompany.Image = CType(resources.GetObject("btnUpdateCompany.Image"), System.Drawing.Image)
        Me.btnUpdateCompany.Location = New System.Drawing.Point(635, 54)
        Me.btnUpdateCompany.Name = "btnUpdateCompany"
        Me.btnUpdateCompany.Size = New System.Drawing.Size(29, 24)
        Me.btnUpdateCompany.TabIndex = 48
        Me.btnUpdateCompany.Text = "..."
        Me.ToolTip1.SetToolTip(Me.btnUpdateCompany, "Update Company")
        Me.btnUpdateCompany.UseVisualStyleBackColor = False
        '
        'btnClockOut
        '
        Me.btnClockOut.BackColor = System.Drawing.Color.SteelBlue
        Me.btnClockOut.Enabled = False
        Me.btnClockOut.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnClockOut.ImageIndex = 1
        Me.btnClockOut.ImageList = Me.ImageList1
        Me.btnClockOut.Location = New System.Drawing.Point(325, 187)
        Me.btnClockOut.Name = "btnClockOut"
        Me.btnClockOut.Size = New System.Drawing.Size(80, 46)
        Me.btnClockOut.TabIndex = 47
        Me.btnClockOut.Text = "Clock Out"
        Me.btnClockOut.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnClockOut.UseVisualStyleBackColor = False
        '
        'btnClockIn
        '
        Me.btnClockIn.BackColor = System.Drawing.Color.SteelBlue
        Me.btnClockIn.Enabled = False
        Me.btnClockIn.ImageAlign = System.Drawing.ContentAlignment.BottomCenter
        Me.btnClockIn.ImageIndex = 0
        Me.btnClockIn.ImageList = Me.ImageList1
        Me.btnClockIn.Location = New System.Drawing.Point(239, 187)
        Me.btnClockIn.Name = "btnClockIn"
        Me.btnClockIn.Size = New System.Drawing.Size(80, 46)
        Me.btnClockIn.TabIndex = 45
        Me.btnClockIn.Text = "Clock In"
        Me.btnClockIn.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.btnClockIn.UseVisualStyleBackColor = False
        '
        'Label4
        '
        Me.Label4.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label4.Location = New System.Drawing.Point(4, 153)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(92, 18)
        Me.Label4.TabIndex = 44
        Me.Label4.Text = "Employee:"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboEmployee
        '
        Me.cboEmployee.DisplayMember = "EmployeeName"
        Me.cboEmployee.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEmployee.Enabled = False
        Me.cboEmployee.ForeColor = System.Drawing.Color.Navy
        Me.cboEmployee.FormattingEnabled = True
        Me.cboEmployee.Location = New System.Drawing.Point(96, 150)
        Me.cboEmployee.Name = "cboEmployee"
        Me.cboEmployee.Size = New System.Drawing.Size(498, 24)
        Me.cboEmployee.TabIndex = 43
        Me.cboEmployee.ValueMember = "EmployeeID"
        '
        'btnAddTask
        '
        Me.btnAddTask.BackColor = System.Drawing.Color.SteelBlue
        Me.btnAddTask.Enabled = False
        Me.btnAddTask.Image = CType(resources.GetObject("btnAddTask.Image"), System.Drawing.Image)
        Me.btnAddTask.Location = New System.Drawing.Point(600, 118)
        Me.btnAddTask.Name = "btnAddTask"
        Me.btnAddTask.Size = New System.Drawing.Size(29, 24)
        Me.btnAddTask.TabIndex = 42
        Me.ToolTip1.SetToolTip(Me.btnAddTask, "Add Task")
        Me.btnAddTask.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(38, 121)
        Me.Label3.MaximumSize = New System.Drawing.Size(77, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(59, 18)
        Me.Label3.TabIndex = 41
        Me.Label3.Text = "Task:"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(22, 89)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 18)
        Me.Label2.TabIndex = 40
        Me.Label2.Text = "Project:"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(7, 57)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 18)
        Me.Label1.TabIndex = 39
        Me.Label1.Text = "Company:"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'cboTask
        '
        Me.cboTask.DisplayMember = "TaskName"
        Me.cboTask.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboTask.Enabled = False
        Me.cboTask.ForeColor = System.Drawing.Color.Navy
        Me.cboTask.FormattingEnabled = True
        Me.cboTask.Location = New System.Drawing.Point(96, 118)
        Me.cboTask.Name = "cboTask"
        Me.cboTask.Size = New System.Drawing.Size(498, 24)
        Me.cboTask.TabIndex = 38
        Me.cboTask.ValueMember = "TaskID"
        '
        'cboProject
        '
        Me.cboProject.DisplayMember = "ProjectName"
        Me.cboProject.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboProject.Enabled = False
        Me.cboProject.ForeColor = System.Drawing.Color.Navy
        Me.cboProject.FormattingEnabled = True
        Me.cboProject.Location = New System.Drawing.Point(96, 86)
        Me.cboProject.Name = "cboProject"
        Me.cboProject.Size = New System.Drawing.Size(498, 24)
        Me.cboProject.TabIndex = 37
        Me.cboProject.ValueMember = "ProjectID"
        '
        'cboCompany
        '
        Me.cboCompany.DisplayMember = "CompanyName"
        Me.cboCompany.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCompany.ForeColor = System.Drawing.Color.Navy
        Me.cboCompany.FormattingEnabled = True
        Me.cboCompany.Location = New System.Drawing.Point(96, 54)
        Me.cboCompany.Name = "cboCompany"
        Me.cboCompany.Size = New System.Drawing.Size(498, 24)
        Me.cboCompany.TabIndex = 36
        Me.cboCompany.ValueMember = "CompanyID"
        '
        'frmMain_Fill_Panel
        '
        Me.frmMain_Fill_Panel.AutoSize = True
        Me.frmMain_Fill_Panel.Controls.Add(Me._frmMain_Toolbars_Dock_Area_Top)
        Me.frmMain_Fill_Panel.Controls.Add(Me._frmMain_Toolbars_Dock_Area_Bottom)
        Me.frmMain_Fill_Panel.Controls.Add(Me._frmMain_Toolbars_Dock_Area_Left)
        Me.frmMain_Fill_Panel.Controls.Add(Me._frmMain_Toolbars_Dock_Area_Right)
        Me.frmMain_Fill_Panel.Controls.Add(Me.btnAddCompany)
        Me.frmMain_Fill_Panel.Controls.Add(Me.btnAddProject)
        Me.frmMain_Fill_Panel.Controls.Add(Me.btnAddEmployee)
        Me.frmMain_Fill_Panel.Controls.Add(Me.btnUpdateEmployee)
        Me.frmMain_Fill_Panel.Controls.Add(Me.btnUpdateTask)
        Me.frmMain_Fill_Panel.Controls.Add(Me.btnUpdateProject)
        Me.frmMain_Fill_Panel.Controls.Add(Me.btnUpdateCompany)
        Me.frmMain_Fill_Panel.Controls.Add(Me.btnClockOut)
        Me.frmMain_Fill_Panel.Controls.Add(Me.btnClockIn)
        Me.frmMain_Fill_Panel.Controls.Add(Me.Label4)
        Me.frmMain_Fill_Panel.Controls.Add(Me.cboEmployee)
        Me.frmMain_Fill_Panel.Controls.Add(Me.btnAddTask)
        Me.frmMain_Fill_Panel.Controls.Add(Me.Label3)
        Me.frmMain_Fill_Panel.Controls.Add(Me.Label2)
        Me.frmMain_Fill_Panel.Controls.Add(Me.Label1)
        Me.frmMain_Fill_Panel.Controls.Add(Me.cboTask)
        Me.frmMain_Fill_Panel.Controls.Add(Me.cboProject)
        Me.frmMain_Fill_Panel.Controls.Add(Me.cboCompany)
        Me.frmMain_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.frmMain_Fill_Panel.Location = New System.Drawing.Point(0, 27)
        Me.frmMain_Fill_Panel.Name = "frmMain_Fill_Panel"
        Me.frmMain_Fill_Panel.Size = New System.Drawing.Size(677, 247)
        Me.frmMain_Fill_Panel.TabIndex = 1
        '
        'MenuStrip1
        '
        Me.MenuStrip1.AutoSize = False
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(677, 24)
        Me.MenuStrip1.TabIndex = 6
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EmployeeTimeSheetToolStripMenuItem, Me.TaskTimeSheetToolStripMenuItem, Me.ProjectTimeSheetToolStripMenuItem, Me.CompanyTimeSheetToolStripMenuItem})
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(57, 20)
        Me.ToolStripMenuItem1.Text = "Reports"
        '
        'EmployeeTimeSheetToolStripMenuItem
        '
        Me.EmployeeTimeSheetToolStripMenuItem.Image = CType(resources.GetObject("EmployeeTimeSheetToolStripMenuItem.Image"), System.Drawing.Image)
        Me.EmployeeTimeSheetToolStripMenuItem.Name = "EmployeeTimeSheetToolStripMenuItem"
        Me.EmployeeTimeSheetToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.EmployeeTimeSheetToolStripMenuItem.Text = "Employee TimeSheet"
        '
        'TaskTimeSheetToolStripMenuItem
        '
        Me.TaskTimeSheetToolStripMenuItem.AutoSize = False
        Me.TaskTimeSheetToolStripMenuItem.Image = CType(resources.GetObject("TaskTimeSheetToolStripMenuItem.Image"), System.Drawing.Image)
        Me.TaskTimeSheetToolStripMenuItem.Name = "TaskTimeSheetToolStripMenuItem"
        Me.TaskTimeSheetToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.TaskTimeSheetToolStripMenuItem.Text = "Task TimeSheet"
        '
        'ProjectTimeSheetToolStripMenuItem
        '
        Me.ProjectTimeSheetToolStripMenuItem.Image = CType(resources.GetObject("ProjectTimeSheetToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ProjectTimeSheetToolStripMenuItem.Name = "ProjectTimeSheetToolStripMenuItem"
        Me.ProjectTimeSheetToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.ProjectTimeSheetToolStripMenuItem.Text = "Project TimeSheet"
        '
        'CompanyTimeSheetToolStripMenuItem
        '
        Me.CompanyTimeSheetToolStripMenuItem.Image = CType(resources.GetObject("CompanyTimeSheetToolStripMenuItem.Image"), System.Drawing.Image)
        Me.CompanyTimeSheetToolStripMenuItem.Name = "CompanyTimeSheetToolStripMenuItem"
        Me.CompanyTimeSheetToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.CompanyTimeSheetToolStripMenuItem.Text = "Company TimeSheet"
        '
        '_frmMain_Toolbars_Dock_Area_Top
        '
        Me._frmMain_Toolbars_Dock_Area_Top.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmMain_Toolbars_Dock_Area_Top.BackColor = System.Drawing.Color.SteelBlue
        Me._frmMain_Toolbars_Dock_Area_Top.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Top
        Me._frmMain_Toolbars_Dock_Area_Top.ForeColor = System.Drawing.Color.AliceBlue
        Me._frmMain_Toolbars_Dock_Area_Top.Location = New System.Drawing.Point(0, 0)
        Me._frmMain_Toolbars_Dock_Area_Top.Name = "_frmMain_Toolbars_Dock_Area_Top"
        Me._frmMain_Toolbars_Dock_Area_Top.Size = New System.Drawing.Size(677, 46)
        Me._frmMain_Toolbars_Dock_Area_Top.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'UltraToolbarsManager1
        '
        Me.UltraToolbarsManager1.DesignerFlags = 1
        Me.UltraToolbarsManager1.DockWithinContainer = Me
        Me.UltraToolbarsManager1.DockWithinContainerBaseType = GetType(System.Windows.Forms.Form)
        Me.UltraToolbarsManager1.LockToolbars = True
        Me.UltraToolbarsManager1.ShowFullMenusDelay = 500
        UltraToolbar1.DockedColumn = 0
        UltraToolbar1.DockedRow = 1
        UltraToolbar1.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool11, ButtonTool21, ButtonTool22, ButtonTool23})
        UltraToolbar1.Text = "UltraToolbar1"
        UltraToolbar2.DockedColumn = 0
        UltraToolbar2.DockedRow = 0
        UltraToolbar2.NonInheritedTools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool24})
        UltraToolbar2.Text = "Activation"
        Me.UltraToolbarsManager1.Toolbars.AddRange(New Infragistics.Win.UltraWinToolbars.UltraToolbar() {UltraToolbar1, UltraToolbar2})
        Appearance1.Image = CType(resources.GetObject("Appearance1.Image"), Object)
        ButtonTool7.SharedProps.AppearancesLarge.AppearanceOnToolbar = Appearance1
        Appearance4.Image = CType(resources.GetObject("Appearance2.Image"), Object)
        ButtonTool7.SharedProps.AppearancesSmall.Appearance = Appearance4
        ButtonTool7.SharedProps.Caption = "Add Employee"
        ButtonTool7.SharedProps.CustomizerCaption = "Add Employee"
        ButtonTool7.SharedProps.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        Appearance5.Image = CType(resources.GetObject("Appearance3.Image"), Object)
        ButtonTool25.SharedProps.AppearancesSmall.Appearance = Appearance5
        ButtonTool25.SharedProps.Caption = "Security"
        ButtonTool25.SharedProps.CustomizerCaption = "Security"
        ButtonTool25.SharedProps.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        ButtonTool26.SharedProps.Caption = "Reports"
        ButtonTool26.SharedProps.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        Appearance6.Image = CType(resources.GetObject("Appearance4.Image"), Object)
        ButtonTool27.SharedProps.AppearancesLarge.Appearance = Appearance6
        Appearance7.Image = CType(resources.GetObject("Appearance5.Image"), Object)
        ButtonTool27.SharedProps.AppearancesSmall.Appearance = Appearance7
        ButtonTool27.SharedProps.Caption = "Add Employee"
        ButtonTool27.SharedProps.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        Appearance8.Image = CType(resources.GetObject("Appearance6.Image"), Object)
        ButtonTool13.SharedProps.AppearancesSmall.Appearance = Appearance8
        ButtonTool13.SharedProps.Caption = "Add Company"
        ButtonTool13.SharedProps.CustomizerCaption = "Add Company"
        ButtonTool13.SharedProps.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        Appearance9.Image = CType(resources.GetObject("Appearance7.Image"), Object)
        ButtonTool1.SharedProps.AppearancesLarge.Appearance = Appearance9
        Appearance11.Image = CType(resources.GetObject("Appearance8.Image"), Object)
        ButtonTool1.SharedProps.AppearancesSmall.Appearance = Appearance11
        ButtonTool1.SharedProps.Caption = "Add PayRate"
        ButtonTool1.SharedProps.CustomizerCaption = "Add PayRate"
        ButtonTool1.SharedProps.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageOnlyOnToolbars
        Appearance3.Image = CType(resources.GetObject("Appearance9.Image"), Object)
        ButtonTool2.SharedProps.AppearancesSmall.Appearance = Appearance3
        ButtonTool2.SharedProps.Caption = "Administrative Lock"
        ButtonTool2.SharedProps.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        Appearance12.Image = CType(resources.GetObject("Appearance10.Image"), Object)
        ButtonTool3.SharedProps.AppearancesSmall.Appearance = Appearance12
        ButtonTool3.SharedProps.Caption = "Administrative Login"
        ButtonTool3.SharedProps.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        Appearance13.Image = CType(resources.GetObject("Appearance11.Image"), Object)
        ButtonTool4.SharedProps.AppearancesSmall.Appearance = Appearance13
        ButtonTool4.SharedProps.Caption = "Admin Logoff"
        ButtonTool4.SharedProps.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        ButtonTool5.SharedProps.Caption = "Print Employee TimeSheet"
        ButtonTool5.SharedProps.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        ButtonTool6.SharedProps.Caption = "Print Project TimeSheet"
        ButtonTool6.SharedProps.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        ButtonTool8.SharedProps.Caption = "Print Task Timesheet"
        ButtonTool8.SharedProps.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        ButtonTool9.SharedProps.Caption = "Print Company TimeSheet"
        ButtonTool9.SharedProps.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        Appearance14.Image = CType(resources.GetObject("Appearance12.Image"), Object)
        ButtonTool10.SharedProps.AppearancesSmall.AppearanceOnToolbar = Appearance14
        ButtonTool10.SharedProps.Caption = "Activate Product"
        ButtonTool10.SharedProps.DisplayStyle = Infragistics.Win.UltraWinToolbars.ToolDisplayStyle.ImageAndText
        ButtonTool16.SharedProps.Caption = "ButtonTool1"
        Me.UltraToolbarsManager1.Tools.AddRange(New Infragistics.Win.UltraWinToolbars.ToolBase() {ButtonTool7, ButtonTool25, ButtonTool26, ButtonTool27, ButtonTool13, ButtonTool1, ButtonTool2, ButtonTool3, ButtonTool4, ButtonTool5, ButtonTool6, ButtonTool8, ButtonTool9, ButtonTool10, ButtonTool16})
        '
        '_frmMain_Toolbars_Dock_Area_Bottom
        '
        Me._frmMain_Toolbars_Dock_Area_Bottom.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmMain_Toolbars_Dock_Area_Bottom.BackColor = System.Drawing.Color.SteelBlue
        Me._frmMain_Toolbars_Dock_Area_Bottom.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Bottom
        Me._frmMain_Toolbars_Dock_Area_Bottom.ForeColor = System.Drawing.Color.AliceBlue
        Me._frmMain_Toolbars_Dock_Area_Bottom.Location = New System.Drawing.Point(0, 247)
        Me._frmMain_Toolbars_Dock_Area_Bottom.Name = "_frmMain_Toolbars_Dock_Area_Bottom"
        Me._frmMain_Toolbars_Dock_Area_Bottom.Size = New System.Drawing.Size(677, 0)
        Me._frmMain_Toolbars_Dock_Area_Bottom.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_frmMain_Toolbars_Dock_Area_Left
        '
        Me._frmMain_Toolbars_Dock_Area_Left.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmMain_Toolbars_Dock_Area_Left.BackColor = System.Drawing.Color.SteelBlue
        Me._frmMain_Toolbars_Dock_Area_Left.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Left
        Me._frmMain_Toolbars_Dock_Area_Left.ForeColor = System.Drawing.Color.AliceBlue
        Me._frmMain_Toolbars_Dock_Area_Left.Location = New System.Drawing.Point(0, 0)
        Me._frmMain_Toolbars_Dock_Area_Left.Name = "_frmMain_Toolbars_Dock_Area_Left"
        Me._frmMain_Toolbars_Dock_Area_Left.Size = New System.Drawing.Size(0, 247)
        Me._frmMain_Toolbars_Dock_Area_Left.ToolbarsManager = Me.UltraToolbarsManager1
        '
        '_frmMain_Toolbars_Dock_Area_Right
        '
        Me._frmMain_Toolbars_Dock_Area_Right.AccessibleRole = System.Windows.Forms.AccessibleRole.Grouping
        Me._frmMain_Toolbars_Dock_Area_Right.BackColor = System.Drawing.Color.SteelBlue
        Me._frmMain_Toolbars_Dock_Area_Right.DockedPosition = Infragistics.Win.UltraWinToolbars.DockedPosition.Right
        Me._frmMain_Toolbars_Dock_Area_Right.ForeColor = System.Drawing.Color.AliceBlue
        Me._frmMain_Toolbars_Dock_Area_Right.Location = New System.Drawing.Point(677, 0)
        Me._frmMain_Toolbars_Dock_Area_Right.Name = "_frmMain_Toolbars_Dock_Area_Right"
        Me._frmMain_Toolbars_Dock_Area_Right.Size = New System.Drawing.Size(0, 247)
        Me._frmMain_Toolbars_Dock_Area_Right.ToolbarsManager = Me.UltraToolbarsManager1
        '
        'frmMain
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.SteelBlue
        Me.ClientSize = New System.Drawing.Size(677, 270)
        Me.Controls.Add(Me.frmMain_Fill_Panel)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.AliceBlue
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "RENBEDOR TimeClock"
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.frmMain_Fill_Panel.ResumeLayout(False)
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.UltraToolbarsManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ShowTimeTraxToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BindingNavigatorAddNewItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorCountItem As System.Windows.Forms.ToolStripLabel
    Friend WithEvents BindingNavigatorDeleteItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveFirstItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMovePreviousItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorPositionItem As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents BindingNavigatorSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents BindingNavigatorMoveNextItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorMoveLastItem As System.Windows.Forms.ToolStripButton
    Friend WithEvents BindingNavigatorSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnAddCompany As System.Windows.Forms.Button
    Friend WithEvents btnAddProject As System.Windows.Forms.Button
    Friend WithEvents btnAddEmployee As System.Windows.Forms.Button
    Friend WithEvents btnUpdateEmployee As System.Windows.Forms.Button
    Friend WithEvents btnUpdateTask As System.Windows.Forms.Button
    Friend WithEvents btnUpdateProject As System.Windows.Forms.Button
    Friend WithEvents btnUpdateCompany As System.Windows.Forms.Button
    Friend WithEvents btnClockOut As System.Windows.Forms.Button
    Friend WithEvents btnClockIn As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cboEmployee As System.Windows.Forms.ComboBox
    Friend WithEvents btnAddTask As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboTask As System.Windows.Forms.ComboBox
    Friend WithEvents cboProject As System.Windows.Forms.ComboBox
    Friend WithEvents cboCompany As System.Windows.Forms.ComboBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents frmMain_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents _frmMain_Toolbars_Dock_Area_Top As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents UltraToolbarsManager1 As Infragistics.Win.UltraWinToolbars.UltraToolbarsManager
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmployeeTimeSheetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TaskTimeSheetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProjectTimeSheetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CompanyTimeSheetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents _frmMain_Toolbars_Dock_Area_Bottom As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmMain_Toolbars_Dock_Area_Left As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea
    Friend WithEvents _frmMain_Toolbars_Dock_Area_Right As Infragistics.Win.UltraWinToolbars.UltraToolbarsDockArea

End Class
