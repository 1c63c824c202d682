<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class panCentralisedTesting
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(panCentralisedTesting))
        Me.rtbSelectedDeviceDescription = New System.Windows.Forms.RichTextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.TreeView1 = New System.Windows.Forms.TreeView
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnStartDurationTest = New System.Windows.Forms.Button
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.picSelectedDeviceFunc = New System.Windows.Forms.PictureBox
        Me.rtbSelectedDeviceFunc = New System.Windows.Forms.RichTextBox
        Me.tvDevicesToTestFunc = New System.Windows.Forms.TreeView
        Me.btnStartFunctionalTest = New System.Windows.Forms.Button
        Me.tpInhibitModeTest = New System.Windows.Forms.TabPage
        Me.btnStartInhibitModeTest = New System.Windows.Forms.Button
        Me.showmaphere = New System.Windows.Forms.Label
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.btnPrint = New System.Windows.Forms.Button
        Me.btnBack = New System.Windows.Forms.Button
        Me.labEndTime = New System.Windows.Forms.Label
        Me.labTotalTime = New System.Windows.Forms.Label
        Me.labStartTime = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.Label12 = New System.Windows.Forms.Label
        Me.labOverallResult = New System.Windows.Forms.Label
        Me.labRunBy = New System.Windows.Forms.Label
        Me.labTestType = New System.Windows.Forms.Label
        Me.labTitle = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.dgvIndividualDeviceResults = New System.Windows.Forms.DataGridView
        Me.colRName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colEmailAddress = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colBattLev = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colBattLastReplaced = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colCommDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colLocDesc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.panTestResults = New System.Windows.Forms.Panel
        Me.GroupBox1.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        CType(Me.picSelectedDeviceFunc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpInhibitModeTest.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        CType(Me.dgvIndividualDeviceResults, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panTestResults.SuspendLayout()
        Me.SuspendLayout()
        '
        'rtbSelectedDeviceDescription
        '
        Me.rtbSelectedDeviceDescription.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbSelectedDeviceDescription.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rtbSelectedDeviceDescription.Location = New System.Drawing.Point(6, 19)
        Me.rtbSelectedDeviceDescription.Name = "rtbSelectedDeviceDescription"
        Me.rtbSelectedDeviceDescription.Size = New System.Drawing.Size(155, 219)
        Me.rtbSelectedDeviceDescription.TabIndex = 3
        Me.rtbSelectedDeviceDescription.Text = ""
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.PictureBox1)
        Me.GroupBox1.Controls.Add(Me.rtbSelectedDeviceDescription)
        Me.GroupBox1.Location = New System.Drawing.Point(210, 11)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(265, 253)
        Me.GroupBox1.TabIndex = 5
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Selected Device Description"
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.InitialImage = CType(resources.GetObject("PictureBox1.InitialImage"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(167, 19)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(92, 118)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 2
        Me.PictureBox1.TabStop = False
        '
        'TreeView1
        '
        Me.TreeView1.CheckBoxes = True
        Me.TreeView1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TreeView1.FullRowSelect = True
        Me.TreeView1.HideSelection = False
        Me.TreeView1.HotTracking = True
        Me.TreeView1.Location = New System.Drawing.Point(6, 19)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.Size = New System.Drawing.Size(198, 245)
        Me.TreeView1.TabIndex = 1
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.GroupBox1)
        Me.GroupBox2.Controls.Add(Me.TreeView1)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(481, 270)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Please select the devices/comtrol units you wish to test"
        '
        'btnStartDurationTest
        '
        Me.btnStartDurationTest.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnStartDurationTest.Location = New System.Drawing.Point(289, 281)
        Me.btnStartDurationTest.Name = "btnStartDurationTest"
        Me.btnStartDurationTest.Size = New System.Drawing.Size(198, 23)
        Me.btnStartDurationTest.TabIndex = 0
        Me.btnStartDurationTest.Text = "Start Duration Test"
        Me.btnStartDurationTest.UseVisualStyleBackColor = True
        '
        'TabPage1
        '
        Me.TabPage1.BackColor = System.Drawing.Color.Transparent
        Me.TabPage1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.TabPage1.Controls.Add(Me.GroupBox2)
        Me.TabPage1.Controls.Add(Me.btnStartDurationTest)
        Me.TabPage1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(495, 308)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Duration testing"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.BackColor = System.Drawing.Color.Transparent
        Me.TabPage2.Controls.Add(Me.GroupBox3)
        Me.TabPage2.Controls.Add(Me.btnStartFunctionalTest)
        Me.TabPage2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(495, 308)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Functional testing"
        Me.TabPage2.UseVisualStyleBackColor = True
        Me.TabPage2.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.GroupBox4)
        Me.GroupBox3.Controls.Add(Me.tvDevicesToTestFunc)
        Me.GroupBox3.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(481, 270)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Please select the devices/comtrol units you wish to test"
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.picSelectedDeviceFunc)
        Me.GroupBox4.Controls.Add(Me.rtbSelectedDeviceFunc)
        Me.GroupBox4.Location = New System.Drawing.Point(210, 11)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(265, 253)
        Me.GroupBox4.TabIndex = 5
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Selected Device Description"
        '
        'picSelectedDeviceFunc
        '
        Me.picSelectedDeviceFunc.Image = CType(resources.GetObject("picSelectedDeviceFunc.Image"), System.Drawing.Image)
        Me.picSelectedDeviceFunc.InitialImage = CType(resources.GetObject("picSelectedDeviceFunc.InitialImage"), System.Drawing.Image)
        Me.picSelectedDeviceFunc.Location = New System.Drawing.Point(167, 19)
        Me.picSelectedDeviceFunc.Name = "picSelectedDeviceFunc"
        Me.picSelectedDeviceFunc.Size = New System.Drawing.Size(92, 118)
        Me.picSelectedDeviceFunc.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.picSelectedDeviceFunc.TabIndex = 2
        Me.picSelectedDeviceFunc.TabStop = False
        '
        'rtbSelectedDeviceFunc
        '
        Me.rtbSelectedDeviceFunc.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.rtbSelectedDeviceFunc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rtbSelectedDeviceFunc.Location = New System.Drawing.Point(6, 19)
        Me.rtbSelectedDeviceFunc.Name = "rtbSelectedDeviceFunc"
        Me.rtbSelectedDeviceFunc.Size = New System.Drawing.Size(155, 219)
        Me.rtbSelectedDeviceFunc.TabIndex = 3
        Me.rtbSelectedDeviceFunc.Text = ""
        '
        'tvDevicesToTestFunc
        '
        Me.tvDevicesToTestFunc.CheckBoxes = True
        Me.tvDevicesToTestFunc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tvDevicesToTestFunc.FullRowSelect = True
        Me.tvDevicesToTestFunc.HideSelection = False
        Me.tvDevicesToTestFunc.HotTracking = True
        Me.tvDevicesToTestFunc.Location = New System.Drawing.Point(6, 19)
        Me.tvDevicesToTestFunc.Name = "tvDevicesToTestFunc"
        Me.tvDevicesToTestFunc.Size = New System.Drawing.Size(198, 245)
        Me.tvDevicesToTestFunc.TabIndex = 1
        '
        'btnStartFunctionalTest
        '
        Me.btnStartFunctionalTest.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnStartFunctionalTest.Location = New System.Drawing.Point(289, 281)
        Me.btnStartFunctionalTest.Name = "btnStartFunctionalTest"
        Me.btnStartFunctionalTest.Size = New System.Drawing.Size(198, 23)
        Me.btnStartFunctionalTest.TabIndex = 3
        Me.btnStartFunctionalTest.Text = "Start Functional Test"
        Me.btnStartFunctionalTest.UseVisualStyleBackColor = True
        '
        'tpInhibitModeTest
        '
        Me.tpInhibitModeTest.BackColor = System.Drawing.Color.Transparent
        Me.tpInhibitModeTest.Controls.Add(Me.btnStartInhibitModeTest)
        Me.tpInhibitModeTest.Controls.Add(Me.showmaphere)
        Me.tpInhibitModeTest.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tpInhibitModeTest.Location = New System.Drawing.Point(4, 22)
        Me.tpInhibitModeTest.Name = "tpInhibitModeTest"
        Me.tpInhibitModeTest.Size = New System.Drawing.Size(495, 308)
        Me.tpInhibitModeTest.TabIndex = 2
        Me.tpInhibitModeTest.Text = "Inhibit Mode Test"
        Me.tpInhibitModeTest.UseVisualStyleBackColor = True
        Me.tpInhibitModeTest.Visible = False
        '
        'btnStartInhibitModeTest
        '
        Me.btnStartInhibitModeTest.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnStartInhibitModeTest.Location = New System.Drawing.Point(288, 277)
        Me.btnStartInhibitModeTest.Name = "btnStartInhibitModeTest"
        Me.btnStartInhibitModeTest.Size = New System.Drawing.Size(198, 23)
        Me.btnStartInhibitModeTest.TabIndex = 1
        Me.btnStartInhibitModeTest.Text = "Start Inhibit Mode Test"
        Me.btnStartInhibitModeTest.UseVisualStyleBackColor = True
        '
        'showmaphere
        '
        Me.showmaphere.AutoSize = True
        Me.showmaphere.Location = New System.Drawing.Point(172, 124)
        Me.showmaphere.Name = "showmaphere"
        Me.showmaphere.Size = New System.Drawing.Size(103, 13)
        Me.showmaphere.TabIndex = 0
        Me.showmaphere.Text = "test all ethernet links"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Controls.Add(Me.tpInhibitModeTest)
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Margin = New System.Windows.Forms.Padding(0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.Padding = New System.Drawing.Point(0, 0)
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(503, 334)
        Me.TabControl1.TabIndex = 1
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox5.Controls.Add(Me.btnPrint)
        Me.GroupBox5.Controls.Add(Me.btnBack)
        Me.GroupBox5.Controls.Add(Me.labEndTime)
        Me.GroupBox5.Controls.Add(Me.labTotalTime)
        Me.GroupBox5.Controls.Add(Me.labStartTime)
        Me.GroupBox5.Controls.Add(Me.Label10)
        Me.GroupBox5.Controls.Add(Me.Label11)
        Me.GroupBox5.Controls.Add(Me.Label12)
        Me.GroupBox5.Controls.Add(Me.labOverallResult)
        Me.GroupBox5.Controls.Add(Me.labRunBy)
        Me.GroupBox5.Controls.Add(Me.labTestType)
        Me.GroupBox5.Controls.Add(Me.labTitle)
        Me.GroupBox5.Controls.Add(Me.Label4)
        Me.GroupBox5.Controls.Add(Me.Label3)
        Me.GroupBox5.Controls.Add(Me.Label2)
        Me.GroupBox5.Controls.Add(Me.Label1)
        Me.GroupBox5.Controls.Add(Me.GroupBox7)
        Me.GroupBox5.Location = New System.Drawing.Point(4, 0)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(499, 328)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Test results"
        '
        'btnPrint
        '
        Me.btnPrint.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrint.Location = New System.Drawing.Point(312, 67)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(177, 23)
        Me.btnPrint.TabIndex = 18
        Me.btnPrint.Text = "Print pdf report"
        Me.btnPrint.UseVisualStyleBackColor = True
        '
        'btnBack
        '
        Me.btnBack.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBack.Location = New System.Drawing.Point(312, 298)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(181, 23)
        Me.btnBack.TabIndex = 17
        Me.btnBack.Text = "Back"
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'labEndTime
        '
        Me.labEndTime.AutoSize = True
        Me.labEndTime.Location = New System.Drawing.Point(275, 48)
        Me.labEndTime.Name = "labEndTime"
        Me.labEndTime.Size = New System.Drawing.Size(22, 13)
        Me.labEndTime.TabIndex = 16
        Me.labEndTime.Text = "....."
        '
        'labTotalTime
        '
        Me.labTotalTime.AutoSize = True
        Me.labTotalTime.Location = New System.Drawing.Point(275, 32)
        Me.labTotalTime.Name = "labTotalTime"
        Me.labTotalTime.Size = New System.Drawing.Size(22, 13)
        Me.labTotalTime.TabIndex = 15
        Me.labTotalTime.Text = "....."
        '
        'labStartTime
        '
        Me.labStartTime.AutoSize = True
        Me.labStartTime.Location = New System.Drawing.Point(274, 16)
        Me.labStartTime.Name = "labStartTime"
        Me.labStartTime.Size = New System.Drawing.Size(22, 13)
        Me.labStartTime.TabIndex = 14
        Me.labStartTime.Text = "....."
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(199, 48)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(50, 13)
        Me.Label10.TabIndex = 12
        Me.Label10.Text = "end time:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(199, 32)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(52, 13)
        Me.Label11.TabIndex = 11
        Me.Label11.Text = "total time:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(198, 16)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(49, 13)
        Me.Label12.TabIndex = 10
        Me.Label12.Text = "start time"
        '
        'labOverallResult
        '
        Me.labOverallResult.AutoSize = True
        Me.labOverallResult.Location = New System.Drawing.Point(85, 67)
        Me.labOverallResult.Name = "labOverallResult"
        Me.labOverallResult.Size = New System.Drawing.Size(22, 13)
        Me.labOverallResult.TabIndex = 9
        Me.labOverallResult.Text = "....."
        '
        'labRunBy
        '
        Me.labRunBy.AutoSize = True
        Me.labRunBy.Location = New System.Drawing.Point(84, 52)
        Me.labRunBy.Name = "labRunBy"
        Me.labRunBy.Size = New System.Drawing.Size(22, 13)
        Me.labRunBy.TabIndex = 8
        Me.labRunBy.Text = "....."
        '
        'labTestType
        '
        Me.labTestType.AutoSize = True
        Me.labTestType.Location = New System.Drawing.Point(84, 36)
        Me.labTestType.Name = "labTestType"
        Me.labTestType.Size = New System.Drawing.Size(22, 13)
        Me.labTestType.TabIndex = 7
        Me.labTestType.Text = "....."
        '
        'labTitle
        '
        Me.labTitle.AutoSize = True
        Me.labTitle.Location = New System.Drawing.Point(83, 20)
        Me.labTitle.Name = "labTitle"
        Me.labTitle.Size = New System.Drawing.Size(22, 13)
        Me.labTitle.TabIndex = 6
        Me.labTitle.Text = "....."
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(9, 67)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(71, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Overall result:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(8, 52)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Run by:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(8, 36)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Test type:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(30, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Title:"
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.dgvIndividualDeviceResults)
        Me.GroupBox7.Location = New System.Drawing.Point(7, 91)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(486, 201)
        Me.GroupBox7.TabIndex = 1
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Individual control unit/device results"
        '
        'dgvIndividualDeviceResults
        '
        Me.dgvIndividualDeviceResults.AllowUserToAddRows = False
        Me.dgvIndividualDeviceResults.AllowUserToDeleteRows = False
        Me.dgvIndividualDeviceResults.AllowUserToResizeRows = False
        Me.dgvIndividualDeviceResults.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvIndividualDeviceResults.BackgroundColor = System.Drawing.Color.White
        Me.dgvIndividualDeviceResults.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvIndividualDeviceResults.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colRName, Me.colEmailAddress, Me.colBattLev, Me.colBattLastReplaced, Me.colCommDate, Me.colLocDesc})
        Me.dgvIndividualDeviceResults.Cursor = System.Windows.Forms.Cursors.Hand
        Me.dgvIndividualDeviceResults.Location = New System.Drawing.Point(7, 19)
        Me.dgvIndividualDeviceResults.Name = "dgvIndividualDeviceResults"
        Me.dgvIndividualDeviceResults.RowHeadersVisible = False
        Me.dgvIndividualDeviceResults.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvIndividualDeviceResults.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvIndividualDeviceResults.Size = New System.Drawing.Size(472, 176)
        Me.dgvIndividualDeviceResults.TabIndex = 1
        '
        'colRName
        '
        Me.colRName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colRName.DataPropertyName = "pDName"
        Me.colRName.FillWeight = 40.66055!
        Me.colRName.HeaderText = "Device name"
        Me.colRName.Name = "colRName"
        '
        'colEmailAddress
        '
        Me.colEmailAddress.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colEmailAddress.DataPropertyName = "pDType"
        Me.colEmailAddress.FillWeight = 37.72396!
        Me.colEmailAddress.HeaderText = "Device Type"
        Me.colEmailAddress.Name = "colEmailAddress"
        '
        'colBattLev
        '
        Me.colBattLev.DataPropertyName = "pBatteryLevel"
        Me.colBattLev.FillWeight = 37.72396!
        Me.colBattLev.HeaderText = "Battery Level"
        Me.colBattLev.Name = "colBattLev"
        '
        'colBattLastReplaced
        '
        Me.colBattLastReplaced.DataPropertyName = "pBatteryLastReplaced"
        Me.colBattLastReplaced.FillWeight = 37.72396!
        Me.colBattLastReplaced.HeaderText = "Battery last replaced"
        Me.colBattLastReplaced.Name = "colBattLastReplaced"
        '
        'colCommDate
        '
        Me.colCommDate.DataPropertyName = "pCommissionDate"
        Me.colCommDate.FillWeight = 37.72396!
        Me.colCommDate.HeaderText = "Commission Date"
        Me.colCommDate.Name = "colCommDate"
        '
        'colLocDesc
        '
        Me.colLocDesc.DataPropertyName = "pLocDesc"
        Me.colLocDesc.FillWeight = 37.72396!
        Me.colLocDesc.HeaderText = "Location Description"
        Me.colLocDesc.Name = "colLocDesc"
        '
        'panTestResults
        '
        Me.panTestResults.BackColor = System.Drawing.Color.Transparent
        Me.panTestResults.Controls.Add(Me.GroupBox5)
        Me.panTestResults.Location = New System.Drawing.Point(0, 0)
        Me.panTestResults.Name = "panTestResults"
        Me.panTestResults.Size = New System.Drawing.Size(534, 360)
        Me.panTestResults.TabIndex = 2
        Me.panTestResults.Visible = False
        '
        'panCentralisedTesting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.panTestResults)
        Me.Name = "panCentralisedTesting"
        Me.Size = New System.Drawing.Size(503, 331)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        CType(Me.picSelectedDeviceFunc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpInhibitModeTest.ResumeLayout(False)
        Me.tpInhibitModeTest.PerformLayout()
        Me.TabControl1.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        CType(Me.dgvIndividualDeviceResults, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panTestResults.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents rtbSelectedDeviceDescription As System.Windows.Forms.RichTextBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents btnStartDurationTest As System.Windows.Forms.Button
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents tpInhibitModeTest As System.Windows.Forms.TabPage
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents picSelectedDeviceFunc As System.Windows.Forms.PictureBox
    Friend WithEvents rtbSelectedDeviceFunc As System.Windows.Forms.RichTextBox
    Friend WithEvents tvDevicesToTestFunc As System.Windows.Forms.TreeView
    Friend WithEvents btnStartFunctionalTest As System.Windows.Forms.Button
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents labEndTime As System.Windows.Forms.Label
    Friend WithEvents labTotalTime As System.Windows.Forms.Label
    Friend WithEvents labStartTime As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents labOverallResult As System.Windows.Forms.Label
    Friend WithEvents labRunBy As System.Windows.Forms.Label
    Friend WithEvents labTestType As System.Windows.Forms.Label
    Friend WithEvents labTitle As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents dgvIndividualDeviceResults As System.Windows.Forms.DataGridView
    Friend WithEvents panTestResults As System.Windows.Forms.Panel
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnStartInhibitModeTest As System.Windows.Forms.Button
    Friend WithEvents showmaphere As System.Windows.Forms.Label
    Friend WithEvents colRName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colEmailAddress As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colBattLev As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colBattLastReplaced As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCommDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLocDesc As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
