<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAddCompany
    Inherits System.Windows.Forms.Form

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAddCompany))
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.lblCompanyName = New System.Windows.Forms.Label
        Me.txtCompanyName = New System.Windows.Forms.TextBox
        Me.txtAddress2 = New System.Windows.Forms.TextBox
        Me.lblAddressLine2 = New System.Windows.Forms.Label
        Me.txtAddress1 = New System.Windows.Forms.TextBox
        Me.lblAddress = New System.Windows.Forms.Label
        Me.txtCity = New System.Windows.Forms.TextBox
        Me.lblCity = New System.Windows.Forms.Label
        Me.lblZipCode = New System.Windows.Forms.Label
        Me.mePhone = New System.Windows.Forms.MaskedTextBox
        Me.meFax = New System.Windows.Forms.MaskedTextBox
        Me.lblState = New System.Windows.Forms.Label
        Me.meZipCode = New System.Windows.Forms.MaskedTextBox
        Me.cboState = New System.Windows.Forms.ComboBox
        Me.lblTelephone = New System.Windows.Forms.Label
        Me.lblFax = New System.Windows.Forms.Label
        Me.btnDelete = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'OK_Button
        '
        Me.OK_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.OK_Button.Location = New System.Drawing.Point(315, 242)
        Me.OK_Button.Margin = New System.Windows.Forms.Padding(4)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(89, 28)
        Me.OK_Button.TabIndex = 9
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(410, 242)
        Me.Cancel_Button.Margin = New System.Windows.Forms.Padding(4)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(89, 28)
        Me.Cancel_Button.TabIndex = 10
        Me.Cancel_Button.Text = "Cancel"
        '
        'lblCompanyName
        '
        Me.lblCompanyName.Location = New System.Drawing.Point(9, 13)
        Me.lblCompanyName.Name = "lblCompanyName"
        Me.lblCompanyName.Size = New System.Drawing.Size(115, 18)
        Me.lblCompanyName.TabIndex = 1
        Me.lblCompanyName.Text = "Company Name:"
        '
        'txtCompanyName
        '
        Me.txtCompanyName.ForeColor = System.Drawing.Color.DarkBlue
        Me.txtCompanyName.Location = New System.Drawing.Point(128, 10)
        Me.txtCompanyName.Name = "txtCompanyName"
        Me.txtCompanyName.Size = New System.Drawing.Size(372, 22)
        Me.txtCompanyName.TabIndex = 1
        '
        'txtAddress2
        '
        Me.txtAddress2.ForeColor = System.Drawing.Color.DarkBlue
        Me.txtAddress2.Location = New System.Drawing.Point(128, 87)
        Me.txtAddress2.Name = "txtAddress2"
        Me.txtAddress2.Size = New System.Drawing.Size(372, 22)
        Me.txtAddress2.TabIndex = 3
        '
        'lblAddressLine2
        '
        Me.lblAddressLine2.Location = New System.Drawing.Point(17, 90)
        Me.lblAddressLine2.Name = "lblAddressLine2"
        Me.lblAddressLine2.Size = New System.Drawing.Size(107, 18)
        Me.lblAddressLine2.TabIndex = 3
        Me.lblAddressLine2.Text = "Address Line 2:"
        '
        'txtAddress1
        '
        Me.txtAddress1.ForeColor = System.Drawing.Color.DarkBlue
        Me.txtAddress1.Location = New System.Drawing.Point(128, 50)
        Me.txtAddress1.Name = "txtAddress1"
        Me.txtAddress1.Size = New System.Drawing.Size(372, 22)
        Me.txtAddress1.TabIndex = 2
        '
        'lblAddress
        '
        Me.lblAddress.Location = New System.Drawing.Point(60, 53)
        Me.lblAddress.Name = "lblAddress"
        Me.lblAddress.Size = New System.Drawing.Size(64, 18)
        Me.lblAddress.TabIndex = 5
        Me.lblAddress.Text = "Address:"
        '
        'txtCity
        '
        Me.txtCity.ForeColor = System.Drawing.Color.DarkBlue
        Me.txtCity.Location = New System.Drawing.Point(128, 127)
        Me.txtCity.Name = "txtCity"
        Me.txtCity.Size = New System.Drawing.Size(372, 22)
        Me.txtCity.TabIndex = 4
        '
        'lblCity
        '
        Me.lblCity.Location = New System.Drawing.Point(86, 130)
        Me.lblCity.Name = "lblCity"
        Me.lblCity.Size = New System.Drawing.Size(38, 18)
        Me.lblCity.TabIndex = 7
        Me.lblCity.Text = "City:"
        '
        'lblZipCode
        '
        Me.lblZipCode.ForeColor = System.Drawing.Color.AliceBlue
        Me.lblZipCode.Location = New System.Drawing.Point(326, 173)
        Me.lblZipCode.Name = "lblZipCode"
        Me.lblZipCode.Size = New System.Drawing.Size(70, 18)
        Me.lblZipCode.TabIndex = 9
        Me.lblZipCode.Text = "Zip Code:"
        '
        'mePhone
        '
        Me.mePhone.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.mePhone.ForeColor = System.Drawing.Color.DarkBlue
        Me.mePhone.Location = New System.Drawing.Point(128, 204)
        Me.mePhone.Mask = "(999) 000-0000"
        Me.mePhone.Name = "mePhone"
        Me.mePhone.Size = New System.Drawing.Size(100, 22)
        Me.mePhone.TabIndex = 7
        Me.mePhone.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'meFax
        '
        Me.meFax.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.meFax.ForeColor = System.Drawing.Color.DarkBlue
        Me.meFax.Location = New System.Drawing.Point(296, 204)
        Me.meFax.Mask = "(999) 000-0000"
        Me.meFax.Name = "meFax"
        Me.meFax.Size = New System.Drawing.Size(100, 22)
        Me.meFax.TabIndex = 8
        Me.meFax.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'lblState
        '
        Me.lblState.Location = New System.Drawing.Point(77, 170)
        Me.lblState.Name = "lblState"
        Me.lblState.Size = New System.Drawing.Size(47, 18)
        Me.lblState.TabIndex = 13
        Me.lblState.Text = "State:"
        '
        'meZipCode
        '
        Me.meZipCode.CutCopyMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        Me.meZipCode.ForeColor = System.Drawing.Color.DarkBlue
        Me.meZipCode.Location = New System.Drawing.Point(400, 170)
        Me.meZipCode.Mask = "00000-9999"
        Me.meZipCode.Name = "meZipCode"
        Me.meZipCode.Size = New System.Drawing.Size(100, 22)
        Me.meZipCode.TabIndex = 6
        Me.meZipCode.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'cboState
        '
        Me.cboState.DisplayMember = "StateID"
        Me.cboState.ForeColor = System.Drawing.Color.DarkBlue
        Me.cboState.FormattingEnabled = True
        Me.cboState.Location = New System.Drawing.Point(128, 170)
        Me.cboState.Name = "cboState"
        Me.cboState.Size = New System.Drawing.Size(53, 24)
        Me.cboState.TabIndex = 5
        Me.cboState.ValueMember = "StateID"
        '
        'lblTelephone
        '
        Me.lblTelephone.Location = New System.Drawing.Point(42, 206)
        Me.lblTelephone.Name = "lblTelephone"
        Me.lblTelephone.Size = New System.Drawing.Size(82, 18)
        Me.lblTelephone.TabIndex = 16
        Me.lblTelephone.Text = "Telephone:"
        '
        'lblFax
        '
        Me.lblFax.ForeColor = System.Drawing.Color.AliceBlue
        Me.lblFax.Location = New System.Drawing.Point(254, 206)
        Me.lblFax.Name = "lblFax"
        Me.lblFax.Size = New System.Drawing.Size(38, 18)
        Me.lblFax.TabIndex = 17
        Me.lblFax.Text = "Fax:"
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnDelete.Location = New System.Drawing.Point(220, 242)
        Me.btnDelete.Margin = New System.Windows.Forms.Padding(4)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(89, 28)
        Me.btnDelete.TabIndex = 18
        Me.btnDelete.Text = "Delete"
        Me.btnDelete.Visible = False
        '
        'frmAddCompany
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.SteelBlue
        Me.ClientSize = New System.Drawing.Size(509, 282)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.OK_Button)
        Me.Controls.Add(Me.lblFax)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.lblTelephone)
        Me.Controls.Add(Me.cboState)
        Me.Controls.Add(Me.meZipCode)
        Me.Controls.Add(Me.lblState)
        Me.Controls.Add(Me.meFax)
        Me.Controls.Add(Me.mePhone)
        Me.Controls.Add(Me.lblZipCode)
        Me.Controls.Add(Me.txtCity)
        Me.Controls.Add(Me.lblCity)
        Me.Controls.Add(Me.txtAddress1)
        Me.Controls.Add(Me.lblAddress)
        Me.Controls.Add(Me.txtAddress2)
        Me.Controls.Add(Me.lblAddressLine2)
        Me.Controls.Add(Me.txtCompanyName)
        Me.Controls.Add(Me.lblCompanyName)
        Me.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.AliceBlue
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAddCompany"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add Company"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents lblCompanyName As System.Windows.Forms.Label
    Friend WithEvents txtCompanyName As System.Windows.Forms.TextBox
    Friend WithEvents txtAddress2 As System.Windows.Forms.TextBox
    Friend WithEvents lblAddressLine2 As System.Windows.Forms.Label
    Friend WithEvents txtAddress1 As System.Windows.Forms.TextBox
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents txtCity As System.Windows.Forms.TextBox
    Friend WithEvents lblCity As System.Windows.Forms.Label
    Friend WithEvents lblZipCode As System.Windows.Forms.Label
    Friend WithEvents mePhone As System.Windows.Forms.MaskedTextBox
    Friend WithEvents meFax As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblState As System.Windows.Forms.Label
    Friend WithEvents meZipCode As System.Windows.Forms.MaskedTextBox
    Friend WithEvents cboState As System.Windows.Forms.ComboBox
    Friend WithEvents lblTelephone As System.Windows.Forms.Label
    Friend WithEvents lblFax As System.Windows.Forms.Label
    Friend WithEvents TblCompanyInfoBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TblStateBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents btnDelete As System.Windows.Forms.Button

End Class
