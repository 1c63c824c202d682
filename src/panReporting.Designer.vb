<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class panReporting
    Inherits System.Windows.Forms.UserControl

    'panReporting overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.btnViewSelectedReport = New System.Windows.Forms.Button()
        Me.btnDeleteSelectedReport = New System.Windows.Forms.Button()
        Me.dgvReportHistory = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colReportType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colUserName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDateCreated = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.RadioButton1 = New System.Windows.Forms.RadioButton()
        Me.RadioButton2 = New System.Windows.Forms.RadioButton()
        Me.RadioButton3 = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cbShowMapsInReport = New System.Windows.Forms.CheckBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.btnDeleteRecipient = New System.Windows.Forms.Button()
        Me.btnAddRecipient = New System.Windows.Forms.Button()
        Me.dgvRecipients = New System.Windows.Forms.DataGridView()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.colRName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colEmailAddress = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colOnF = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.coOnD = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.colOnI = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.TabPage1.SuspendLayout()
        CType(Me.dgvReportHistory, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.dgvRecipients, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.btnViewSelectedReport)
        Me.TabPage1.Controls.Add(Me.btnDeleteSelectedReport)
        Me.TabPage1.Controls.Add(Me.dgvReportHistory)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(492, 304)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Test Report History"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'btnViewSelectedReport
        '
        Me.btnViewSelectedReport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnViewSelectedReport.Location = New System.Drawing.Point(3, 278)
        Me.btnViewSelectedReport.Name = "btnViewSelectedReport"
        Me.btnViewSelectedReport.Size = New System.Drawing.Size(173, 23)
        Me.btnViewSelectedReport.TabIndex = 3
        Me.btnViewSelectedReport.Text = "View selected report"
        Me.btnViewSelectedReport.UseVisualStyleBackColor = True
        '
        'btnDeleteSelectedReport
        '
        Me.btnDeleteSelectedReport.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDeleteSelectedReport.Location = New System.Drawing.Point(315, 278)
        Me.btnDeleteSelectedReport.Name = "btnDeleteSelectedReport"
        Me.btnDeleteSelectedReport.Size = New System.Drawing.Size(174, 23)
        Me.btnDeleteSelectedReport.TabIndex = 2
        Me.btnDeleteSelectedReport.Text = "Delete selected report"
        Me.btnDeleteSelectedReport.UseVisualStyleBackColor = True
        '
        'dgvReportHistory
        '
        Me.dgvReportHistory.AllowUserToAddRows = False
        Me.dgvReportHistory.AllowUserToDeleteRows = False
        Me.dgvReportHistory.AllowUserToResizeRows = False
        Me.dgvReportHistory.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvReportHistory.BackgroundColor = System.Drawing.Color.White
        Me.dgvReportHistory.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvReportHistory.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.colReportType, Me.DataGridViewTextBoxColumn2, Me.colUserName, Me.colDateCreated})
        Me.dgvReportHistory.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgvReportHistory.Location = New System.Drawing.Point(3, 3)
        Me.dgvReportHistory.Name = "dgvReportHistory"
        Me.dgvReportHistory.RowHeadersVisible = False
        Me.dgvReportHistory.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvReportHistory.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvReportHistory.Size = New System.Drawing.Size(486, 269)
        Me.dgvReportHistory.TabIndex = 1
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "pID"
        Me.DataGridViewTextBoxColumn1.FillWeight = 62.00545!
        Me.DataGridViewTextBoxColumn1.HeaderText = "id"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        Me.DataGridViewTextBoxColumn1.Visible = False
        '
        'colReportType
        '
        Me.colReportType.DataPropertyName = "pRType"
        Me.colReportType.FillWeight = 94.22414!
        Me.colReportType.HeaderText = "Report type"
        Me.colReportType.Name = "colReportType"
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "pTitle"
        Me.DataGridViewTextBoxColumn2.FillWeight = 49.28408!
        Me.DataGridViewTextBoxColumn2.HeaderText = "Title"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        '
        'colUserName
        '
        Me.colUserName.DataPropertyName = "pUser"
        Me.colUserName.FillWeight = 91.42246!
        Me.colUserName.HeaderText = "User"
        Me.colUserName.Name = "colUserName"
        '
        'colDateCreated
        '
        Me.colDateCreated.DataPropertyName = "pDateCreated"
        Me.colDateCreated.FillWeight = 91.42246!
        Me.colDateCreated.HeaderText = "Date Created"
        Me.colDateCreated.Name = "colDateCreated"
        '
        'TabPage3
        '
        Me.TabPage3.BackColor = System.Drawing.Color.White
        Me.TabPage3.Controls.Add(Me.GroupBox2)
        Me.TabPage3.Controls.Add(Me.GroupBox4)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(492, 304)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Test Report Settings"
        Me.TabPage3.UseVisualStyleBackColor = True
        Me.TabPage3.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.RadioButton1)
        Me.GroupBox2.Controls.Add(Me.RadioButton2)
        Me.GroupBox2.Controls.Add(Me.RadioButton3)
        Me.GroupBox2.Controls.Add(Me.GroupBox1)
        Me.GroupBox2.Location = New System.Drawing.Point(4, 3)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(488, 70)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Test report format"
        '
        'RadioButton1
        '
        Me.RadioButton1.AutoSize = True
        Me.RadioButton1.Enabled = False
        Me.RadioButton1.Location = New System.Drawing.Point(79, 28)
        Me.RadioButton1.Name = "RadioButton1"
        Me.RadioButton1.Size = New System.Drawing.Size(55, 17)
        Me.RadioButton1.TabIndex = 10
        Me.RadioButton1.Text = "HTML"
        Me.RadioButton1.UseVisualStyleBackColor = True
        '
        'RadioButton2
        '
        Me.RadioButton2.AutoSize = True
        Me.RadioButton2.Checked = True
        Me.RadioButton2.Location = New System.Drawing.Point(19, 28)
        Me.RadioButton2.Name = "RadioButton2"
        Me.RadioButton2.Size = New System.Drawing.Size(46, 17)
        Me.RadioButton2.TabIndex = 11
        Me.RadioButton2.TabStop = True
        Me.RadioButton2.Text = "PDF"
        Me.RadioButton2.UseVisualStyleBackColor = True
        '
        'RadioButton3
        '
        Me.RadioButton3.AutoSize = True
        Me.RadioButton3.Enabled = False
        Me.RadioButton3.Location = New System.Drawing.Point(156, 28)
        Me.RadioButton3.Name = "RadioButton3"
        Me.RadioButton3.Size = New System.Drawing.Size(72, 17)
        Me.RadioButton3.TabIndex = 12
        Me.RadioButton3.Text = "Plain Text"
        Me.RadioButton3.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cbShowMapsInReport)
        Me.GroupBox1.Location = New System.Drawing.Point(301, 28)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(169, 36)
        Me.GroupBox1.TabIndex = 9
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Additional options"
        '
        'cbShowMapsInReport
        '
        Me.cbShowMapsInReport.AutoSize = True
        Me.cbShowMapsInReport.Enabled = False
        Me.cbShowMapsInReport.Location = New System.Drawing.Point(27, 13)
        Me.cbShowMapsInReport.Name = "cbShowMapsInReport"
        Me.cbShowMapsInReport.Size = New System.Drawing.Size(122, 17)
        Me.cbShowMapsInReport.TabIndex = 0
        Me.cbShowMapsInReport.Text = "Show maps in report"
        Me.cbShowMapsInReport.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.btnDeleteRecipient)
        Me.GroupBox4.Controls.Add(Me.btnAddRecipient)
        Me.GroupBox4.Controls.Add(Me.dgvRecipients)
        Me.GroupBox4.Location = New System.Drawing.Point(4, 79)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(488, 224)
        Me.GroupBox4.TabIndex = 1
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Automatic Email Options"
        '
        'btnDeleteRecipient
        '
        Me.btnDeleteRecipient.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDeleteRecipient.Location = New System.Drawing.Point(179, 195)
        Me.btnDeleteRecipient.Name = "btnDeleteRecipient"
        Me.btnDeleteRecipient.Size = New System.Drawing.Size(165, 23)
        Me.btnDeleteRecipient.TabIndex = 2
        Me.btnDeleteRecipient.Text = "Delete Recipient"
        Me.btnDeleteRecipient.UseVisualStyleBackColor = True
        '
        'btnAddRecipient
        '
        Me.btnAddRecipient.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAddRecipient.Location = New System.Drawing.Point(8, 195)
        Me.btnAddRecipient.Name = "btnAddRecipient"
        Me.btnAddRecipient.Size = New System.Drawing.Size(165, 23)
        Me.btnAddRecipient.TabIndex = 1
        Me.btnAddRecipient.Text = "Add Recepient"
        Me.btnAddRecipient.UseVisualStyleBackColor = True
        '
        'dgvRecipients
        '
        Me.dgvRecipients.AllowUserToAddRows = False
        Me.dgvRecipients.AllowUserToDeleteRows = False
        Me.dgvRecipients.AllowUserToResizeRows = False
        Me.dgvRecipients.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvRecipients.BackgroundColor = System.Drawing.Color.White
        Me.dgvRecipients.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvRecipients.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colRName, Me.colEmailAddress, Me.colOnF, Me.coOnD, Me.colOnI})
        Me.dgvRecipients.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgvRecipients.Location = New System.Drawing.Point(8, 19)
        Me.dgvRecipients.Name = "dgvRecipients"
        Me.dgvRecipients.RowHeadersVisible = False
        Me.dgvRecipients.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvRecipients.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvRecipients.Size = New System.Drawing.Size(472, 170)
        Me.dgvRecipients.TabIndex = 0
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage3)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Padding = New System.Drawing.Point(0, 0)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(500, 330)
        Me.TabControl1.TabIndex = 1
        '
        'colRName
        '
        Me.colRName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colRName.DataPropertyName = "pRName"
        Me.colRName.FillWeight = 22.12814!
        Me.colRName.HeaderText = "Name"
        Me.colRName.MinimumWidth = 25
        Me.colRName.Name = "colRName"
        '
        'colEmailAddress
        '
        Me.colEmailAddress.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colEmailAddress.DataPropertyName = "pEmailAddress"
        Me.colEmailAddress.FillWeight = 29.89405!
        Me.colEmailAddress.HeaderText = "Email"
        Me.colEmailAddress.MinimumWidth = 32
        Me.colEmailAddress.Name = "colEmailAddress"
        '
        'colOnF
        '
        Me.colOnF.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colOnF.DataPropertyName = "pSendOnFunctionalTest"
        Me.colOnF.FillWeight = 63.27879!
        Me.colOnF.HeaderText = "send email after Functional test"
        Me.colOnF.MinimumWidth = 68
        Me.colOnF.Name = "colOnF"
        '
        'coOnD
        '
        Me.coOnD.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.coOnD.DataPropertyName = "pSendOnDurationTest"
        Me.coOnD.FillWeight = 30.30113!
        Me.coOnD.HeaderText = "Duration Test"
        Me.coOnD.MinimumWidth = 35
        Me.coOnD.Name = "coOnD"
        '
        'colOnI
        '
        Me.colOnI.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colOnI.DataPropertyName = "pSendOnInhbitTest"
        Me.colOnI.FillWeight = 24.94997!
        Me.colOnI.HeaderText = "Inhibit Test"
        Me.colOnI.MinimumWidth = 30
        Me.colOnI.Name = "colOnI"
        '
        'panReporting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "panReporting"
        Me.Size = New System.Drawing.Size(500, 330)
        Me.TabPage1.ResumeLayout(False)
        CType(Me.dgvReportHistory, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.dgvRecipients, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents dgvReportHistory As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButton1 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton2 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton3 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cbShowMapsInReport As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents btnDeleteRecipient As System.Windows.Forms.Button
    Friend WithEvents btnAddRecipient As System.Windows.Forms.Button
    Friend WithEvents dgvRecipients As System.Windows.Forms.DataGridView
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents btnDeleteSelectedReport As System.Windows.Forms.Button
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colReportType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUserName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDateCreated As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnViewSelectedReport As System.Windows.Forms.Button
    Friend WithEvents colRName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colEmailAddress As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colOnF As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents coOnD As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colOnI As System.Windows.Forms.DataGridViewCheckBoxColumn

End Class
