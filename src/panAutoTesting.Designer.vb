<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class panAutoTesting
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(panAutoTesting))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.btnBack1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tbScheduleName = New System.Windows.Forms.TextBox()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.dtpNextScheduledTest = New System.Windows.Forms.DateTimePicker()
        Me.ComboBox1 = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.btnBack2 = New System.Windows.Forms.Button()
        Me.pbSelDeviceImage = New System.Windows.Forms.PictureBox()
        Me.rtbSelectedDeviceDescription = New System.Windows.Forms.RichTextBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.tvDevicesToTest = New System.Windows.Forms.TreeView()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.TabControl_EditingScheduledTest = New System.Windows.Forms.TabControl()
        Me.testPanel = New System.Windows.Forms.Panel()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.btnEditSelectedTest = New System.Windows.Forms.Button()
        Me.dgvScheduledTests = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btnDeleteScheduledTest = New System.Windows.Forms.Button()
        Me.btnAddNewScheduledTest = New System.Windows.Forms.Button()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.pbSelDeviceImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.TabControl_EditingScheduledTest.SuspendLayout()
        Me.testPanel.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.dgvScheduledTests, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnBack1
        '
        Me.btnBack1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBack1.Location = New System.Drawing.Point(371, 276)
        Me.btnBack1.Name = "btnBack1"
        Me.btnBack1.Size = New System.Drawing.Size(111, 23)
        Me.btnBack1.TabIndex = 2
        Me.btnBack1.Text = "Back"
        Me.btnBack1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 18)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(86, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Schedule Name:"
        '
        'tbScheduleName
        '
        Me.tbScheduleName.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tbScheduleName.Location = New System.Drawing.Point(117, 10)
        Me.tbScheduleName.Name = "tbScheduleName"
        Me.tbScheduleName.Size = New System.Drawing.Size(154, 20)
        Me.tbScheduleName.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.btnBack1)
        Me.TabPage1.Controls.Add(Me.Label1)
        Me.TabPage1.Controls.Add(Me.tbScheduleName)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(491, 308)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Test settings"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'dtpNextScheduledTest
        '
        Me.dtpNextScheduledTest.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dtpNextScheduledTest.Location = New System.Drawing.Point(182, 11)
        Me.dtpNextScheduledTest.Name = "dtpNextScheduledTest"
        Me.dtpNextScheduledTest.Size = New System.Drawing.Size(153, 20)
        Me.dtpNextScheduledTest.TabIndex = 7
        '
        'ComboBox1
        '
        Me.ComboBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Items.AddRange(New Object() {"day", "week", "month", "year", "decade"})
        Me.ComboBox1.Location = New System.Drawing.Point(182, 126)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(153, 21)
        Me.ComboBox1.TabIndex = 6
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 129)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(94, 13)
        Me.Label2.TabIndex = 5
        Me.Label2.Text = "Repeat test every:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 14)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(108, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Scheduled start date:"
        '
        'Button2
        '
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.Location = New System.Drawing.Point(371, 276)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(111, 23)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "Back"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.dtpNextScheduledTest)
        Me.TabPage2.Controls.Add(Me.ComboBox1)
        Me.TabPage2.Controls.Add(Me.Label2)
        Me.TabPage2.Controls.Add(Me.Label3)
        Me.TabPage2.Controls.Add(Me.Button2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(491, 308)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "When to test"
        Me.TabPage2.UseVisualStyleBackColor = True
        Me.TabPage2.Visible = False
        '
        'btnBack2
        '
        Me.btnBack2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBack2.Location = New System.Drawing.Point(366, 268)
        Me.btnBack2.Name = "btnBack2"
        Me.btnBack2.Size = New System.Drawing.Size(111, 23)
        Me.btnBack2.TabIndex = 6
        Me.btnBack2.Text = "Back"
        Me.btnBack2.UseVisualStyleBackColor = True
        '
        'pbSelDeviceImage
        '
        Me.pbSelDeviceImage.Image = CType(resources.GetObject("pbSelDeviceImage.Image"), System.Drawing.Image)
        Me.pbSelDeviceImage.InitialImage = CType(resources.GetObject("pbSelDeviceImage.InitialImage"), System.Drawing.Image)
        Me.pbSelDeviceImage.Location = New System.Drawing.Point(167, 19)
        Me.pbSelDeviceImage.Name = "pbSelDeviceImage"
        Me.pbSelDeviceImage.Size = New System.Drawing.Size(92, 118)
        Me.pbSelDeviceImage.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.pbSelDeviceImage.TabIndex = 2
        Me.pbSelDeviceImage.TabStop = False
        '
        'rtbSelectedDeviceDescription
        '
        Me.rtbSelectedDeviceDescription.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbSelectedDeviceDescription.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rtbSelectedDeviceDescription.Location = New System.Drawing.Point(6, 19)
        Me.rtbSelectedDeviceDescription.Name = "rtbSelectedDeviceDescription"
        Me.rtbSelectedDeviceDescription.Size = New System.Drawing.Size(155, 217)
        Me.rtbSelectedDeviceDescription.TabIndex = 3
        Me.rtbSelectedDeviceDescription.Text = ""
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.pbSelDeviceImage)
        Me.GroupBox1.Controls.Add(Me.rtbSelectedDeviceDescription)
        Me.GroupBox1.Location = New System.Drawing.Point(210, 11)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(265, 246)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Selected Device Description"
        '
        'tvDevicesToTest
        '
        Me.tvDevicesToTest.CheckBoxes = True
        Me.tvDevicesToTest.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tvDevicesToTest.FullRowSelect = True
        Me.tvDevicesToTest.HideSelection = False
        Me.tvDevicesToTest.HotTracking = True
        Me.tvDevicesToTest.Location = New System.Drawing.Point(6, 19)
        Me.tvDevicesToTest.Name = "tvDevicesToTest"
        Me.tvDevicesToTest.Size = New System.Drawing.Size(198, 238)
        Me.tvDevicesToTest.TabIndex = 1
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnBack2)
        Me.GroupBox2.Controls.Add(Me.GroupBox1)
        Me.GroupBox2.Controls.Add(Me.tvDevicesToTest)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 8)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(481, 294)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Devices to Test"
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.GroupBox2)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(491, 308)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "What to test"
        Me.TabPage3.UseVisualStyleBackColor = True
        Me.TabPage3.Visible = False
        '
        'TabControl_EditingScheduledTest
        '
        Me.TabControl_EditingScheduledTest.Controls.Add(Me.TabPage1)
        Me.TabControl_EditingScheduledTest.Controls.Add(Me.TabPage2)
        Me.TabControl_EditingScheduledTest.Controls.Add(Me.TabPage3)
        Me.TabControl_EditingScheduledTest.Location = New System.Drawing.Point(0, 0)
        Me.TabControl_EditingScheduledTest.Name = "TabControl_EditingScheduledTest"
        Me.TabControl_EditingScheduledTest.SelectedIndex = 0
        Me.TabControl_EditingScheduledTest.Size = New System.Drawing.Size(499, 334)
        Me.TabControl_EditingScheduledTest.TabIndex = 22
        Me.TabControl_EditingScheduledTest.Visible = False
        '
        'testPanel
        '
        Me.testPanel.Controls.Add(Me.GroupBox3)
        Me.testPanel.Controls.Add(Me.btnDeleteScheduledTest)
        Me.testPanel.Controls.Add(Me.btnAddNewScheduledTest)
        Me.testPanel.Location = New System.Drawing.Point(3, 0)
        Me.testPanel.Name = "testPanel"
        Me.testPanel.Size = New System.Drawing.Size(499, 337)
        Me.testPanel.TabIndex = 23
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.btnEditSelectedTest)
        Me.GroupBox3.Controls.Add(Me.dgvScheduledTests)
        Me.GroupBox3.Location = New System.Drawing.Point(11, 52)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(480, 262)
        Me.GroupBox3.TabIndex = 7
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Scheduled tests"
        '
        'btnEditSelectedTest
        '
        Me.btnEditSelectedTest.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEditSelectedTest.Location = New System.Drawing.Point(243, 234)
        Me.btnEditSelectedTest.Name = "btnEditSelectedTest"
        Me.btnEditSelectedTest.Size = New System.Drawing.Size(230, 23)
        Me.btnEditSelectedTest.TabIndex = 3
        Me.btnEditSelectedTest.Text = "Edit selected test"
        Me.btnEditSelectedTest.UseVisualStyleBackColor = True
        '
        'dgvScheduledTests
        '
        Me.dgvScheduledTests.AllowUserToAddRows = False
        Me.dgvScheduledTests.AllowUserToDeleteRows = False
        Me.dgvScheduledTests.AllowUserToResizeRows = False
        Me.dgvScheduledTests.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dgvScheduledTests.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvScheduledTests.BackgroundColor = System.Drawing.Color.White
        Me.dgvScheduledTests.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.None
        Me.dgvScheduledTests.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        Me.dgvScheduledTests.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.dgvScheduledTests.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2})
        Me.dgvScheduledTests.Cursor = System.Windows.Forms.Cursors.Hand
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvScheduledTests.DefaultCellStyle = DataGridViewCellStyle1
        Me.dgvScheduledTests.GridColor = System.Drawing.Color.White
        Me.dgvScheduledTests.Location = New System.Drawing.Point(6, 19)
        Me.dgvScheduledTests.MultiSelect = False
        Me.dgvScheduledTests.Name = "dgvScheduledTests"
        Me.dgvScheduledTests.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.dgvScheduledTests.RowHeadersVisible = False
        Me.dgvScheduledTests.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvScheduledTests.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvScheduledTests.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvScheduledTests.Size = New System.Drawing.Size(468, 209)
        Me.dgvScheduledTests.TabIndex = 2
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "pSTName"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Test name"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "pNextScheduledRun"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Next scheduled run"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        '
        'btnDeleteScheduledTest
        '
        Me.btnDeleteScheduledTest.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDeleteScheduledTest.Location = New System.Drawing.Point(254, 23)
        Me.btnDeleteScheduledTest.Name = "btnDeleteScheduledTest"
        Me.btnDeleteScheduledTest.Size = New System.Drawing.Size(235, 23)
        Me.btnDeleteScheduledTest.TabIndex = 6
        Me.btnDeleteScheduledTest.Text = "Delete selected test"
        Me.btnDeleteScheduledTest.UseVisualStyleBackColor = True
        '
        'btnAddNewScheduledTest
        '
        Me.btnAddNewScheduledTest.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAddNewScheduledTest.Location = New System.Drawing.Point(8, 23)
        Me.btnAddNewScheduledTest.Name = "btnAddNewScheduledTest"
        Me.btnAddNewScheduledTest.Size = New System.Drawing.Size(240, 23)
        Me.btnAddNewScheduledTest.TabIndex = 5
        Me.btnAddNewScheduledTest.Text = "Add new scheduled test"
        Me.btnAddNewScheduledTest.UseVisualStyleBackColor = True
        '
        'panAutoTesting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.TabControl_EditingScheduledTest)
        Me.Controls.Add(Me.testPanel)
        Me.Name = "panAutoTesting"
        Me.Size = New System.Drawing.Size(505, 337)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.pbSelDeviceImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.TabControl_EditingScheduledTest.ResumeLayout(False)
        Me.testPanel.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        CType(Me.dgvScheduledTests, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btnBack1 As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbScheduleName As System.Windows.Forms.TextBox
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents dtpNextScheduledTest As System.Windows.Forms.DateTimePicker
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents btnBack2 As System.Windows.Forms.Button
    Friend WithEvents pbSelDeviceImage As System.Windows.Forms.PictureBox
    Friend WithEvents rtbSelectedDeviceDescription As System.Windows.Forms.RichTextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents tvDevicesToTest As System.Windows.Forms.TreeView
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabControl_EditingScheduledTest As System.Windows.Forms.TabControl
    Friend WithEvents testPanel As System.Windows.Forms.Panel
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnEditSelectedTest As System.Windows.Forms.Button
    Friend WithEvents dgvScheduledTests As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnDeleteScheduledTest As System.Windows.Forms.Button
    Friend WithEvents btnAddNewScheduledTest As System.Windows.Forms.Button

End Class
