''' <summary>
''' A dialog that adds a new project for a company, or renames or deletes an existing one, through a
''' clsUtilities helper. The chosen constructor sets the mode: the one-argument form leaves
''' _projectID at zero for adding, while the three-argument form stores the existing ID, pre-fills
''' the name and shows the Delete button. On OK, that ID picks between AddProject and UpdateProject,
''' and the dialog then closes with an OK result.
''' </summary>
Public Class frmAddProject

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

#Region "Declaration"
    Private _CompanyID As Integer
    Private _projectID As Integer
    Private _projectName As String
    Dim oUtility As New clsUtilities
#End Region

#Region "Constructor"
    Friend Sub New(ByVal CompanyID As Integer)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _CompanyID = CompanyID
        Me.Text = "Add Project"
    End Sub

    ''' <summary>
    ''' Storing a non-zero ProjectID here is what later makes OK call UpdateProject instead of
    ''' AddProject.
    ''' </summary>
    Friend Sub New(ByVal CompanyID As Integer, ByVal ProjectID As Integer, ByVal ProjectName As String)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        _CompanyID = CompanyID
        _projectID = ProjectID
        Me.txtProjectName.Text = ProjectName
        Me.Text = "Update Project"
        Me.btnDelete.Visible = True
        OK_Button.Text = "Update"
    End Sub


#End Region

    Private Sub AddProject()
        oUtility.CompanyID = _CompanyID
        oUtility.ProjectName = txtProjectName.Text
        oUtility.SaveProject()
        ' SaveProject is expected to fill in the helper's ProjectID, so the form now holds the
        ' saved project's ID.
        _projectID = oUtility.ProjectID
    End Sub

    Private Sub UpdateProject()
        oUtility.ProjectName = txtProjectName.Text
        oUtility.ProjectID = _projectID
        oUtility.CompanyID = _CompanyID
        oUtility.UpdateProject()

    End Sub

    Private Sub txtProjectName_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProjectName.GotFocus
        HighlightText(txtProjectName)
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim oUtilities As New clsUtilities
        Dim promptDelete As Boolean

        oUtilities.CompanyID = _CompanyID
        oUtilities.ProjectID = _projectID
        ' The delete needs both IDs set on this separate helper before the prompt; deleteProject
        ' runs only when promptDelete returns True.
        promptDelete = oUtilities.promptDelete("Project")

        If promptDelete Then
            oUtilities.deleteProject()
        End If

        ' The form closes whether or not the delete was confirmed, and DialogResult is never set
        ' to OK on this path.
        Me.Close()
    End Sub

    Private Sub OK_Button_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        _projectName = txtProjectName.Text

        ' A zero ID means add mode, because only the update constructor assigns _projectID.
        If _projectID = 0 Then
            AddProject()
        Else
            UpdateProject()
        End If

        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()

    End Sub
End Class
