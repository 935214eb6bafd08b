<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmReports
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmReports))
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnOK = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.rptViewer = New DataDynamics.ActiveReports.Viewer.Viewer
        Me.mnuPopup = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ExportToExcelToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExportToPDFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExportToTextToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExportToHTMLToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ExportToTIFFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.lblEndDate = New System.Windows.Forms.Label
        Me.lblSartingDate = New System.Windows.Forms.Label
        Me.dtEndDate = New System.Windows.Forms.DateTimePicker
        Me.dtStartDate = New System.Windows.Forms.DateTimePicker
        Me.lblFilter = New System.Windows.Forms.Label
        Me.cboFilter = New System.Windows.Forms.ComboBox
        Me.XlsExport1 = New DataDynamics.ActiveReports.Export.Xls.XlsExport
        Me.Dialog = New System.Windows.Forms.SaveFileDialog
        Me.Panel1.SuspendLayout()
        Me.mnuPopup.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnOK
        '
        Me.btnOK.Image = CType(resources.GetObject("btnOK.Image"), System.Drawing.Image)
        Me.btnOK.Location = New System.Drawing.Point(559, 3)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 53)
        Me.btnOK.TabIndex = 14
        Me.ToolTip1.SetToolTip(Me.btnOK, "Create Report")
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.rptViewer)
        Me.Panel1.Controls.Add(Me.btnOK)
        Me.Panel1.Controls.Add(Me.lblEndDate)
        Me.Panel1.Controls.Add(Me.lblSartingDate)
        Me.Panel1.Controls.Add(Me.dtEndDate)
        Me.Panel1.Controls.Add(Me.dtStartDate)
        Me.Panel1.Controls.Add(Me.lblFilter)
        Me.Panel1.Controls.Add(Me.cboFilter)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(694, 552)
        Me.Panel1.TabIndex = 10
        '
        'rptViewer
        '
        Me.rptViewer.BackColor = System.Drawing.SystemColors.Control
        Me.rptViewer.ContextMenuStrip = Me.mnuPopup
        Me.rptViewer.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.rptViewer.Location = New System.Drawing.Point(0, 62)
        Me.rptViewer.Name = "rptViewer"
        Me.rptViewer.ReportViewer.CurrentPage = 0
        Me.rptViewer.ReportViewer.MultiplePageCols = 3
        Me.rptViewer.ReportViewer.MultiplePageRows = 2
        Me.rptViewer.ReportViewer.ViewType = DataDynamics.ActiveReports.Viewer.ViewType.Normal
        Me.rptViewer.Size = New System.Drawing.Size(694, 490)
        Me.rptViewer.TabIndex = 15
        Me.rptViewer.TableOfContents.Text = "Table Of Contents"
        Me.rptViewer.TableOfContents.Width = 200
        Me.rptViewer.Toolbar.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        '
        'mnuPopup
        '
        Me.mnuPopup.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExportToExcelToolStripMenuItem, Me.ExportToPDFToolStripMenuItem, Me.ExportToTextToolStripMenuItem, Me.ExportToHTMLToolStripMenuItem, Me.ExportToTIFFToolStripMenuItem})
        Me.mnuPopup.Name = "mnuPopup"
        Me.mnuPopup.Size = New System.Drawing.Size(150, 114)
        '
        'ExportToExcelToolStripMenuItem
        '
        Me.ExportToExcelToolStripMenuItem.Image = CType(resources.GetObject("ExportToExcelToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ExportToExcelToolStripMenuItem.Name = "ExportToExcelToolStripMenuItem"
        Me.ExportToExcelToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.ExportToExcelToolStripMenuItem.Text = "Export To Excel"
        '
        'ExportToPDFToolStripMenuItem
        '
        Me.ExportToPDFToolStripMenuItem.Image = CType(resources.GetObject("ExportToPDFToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ExportToPDFToolStripMenuItem.Name = "ExportToPDFToolStripMenuItem"
        Me.ExportToPDFToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.ExportToPDFToolStripMenuItem.Text = "Export to PDF"
        '
        'ExportToTextToolStripMenuItem
        '
        Me.ExportToTextToolStripMenuItem.Image = CType(resources.GetObject("ExportToTextToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ExportToTextToolStripMenuItem.Name = "ExportToTextToolStripMenuItem"
        Me.ExportToTextToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.ExportToTextToolStripMenuItem.Text = "Export to Text"
        '
        'ExportToHTMLToolStripMenuItem
        '
        Me.ExportToHTMLToolStripMenuItem.Image = CType(resources.GetObject("ExportToHTMLToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ExportToHTMLToolStripMenuItem.Name = "ExportToHTMLToolStripMenuItem"
        Me.ExportToHTMLToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.ExportToHTMLToolStripMenuItem.Text = "Export to HTML"
        '
        'ExportToTIFFToolStripMenuItem
        '
        Me.ExportToTIFFToolStripMenuItem.Image = CType(resources.GetObject("ExportToTIFFToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ExportToTIFFToolStripMenuItem.Name = "ExportToTIFFToolStripMenuItem"
        Me.ExportToTIFFToolStripMenuItem.Size = New System.Drawing.Size(149, 22)
        Me.ExportToTIFFToolStripMenuItem.Text = "Export to TIFF"
        '
        'lblEndDate
        '
        Me.lblEndDate.Location = New System.Drawing.Point(342, 37)
        Me.lblEndDate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblEndDate.Name = "lblEndDate"
        Me.lblEndDate.Size = New System.Drawing.Size(99, 18)
        Me.lblEndDate.TabIndex = 13
        Me.lblEndDate.Text = "Ending Date:"
        '
        'lblSartingDate
        '
        Me.lblSartingDate.Location = New System.Drawing.Point(81, 38)
        Me.lblSartingDate.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblSartingDate.Name = "lblSartingDate"
        Me.lblSartingDate.Size = New System.Drawing.Size(104, 18)
        Me.lblSartingDate.TabIndex = 12
        Me.lblSartingDate.Text = "Starting Date:"
        '
        'dtEndDate
        '
        Me.dtEndDate.CalendarFont = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtEndDate.CalendarForeColor = System.Drawing.Color.Navy
        Me.dtEndDate.CalendarTitleForeColor = System.Drawing.Color.SteelBlue
        Me.dtEndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtEndDate.Location = New System.Drawing.Point(448, 34)
        Me.dtEndDate.Name = "dtEndDate"
        Me.dtEndDate.Size = New System.Drawing.Size(105, 22)
        Me.dtEndDate.TabIndex = 11
        Me.dtEndDate.Value = New Date(2006, 4, 8, 0, 0, 0, 0)
        '
        'dtStartDate
        '
        Me.dtStartDate.CalendarFont = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dtStartDate.CalendarForeColor = System.Drawing.Color.Navy
        Me.dtStartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtStartDate.Location = New System.Drawing.Point(192, 34)
        Me.dtStartDate.Name = "dtStartDate"
        Me.dtStartDate.Size = New System.Drawing.Size(105, 22)
        Me.dtStartDate.TabIndex = 10
        Me.dtStartDate.Value = New Date(2006, 4, 8, 0, 0, 0, 0)
        '
        'lblFilter
        '
        Me.lblFilter.Location = New System.Drawing.Point(57, 6)
        Me.lblFilter.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblFilter.Name = "lblFilter"
        Me.lblFilter.Size = New System.Drawing.Size(132, 18)
        Me.lblFilter.TabIndex = 9
        Me.lblFilter.Text = "Select Employee:"
        '
        'cboFilter
        '
        Me.cboFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFilter.ForeColor = System.Drawing.Color.Navy
        Me.cboFilter.FormattingEnabled = True
        Me.cboFilter.Location = New System.Drawing.Point(192, 3)
        Me.cboFilter.Margin = New System.Windows.Forms.Padding(4)
        Me.cboFilter.Name = "cboFilter"
        Me.cboFilter.Size = New System.Drawing.Size(361, 24)
        Me.cboFilter.TabIndex = 8
        '
        'XlsExport1
        '
        Me.XlsExport1.Tweak = 0
        '
        'frmReports
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.SteelBlue
        Me.ClientSize = New System.Drawing.Size(694, 554)
        Me.Controls.Add(Me.Panel1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ForeColor = System.Drawing.Color.AliceBlue
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmReports"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Reporting Criteria"
        Me.Panel1.ResumeLayout(False)
        Me.mnuPopup.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblEndDate As System.Windows.Forms.Label
    Friend WithEvents lblSartingDate As System.Windows.Forms.Label
    Friend WithEvents dtEndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtStartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblFilter As System.Windows.Forms.Label
    Friend WithEvents cboFilter As System.Windows.Forms.ComboBox
    Friend WithEvents rptViewer As DataDynamics.ActiveReports.Viewer.Viewer
    Friend WithEvents XlsExport1 As DataDynamics.ActiveReports.Export.Xls.XlsExport
    Friend WithEvents mnuPopup As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ExportToExcelToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportToPDFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportToTextToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportToHTMLToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportToTIFFToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Dialog As System.Windows.Forms.SaveFileDialog
End Class
