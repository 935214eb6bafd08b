''' <summary>
''' A dialog that adds, renames or deletes a task under a given company and project, working through
''' a clsUtilities helper. The four-argument constructor stores the task ID, fills in the name and
''' shows Delete, while the two-argument one leaves _taskID at zero. On OK, all IDs and the name are
''' copied to the shared helper, and the zero check then picks between saving and updating.
''' </summary>
Public Class frmAddTask

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub


#Region "Declaration"
    Private _CompanyID As Integer
    Private _ProjectID As Integer
    Private _taskID As Integer
    Dim utility As New clsUtilities

#End Region

    Private Sub frmAddTask_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

#Region "Constructor"


    Friend Sub New(ByVal CompanyID As Integer, ByVal ProjectID As Integer)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _CompanyID = CompanyID
        _ProjectID = ProjectID
        Me.Text = "Add Task"
    End Sub

    ''' <summary>
    ''' A non-zero TaskID given here switches OK to update mode and enables deletion.
    ''' </summary>
    Friend Sub New(ByVal CompanyID As Integer, ByVal ProjectID As Integer, ByVal TaskID As Integer, ByVal TaskName As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _CompanyID = CompanyID
        _ProjectID = ProjectID
        _taskID = TaskID
        Me.txtTaskName.Text = TaskName
        Me.Text = "Update Task"
        Me.btnDelete.Visible = True
        OK_Button.Text = "Update"
    End Sub

#End Region

    Private Sub txtTaskName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTaskName.GotFocus
        HighlightText(txtTaskName)
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim oUtilities As New clsUtilities
        Dim promptDelete As Boolean

        oUtilities.ProjectID = _ProjectID
        oUtilities.TaskID = _taskID
        oUtilities.CompanyID = _CompanyID
        ' The delete runs only when the user confirms the prompt, and it uses the project, task
        ' and company IDs set just above.
        promptDelete = oUtilities.promptDelete("Task")

        If promptDelete Then
            oUtilities.deleteTask()
        End If


        ' The form closes even when deletion was declined, without setting an OK result.
        Me.Close()
    End Sub

    Private Sub OK_Button_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click

        ' Every value is copied before branching, so SaveTask and UpdateTask both see the same ID,
        ' project, company and name.
        utility.TaskID = _taskID
        utility.ProjectID = _ProjectID
        utility.CompanyID = _CompanyID
        utility.TaskName = txtTaskName.Text
        If _taskID = 0 Then
            ' When SaveTask returns False, the sub exits early and the dialog stays open with the
            ' typed name kept.
            If utility.SaveTask = False Then
                Exit Sub
            End If
        Else
            utility.UpdateTask()
        End If

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
End Class
