<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddEmployee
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
        Dim Appearance1 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim Appearance2 As Infragistics.Win.Appearance = New Infragistics.Win.Appearance
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAddEmployee))
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.lblState = New System.Windows.Forms.Label
        Me.lblZipCode = New System.Windows.Forms.Label
        Me.txtPin = New System.Windows.Forms.TextBox
        Me.lblCity = New System.Windows.Forms.Label
        Me.txtFirstName = New System.Windows.Forms.TextBox
        Me.lblAddress = New System.Windows.Forms.Label
        Me.txtLastName = New System.Windows.Forms.TextBox
        Me.lblCompanyName = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cboSupervisor = New System.Windows.Forms.ComboBox
        Me.chkadmin = New System.Windows.Forms.CheckBox
        Me.btnDelete = New System.Windows.Forms.Button
        Me.meREgPayRate = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.meOTPayRate = New Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
        Me.chkActive = New System.Windows.Forms.CheckBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.cboCompany = New System.Windows.Forms.ComboBox
        Me.cboChooseEmployee = New System.Windows.Forms.ComboBox
        CType(Me.meREgPayRate, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.meOTPayRate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(346, 224)
        Me.OK_Button.Margin = New System.Windows.Forms.Padding(4)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(89, 28)
        Me.OK_Button.TabIndex = 7
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(443, 224)
        Me.Cancel_Button.Margin = New System.Windows.Forms.Padding(4)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(73, 28)
        Me.Cancel_Button.TabIndex = 8
        Me.Cancel_Button.Text = "Cancel"
        '
        'lblState
        '
        Me.lblState.Location = New System.Drawing.Point(185, 157)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(75, 18)
        Me.lblState.TabIndex = 29
        Me.lblState.Text = " Pay Rate:"
        '
        'lblZipCode
        '
        Me.lblZipCode.Location = New System.Drawing.Point(348, 157)
        Me.lblZipCode.Name = "lblZipCode"
        Me.lblZipCode.Size = New System.Drawing.Size(97, 18)
        Me.lblZipCode.TabIndex = 28
        Me.lblZipCode.Text = "O/T Pay Rate:"
        '
        'txtPin
        '
        Me.txtPin.ForeColor = System.Drawing.Color.Navy
        Me.txtPin.Location = New System.Drawing.Point(116, 155)
        Me.txtPin.MaxLength = 4
        Me.txtPin.Name = "txtPin"
        Me.txtPin.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.txtPin.Size = New System.Drawing.Size(63, 22)
        Me.txtPin.TabIndex = 2
        '
        'lblCity
        '
        Me.lblCity.Location = New System.Drawing.Point(74, 157)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(36, 18)
        Me.lblCity.TabIndex = 26
        Me.lblCity.Text = "PIN:"
        '
        'txtFirstName
        '
        Me.txtFirstName.ForeColor = System.Drawing.Color.Navy
        Me.txtFirstName.Location = New System.Drawing.Point(116, 124)
        Me.txtFirstName.MaxLength = 50
        Me.txtFirstName.Name = "txtFirstName"
        Me.txtFirstName.Size = New System.Drawing.Size(400, 22)
        Me.txtFirstName.TabIndex = 1
        '
        'lblAddress
        '
        Me.lblAddress.Location = New System.Drawing.Point(28, 125)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(82, 18)
        Me.lblAddress.TabIndex = 23
        Me.lblAddress.Text = "First Name:"
        '
        'txtLastName
        '
        Me.txtLastName.ForeColor = System.Drawing.Color.Navy
        Me.txtLastName.Location = New System.Drawing.Point(116, 89)
        Me.txtLastName.MaxLength = 50
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(400, 22)
        Me.txtLastName.TabIndex = 0
        '
        'lblCompanyName
        '
        Me.lblCompanyName.Location = New System.Drawing.Point(29, 92)
        Me.lblCompanyName.Name = "lblCompanyName"
        Me.lblCompanyName.Size = New System.Drawing.Size(81, 18)
        Me.lblCompanyName.TabIndex = 18
        Me.lblCompanyName.Text = "Last Name:"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(28, 191)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 18)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "Supervisor:"
        '
        'cboSupervisor
        '
        Me.cboSupervisor.DisplayMember = "StateCode"
        Me.cboSupervisor.ForeColor = System.Drawing.Color.Navy
        Me.cboSupervisor.FormattingEnabled = True
        Me.cboSupervisor.Location = New System.Drawing.Point(114, 187)
        Me.cboSupervisor.Name = "cboSupervisor"
        Me.cboSupervisor.Size = New System.Drawing.Size(402, 24)
        Me.cboSupervisor.TabIndex = 5
        Me.cboSupervisor.ValueMember = "StateID"
        '
        'chkadmin
        '
        Me.chkadmin.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkadmin.Location = New System.Drawing.Point(12, 224)
        Me.chkadmin.Name = "chkadmin"
        Me.chkadmin.Size = New System.Drawing.Size(116, 20)
        Me.chkadmin.TabIndex = 6
        Me.chkadmin.Text = "Administrator:"
        Me.chkadmin.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnDelete.Location = New System.Drawing.Point(249, 224)
        Me.btnDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(89, 28)
        Me.btnDelete.TabIndex = 9
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.Visible = False
        '
        'meREgPayRate
        '
        Appearance1.ForeColor = System.Drawing.Color.Navy
        Me.meREgPayRate.Appearance = Appearance1
        Me.meREgPayRate.Location = New System.Drawing.Point(266, 154)
        Me.meREgPayRate.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.meREgPayRate.MaskInput = "{LOC}$ nn.nn"
        Me.meREgPayRate.MaxValue = New Decimal(New Integer() {99999, 0, 0, 131072})
        Me.meREgPayRate.MinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.meREgPayRate.Name = "meREgPayRate"
        Me.meREgPayRate.Size = New System.Drawing.Size(70, 24)
        Me.meREgPayRate.TabIndex = 3
        '
        'meOTPayRate
        '
        Appearance2.ForeColor = System.Drawing.Color.Navy
        Me.meOTPayRate.Appearance = Appearance2
        Me.meOTPayRate.Location = New System.Drawing.Point(451, 154)
        Me.meOTPayRate.MaskClipMode = Infragistics.Win.UltraWinMaskedEdit.MaskMode.Raw
        Me.meOTPayRate.MaskInput = "{LOC}$ nn.nn"
        Me.meOTPayRate.MaxValue = New Decimal(New Integer() {99999, 0, 0, 131072})
        Me.meOTPayRate.MinValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.meOTPayRate.Name = "meOTPayRate"
        Me.meOTPayRate.Size = New System.Drawing.Size(65, 24)
        Me.meOTPayRate.TabIndex = 4
        '
        'chkActive
        '
        Me.chkActive.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.chkActive.Location = New System.Drawing.Point(150, 224)
        Me.chkActive.Name = "chkActive"
        Me.chkActive.Size = New System.Drawing.Size(70, 20)
        Me.chkActive.TabIndex = 33
        Me.chkActive.Text = "Active:"
        Me.chkActive.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(33, 54)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(77, 18)
        Me.Label2.TabIndex = 35
        Me.Label2.Text = "Employee:"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(36, 15)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(74, 18)
        Me.Label3.TabIndex = 41
        Me.Label3.Text = "Company:"
        '
        'cboCompany
        '
        Me.cboCompany.DisplayMember = "CompanyName"
        Me.cboCompany.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboCompany.ForeColor = System.Drawing.Color.Navy
        Me.cboCompany.FormattingEnabled = True
        Me.cboCompany.Location = New System.Drawing.Point(116, 12)
        Me.cboCompany.Name = "cboCompany"
        Me.cboCompany.Size = New System.Drawing.Size(402, 24)
        Me.cboCompany.TabIndex = 40
        Me.cboCompany.ValueMember = "CompanyID"
        '
        'cboChooseEmployee
        '
        Me.cboChooseEmployee.FormattingEnabled = True
        Me.cboChooseEmployee.Location = New System.Drawing.Point(116, 51)
        Me.cboChooseEmployee.Name = "cboChooseEmployee"
        Me.cboChooseEmployee.Size = New System.Drawing.Size(400, 24)
        Me.cboChooseEmployee.TabIndex = 42
        '
        'frmAddEmployee
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.SteelBlue
        Me.ClientSize = New System.Drawing.Size(528, 297)
        Me.Controls.Add(Me.cboChooseEmployee)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cboCompany)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.chkActive)
        Me.Controls.Add(Me.meOTPayRate)
        Me.Controls.Add(Me.meREgPayRate)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.chkadmin)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.cboSupervisor)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblState)
        Me.Controls.Add(Me.lblZipCode)
        Me.Controls.Add(Me.txtPin)
        Me.Controls.Add(Me.lblCity)
        Me.Controls.Add(Me.txtFirstName)
        Me.Controls.Add(Me.lblAddress)
        Me.Controls.Add(Me.txtLastName)
        Me.Controls.Add(Me.lblCompanyName)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.AliceBlue
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAddEmployee"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add Employee"
        CType(Me.meREgPayRate, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.meOTPayRate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents lblState As System.Windows.Forms.Label
    Friend WithEvents lblZipCode As System.Windows.Forms.Label
    Friend WithEvents txtPin As System.Windows.Forms.TextBox
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents txtFirstName As System.Windows.Forms.TextBox
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents txtLastName As System.Windows.Forms.TextBox
    Friend WithEvents lblCompanyName As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cboSupervisor As System.Windows.Forms.ComboBox
    Friend WithEvents chkadmin As System.Windows.Forms.CheckBox
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents meREgPayRate As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents meOTPayRate As Infragistics.Win.UltraWinEditors.UltraCurrencyEditor
    Friend WithEvents chkActive As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboCompany As System.Windows.Forms.ComboBox
    Friend WithEvents cboChooseEmployee As System.Windows.Forms.ComboBox
End Class
