<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class panLiveMon
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides Dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(panLiveMon))
        Me.panButtons = New System.Windows.Forms.Panel()
        Me.panScanDevices = New System.Windows.Forms.Panel()
        Me.btnScanDevicesBack = New System.Windows.Forms.Button()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.btnScan = New System.Windows.Forms.Button()
        Me.lbDevices = New System.Windows.Forms.ListBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblDevStat = New System.Windows.Forms.Label()
        Me.lblDevType = New System.Windows.Forms.Label()
        Me.lblDevName = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.panMapChoice = New System.Windows.Forms.Panel()
        Me.btnBackMapChoice = New System.Windows.Forms.Button()
        Me.gbMapChoice = New System.Windows.Forms.GroupBox()
        Me.btnDeleteMap = New System.Windows.Forms.Button()
        Me.btnAddMap = New System.Windows.Forms.Button()
        Me.btnEditViewMap = New System.Windows.Forms.Button()
        Me.dgvMapChoice = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMapName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDateCreated = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.panMapEditor = New System.Windows.Forms.Panel()
        Me.btnPrintMap = New System.Windows.Forms.Button()
        Me.btnEditSelectedObject = New System.Windows.Forms.Button()
        Me.btnBack = New System.Windows.Forms.Button()
        Me.labMap = New System.Windows.Forms.Label()
        Me.btnUploadNewImage = New System.Windows.Forms.Button()
        Me.labMappableSystemObjects = New System.Windows.Forms.Label()
        Me.tvMappableObjects = New System.Windows.Forms.TreeView()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.ofdUploadImage = New System.Windows.Forms.OpenFileDialog()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.labSiren = New System.Windows.Forms.Label()
        Me.labAlarm = New System.Windows.Forms.Label()
        Me.labSprinkler = New System.Windows.Forms.Label()
        Me.labExitmarker = New System.Windows.Forms.Label()
        Me.labEmergencyLight = New System.Windows.Forms.Label()
        Me.labSmokeDetector = New System.Windows.Forms.Label()
        Me.pbMapImage = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.pbMap = New System.Windows.Forms.PictureBox()
        Me.panButtons.SuspendLayout()
        Me.panScanDevices.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.panMapChoice.SuspendLayout()
        Me.gbMapChoice.SuspendLayout()
        CType(Me.dgvMapChoice, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panMapEditor.SuspendLayout()
        CType(Me.pbMapImage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.pbMap, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panButtons
        '
        Me.panButtons.Controls.Add(Me.PictureBox3)
        Me.panButtons.Controls.Add(Me.pbMap)
        Me.panButtons.Location = New System.Drawing.Point(0, 0)
        Me.panButtons.Name = "panButtons"
        Me.panButtons.Size = New System.Drawing.Size(500, 330)
        Me.panButtons.TabIndex = 3
        '
        'panScanDevices
        '
        Me.panScanDevices.BackColor = System.Drawing.Color.White
        Me.panScanDevices.Controls.Add(Me.btnScanDevicesBack)
        Me.panScanDevices.Controls.Add(Me.Label20)
        Me.panScanDevices.Controls.Add(Me.btnScan)
        Me.panScanDevices.Controls.Add(Me.lbDevices)
        Me.panScanDevices.Controls.Add(Me.GroupBox1)
        Me.panScanDevices.Controls.Add(Me.GroupBox2)
        Me.panScanDevices.Controls.Add(Me.GroupBox3)
        Me.panScanDevices.Controls.Add(Me.GroupBox4)
        Me.panScanDevices.Controls.Add(Me.GroupBox5)
        Me.panScanDevices.Controls.Add(Me.GroupBox6)
        Me.panScanDevices.Location = New System.Drawing.Point(0, 0)
        Me.panScanDevices.Name = "panScanDevices"
        Me.panScanDevices.Size = New System.Drawing.Size(500, 330)
        Me.panScanDevices.TabIndex = 45
        Me.panScanDevices.Visible = False
        '
        'btnScanDevicesBack
        '
        Me.btnScanDevicesBack.Location = New System.Drawing.Point(250, 304)
        Me.btnScanDevicesBack.Name = "btnScanDevicesBack"
        Me.btnScanDevicesBack.Size = New System.Drawing.Size(223, 23)
        Me.btnScanDevicesBack.TabIndex = 27
        Me.btnScanDevicesBack.Text = "Back"
        Me.btnScanDevicesBack.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.White
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Underline), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.Location = New System.Drawing.Point(6, 6)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(124, 19)
        Me.Label20.TabIndex = 8
        Me.Label20.Text = "Scan Devices"
        '
        'btnScan
        '
        Me.btnScan.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnScan.Location = New System.Drawing.Point(382, 32)
        Me.btnScan.Name = "btnScan"
        Me.btnScan.Size = New System.Drawing.Size(91, 56)
        Me.btnScan.TabIndex = 26
        Me.btnScan.Text = "Scan devices"
        Me.btnScan.UseVisualStyleBackColor = True
        '
        'lbDevices
        '
        Me.lbDevices.FormattingEnabled = True
        Me.lbDevices.Items.AddRange(New Object() {"spklr0001", "spklr0003", "smk0122", "smk0789", "mdetec012", "mdetec013", "firalrm098"})
        Me.lbDevices.Location = New System.Drawing.Point(18, 32)
        Me.lbDevices.Name = "lbDevices"
        Me.lbDevices.Size = New System.Drawing.Size(356, 56)
        Me.lbDevices.TabIndex = 1
        Me.lbDevices.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.White
        Me.GroupBox1.Controls.Add(Me.lblDevStat)
        Me.GroupBox1.Controls.Add(Me.lblDevType)
        Me.GroupBox1.Controls.Add(Me.lblDevName)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 88)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(234, 70)
        Me.GroupBox1.TabIndex = 21
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Device ID"
        '
        'lblDevStat
        '
        Me.lblDevStat.Location = New System.Drawing.Point(88, 52)
        Me.lblDevStat.Name = "lblDevStat"
        Me.lblDevStat.Size = New System.Drawing.Size(140, 13)
        Me.lblDevStat.TabIndex = 7
        Me.lblDevStat.Text = "Label22"
        '
        'lblDevType
        '
        Me.lblDevType.Location = New System.Drawing.Point(88, 34)
        Me.lblDevType.Name = "lblDevType"
        Me.lblDevType.Size = New System.Drawing.Size(140, 14)
        Me.lblDevType.TabIndex = 6
        Me.lblDevType.Text = "Label21"
        '
        'lblDevName
        '
        Me.lblDevName.Location = New System.Drawing.Point(88, 15)
        Me.lblDevName.Name = "lblDevName"
        Me.lblDevName.Size = New System.Drawing.Size(140, 14)
        Me.lblDevName.TabIndex = 5
        Me.lblDevName.Text = "Label20"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(6, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 19)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Device name:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(6, 34)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(67, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Device type:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Location = New System.Drawing.Point(6, 52)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(75, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Device status:"
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.White
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label5)
        Me.GroupBox2.Controls.Add(Me.Label6)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 161)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(234, 67)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Battery status"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(6, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(68, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "Battery level:"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 32)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(113, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Battery Changed date:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(127, 13)
        Me.Label6.TabIndex = 7
        Me.Label6.Text = "Battery change due date:"
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.White
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 231)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(234, 86)
        Me.GroupBox3.TabIndex = 22
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Device coordinates"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(6, 16)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(113, 13)
        Me.Label7.TabIndex = 8
        Me.Label7.Text = "Device control unit ID:"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 33)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(54, 13)
        Me.Label8.TabIndex = 9
        Me.Label8.Text = "Device X:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(6, 51)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(54, 13)
        Me.Label9.TabIndex = 10
        Me.Label9.Text = "Device Y:"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 67)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(100, 13)
        Me.Label10.TabIndex = 11
        Me.Label10.Text = "Device Image path:"
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.White
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Controls.Add(Me.Label12)
        Me.GroupBox4.Controls.Add(Me.Label13)
        Me.GroupBox4.Location = New System.Drawing.Point(250, 88)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(223, 70)
        Me.GroupBox4.TabIndex = 23
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Device location:"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(6, 16)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(103, 13)
        Me.Label11.TabIndex = 12
        Me.Label11.Text = "Commissioning date:"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(6, 32)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(84, 13)
        Me.Label12.TabIndex = 13
        Me.Label12.Text = "Device location:"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(6, 48)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(84, 13)
        Me.Label13.TabIndex = 14
        Me.Label13.Text = "Device address:"
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.White
        Me.GroupBox5.Controls.Add(Me.Label14)
        Me.GroupBox5.Controls.Add(Me.Label15)
        Me.GroupBox5.Controls.Add(Me.Label16)
        Me.GroupBox5.Location = New System.Drawing.Point(250, 160)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(223, 68)
        Me.GroupBox5.TabIndex = 24
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "Mode"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(6, 15)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(107, 13)
        Me.Label14.TabIndex = 15
        Me.Label14.Text = "Device last replaced:"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(6, 32)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(104, 13)
        Me.Label15.TabIndex = 16
        Me.Label15.Text = "Device module type:"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(6, 49)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(73, 13)
        Me.Label16.TabIndex = 17
        Me.Label16.Text = "Current mode:"
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.Color.White
        Me.GroupBox6.Controls.Add(Me.Label17)
        Me.GroupBox6.Controls.Add(Me.Label18)
        Me.GroupBox6.Controls.Add(Me.Label19)
        Me.GroupBox6.Location = New System.Drawing.Point(250, 231)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(223, 71)
        Me.GroupBox6.TabIndex = 25
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "Test status"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(6, 16)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(102, 13)
        Me.Label17.TabIndex = 18
        Me.Label17.Text = "Function test status:"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(6, 35)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(101, 13)
        Me.Label18.TabIndex = 19
        Me.Label18.Text = "Duration test status:"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(6, 53)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(68, 13)
        Me.Label19.TabIndex = 20
        Me.Label19.Text = "Test interval:"
        '
        'panMapChoice
        '
        Me.panMapChoice.Controls.Add(Me.btnBackMapChoice)
        Me.panMapChoice.Controls.Add(Me.gbMapChoice)
        Me.panMapChoice.Location = New System.Drawing.Point(0, 0)
        Me.panMapChoice.Name = "panMapChoice"
        Me.panMapChoice.Size = New System.Drawing.Size(500, 330)
        Me.panMapChoice.TabIndex = 46
        Me.panMapChoice.Visible = False
        '
        'btnBackMapChoice
        '
        Me.btnBackMapChoice.Location = New System.Drawing.Point(329, 305)
        Me.btnBackMapChoice.Name = "btnBackMapChoice"
        Me.btnBackMapChoice.Size = New System.Drawing.Size(165, 23)
        Me.btnBackMapChoice.TabIndex = 1
        Me.btnBackMapChoice.Text = "Back"
        Me.btnBackMapChoice.UseVisualStyleBackColor = True
        '
        'gbMapChoice
        '
        Me.gbMapChoice.Controls.Add(Me.btnDeleteMap)
        Me.gbMapChoice.Controls.Add(Me.btnAddMap)
        Me.gbMapChoice.Controls.Add(Me.btnEditViewMap)
        Me.gbMapChoice.Controls.Add(Me.dgvMapChoice)
        Me.gbMapChoice.Location = New System.Drawing.Point(0, 2)
        Me.gbMapChoice.Name = "gbMapChoice"
        Me.gbMapChoice.Size = New System.Drawing.Size(494, 300)
        Me.gbMapChoice.TabIndex = 0
        Me.gbMapChoice.TabStop = False
        Me.gbMapChoice.Text = "Map Choice"
        '
        'btnDeleteMap
        '
        Me.btnDeleteMap.Location = New System.Drawing.Point(301, 14)
        Me.btnDeleteMap.Name = "btnDeleteMap"
        Me.btnDeleteMap.Size = New System.Drawing.Size(187, 23)
        Me.btnDeleteMap.TabIndex = 5
        Me.btnDeleteMap.Text = "Delete map"
        Me.btnDeleteMap.UseVisualStyleBackColor = True
        '
        'btnAddMap
        '
        Me.btnAddMap.Location = New System.Drawing.Point(4, 14)
        Me.btnAddMap.Name = "btnAddMap"
        Me.btnAddMap.Size = New System.Drawing.Size(165, 23)
        Me.btnAddMap.TabIndex = 4
        Me.btnAddMap.Text = "New map"
        Me.btnAddMap.UseVisualStyleBackColor = True
        '
        'btnEditViewMap
        '
        Me.btnEditViewMap.Location = New System.Drawing.Point(314, 267)
        Me.btnEditViewMap.Name = "btnEditViewMap"
        Me.btnEditViewMap.Size = New System.Drawing.Size(174, 23)
        Me.btnEditViewMap.TabIndex = 3
        Me.btnEditViewMap.Text = "Edit/View Map"
        Me.btnEditViewMap.UseVisualStyleBackColor = True
        '
        'dgvMapChoice
        '
        Me.dgvMapChoice.AllowUserToAddRows = False
        Me.dgvMapChoice.AllowUserToDeleteRows = False
        Me.dgvMapChoice.AllowUserToResizeRows = False
        Me.dgvMapChoice.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.dgvMapChoice.BackgroundColor = System.Drawing.Color.White
        Me.dgvMapChoice.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvMapChoice.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.colMapName, Me.colDateCreated})
        Me.dgvMapChoice.Location = New System.Drawing.Point(4, 43)
        Me.dgvMapChoice.Name = "dgvMapChoice"
        Me.dgvMapChoice.RowHeadersVisible = False
        Me.dgvMapChoice.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvMapChoice.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvMapChoice.Size = New System.Drawing.Size(484, 216)
        Me.dgvMapChoice.TabIndex = 2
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
        'colMapName
        '
        Me.colMapName.DataPropertyName = "pMName"
        Me.colMapName.FillWeight = 94.22414!
        Me.colMapName.HeaderText = "Map name"
        Me.colMapName.Name = "colMapName"
        '
        'colDateCreated
        '
        Me.colDateCreated.DataPropertyName = "pDateCreated"
        Me.colDateCreated.FillWeight = 91.42246!
        Me.colDateCreated.HeaderText = "Date Created"
        Me.colDateCreated.Name = "colDateCreated"
        '
        'panMapEditor
        '
        Me.panMapEditor.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.panMapEditor.Controls.Add(Me.btnPrintMap)
        Me.panMapEditor.Controls.Add(Me.btnEditSelectedObject)
        Me.panMapEditor.Controls.Add(Me.Label22)
        Me.panMapEditor.Controls.Add(Me.labSiren)
        Me.panMapEditor.Controls.Add(Me.labAlarm)
        Me.panMapEditor.Controls.Add(Me.labSprinkler)
        Me.panMapEditor.Controls.Add(Me.labExitmarker)
        Me.panMapEditor.Controls.Add(Me.labEmergencyLight)
        Me.panMapEditor.Controls.Add(Me.labSmokeDetector)
        Me.panMapEditor.Controls.Add(Me.btnBack)
        Me.panMapEditor.Controls.Add(Me.labMap)
        Me.panMapEditor.Controls.Add(Me.btnUploadNewImage)
        Me.panMapEditor.Controls.Add(Me.pbMapImage)
        Me.panMapEditor.Controls.Add(Me.labMappableSystemObjects)
        Me.panMapEditor.Controls.Add(Me.tvMappableObjects)
        Me.panMapEditor.Controls.Add(Me.GroupBox7)
        Me.panMapEditor.Location = New System.Drawing.Point(0, 0)
        Me.panMapEditor.Name = "panMapEditor"
        Me.panMapEditor.Size = New System.Drawing.Size(497, 327)
        Me.panMapEditor.TabIndex = 47
        Me.panMapEditor.Visible = False
        '
        'btnPrintMap
        '
        Me.btnPrintMap.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnPrintMap.Location = New System.Drawing.Point(248, 275)
        Me.btnPrintMap.Name = "btnPrintMap"
        Me.btnPrintMap.Size = New System.Drawing.Size(114, 23)
        Me.btnPrintMap.TabIndex = 26
        Me.btnPrintMap.Text = "Print"
        Me.btnPrintMap.UseVisualStyleBackColor = True
        '
        'btnEditSelectedObject
        '
        Me.btnEditSelectedObject.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnEditSelectedObject.Location = New System.Drawing.Point(133, 275)
        Me.btnEditSelectedObject.Name = "btnEditSelectedObject"
        Me.btnEditSelectedObject.Size = New System.Drawing.Size(108, 23)
        Me.btnEditSelectedObject.TabIndex = 25
        Me.btnEditSelectedObject.Text = "Edit selected object"
        Me.btnEditSelectedObject.UseVisualStyleBackColor = True
        '
        'btnBack
        '
        Me.btnBack.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBack.Location = New System.Drawing.Point(314, 301)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(180, 23)
        Me.btnBack.TabIndex = 7
        Me.btnBack.Text = "Back"
        Me.btnBack.UseVisualStyleBackColor = True
        '
        'labMap
        '
        Me.labMap.AutoSize = True
        Me.labMap.Location = New System.Drawing.Point(3, 0)
        Me.labMap.Name = "labMap"
        Me.labMap.Size = New System.Drawing.Size(31, 13)
        Me.labMap.TabIndex = 6
        Me.labMap.Text = "Map:"
        '
        'btnUploadNewImage
        '
        Me.btnUploadNewImage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnUploadNewImage.Location = New System.Drawing.Point(3, 275)
        Me.btnUploadNewImage.Name = "btnUploadNewImage"
        Me.btnUploadNewImage.Size = New System.Drawing.Size(124, 23)
        Me.btnUploadNewImage.TabIndex = 5
        Me.btnUploadNewImage.Text = "Upload different image"
        Me.btnUploadNewImage.UseVisualStyleBackColor = True
        '
        'labMappableSystemObjects
        '
        Me.labMappableSystemObjects.AutoSize = True
        Me.labMappableSystemObjects.Location = New System.Drawing.Point(208, 0)
        Me.labMappableSystemObjects.Name = "labMappableSystemObjects"
        Me.labMappableSystemObjects.Size = New System.Drawing.Size(240, 13)
        Me.labMappableSystemObjects.TabIndex = 3
        Me.labMappableSystemObjects.Text = "Drag an object onto the map to add it to this map:"
        '
        'tvMappableObjects
        '
        Me.tvMappableObjects.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tvMappableObjects.FullRowSelect = True
        Me.tvMappableObjects.HideSelection = False
        Me.tvMappableObjects.HotTracking = True
        Me.tvMappableObjects.Location = New System.Drawing.Point(368, 16)
        Me.tvMappableObjects.Name = "tvMappableObjects"
        Me.tvMappableObjects.Size = New System.Drawing.Size(120, 133)
        Me.tvMappableObjects.TabIndex = 2
        '
        'GroupBox7
        '
        Me.GroupBox7.Location = New System.Drawing.Point(371, 155)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(117, 142)
        Me.GroupBox7.TabIndex = 27
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "drag n drop a new"
        '
        'ofdUploadImage
        '
        Me.ofdUploadImage.FileName = "ofdUploadImage"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label22.Image = CType(resources.GetObject("Label22.Image"), System.Drawing.Image)
        Me.Label22.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label22.Location = New System.Drawing.Point(379, 274)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(83, 13)
        Me.Label22.TabIndex = 24
        Me.Label22.Text = "       Control Unit"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'labSiren
        '
        Me.labSiren.AutoSize = True
        Me.labSiren.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labSiren.Image = CType(resources.GetObject("labSiren.Image"), System.Drawing.Image)
        Me.labSiren.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labSiren.Location = New System.Drawing.Point(379, 247)
        Me.labSiren.Name = "labSiren"
        Me.labSiren.Size = New System.Drawing.Size(52, 13)
        Me.labSiren.TabIndex = 23
        Me.labSiren.Text = "       Siren"
        '
        'labAlarm
        '
        Me.labAlarm.AutoSize = True
        Me.labAlarm.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labAlarm.Image = CType(resources.GetObject("labAlarm.Image"), System.Drawing.Image)
        Me.labAlarm.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labAlarm.Location = New System.Drawing.Point(379, 232)
        Me.labAlarm.Name = "labAlarm"
        Me.labAlarm.Size = New System.Drawing.Size(54, 13)
        Me.labAlarm.TabIndex = 22
        Me.labAlarm.Text = "       Alarm"
        '
        'labSprinkler
        '
        Me.labSprinkler.AutoSize = True
        Me.labSprinkler.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labSprinkler.Image = CType(resources.GetObject("labSprinkler.Image"), System.Drawing.Image)
        Me.labSprinkler.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labSprinkler.Location = New System.Drawing.Point(379, 216)
        Me.labSprinkler.Name = "labSprinkler"
        Me.labSprinkler.Size = New System.Drawing.Size(69, 13)
        Me.labSprinkler.TabIndex = 21
        Me.labSprinkler.Text = "       Sprinkler"
        '
        'labExitmarker
        '
        Me.labExitmarker.AutoSize = True
        Me.labExitmarker.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labExitmarker.Image = CType(resources.GetObject("labExitmarker.Image"), System.Drawing.Image)
        Me.labExitmarker.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labExitmarker.Location = New System.Drawing.Point(379, 201)
        Me.labExitmarker.Name = "labExitmarker"
        Me.labExitmarker.Size = New System.Drawing.Size(81, 13)
        Me.labExitmarker.TabIndex = 20
        Me.labExitmarker.Text = "       Exit Marker"
        '
        'labEmergencyLight
        '
        Me.labEmergencyLight.AutoSize = True
        Me.labEmergencyLight.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labEmergencyLight.Image = CType(resources.GetObject("labEmergencyLight.Image"), System.Drawing.Image)
        Me.labEmergencyLight.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labEmergencyLight.Location = New System.Drawing.Point(379, 185)
        Me.labEmergencyLight.Name = "labEmergencyLight"
        Me.labEmergencyLight.Size = New System.Drawing.Size(107, 13)
        Me.labEmergencyLight.TabIndex = 19
        Me.labEmergencyLight.Text = "       Emergency Light"
        '
        'labSmokeDetector
        '
        Me.labSmokeDetector.AutoSize = True
        Me.labSmokeDetector.Cursor = System.Windows.Forms.Cursors.Hand
        Me.labSmokeDetector.Image = CType(resources.GetObject("labSmokeDetector.Image"), System.Drawing.Image)
        Me.labSmokeDetector.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.labSmokeDetector.Location = New System.Drawing.Point(379, 170)
        Me.labSmokeDetector.Name = "labSmokeDetector"
        Me.labSmokeDetector.Size = New System.Drawing.Size(105, 13)
        Me.labSmokeDetector.TabIndex = 18
        Me.labSmokeDetector.Text = "       Smoke Detector"
        '
        'pbMapImage
        '
        Me.pbMapImage.AllowDrop = True
        Me.pbMapImage.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.pbMapImage.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.pbMapImage.Location = New System.Drawing.Point(3, 16)
        Me.pbMapImage.Name = "pbMapImage"
        Me.pbMapImage.Size = New System.Drawing.Size(359, 255)
        Me.pbMapImage.TabIndex = 4
        Me.pbMapImage.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.BackgroundImage = CType(resources.GetObject("PictureBox3.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.PictureBox3.Location = New System.Drawing.Point(37, 236)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(415, 77)
        Me.PictureBox3.TabIndex = 2
        Me.PictureBox3.TabStop = False
        '
        'pbMap
        '
        Me.pbMap.BackgroundImage = CType(resources.GetObject("pbMap.BackgroundImage"), System.Drawing.Image)
        Me.pbMap.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.pbMap.Location = New System.Drawing.Point(51, 21)
        Me.pbMap.Name = "pbMap"
        Me.pbMap.Size = New System.Drawing.Size(63, 75)
        Me.pbMap.TabIndex = 1
        Me.pbMap.TabStop = False
        '
        'panLiveMon
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.panMapEditor)
        Me.Controls.Add(Me.panButtons)
        Me.Controls.Add(Me.panMapChoice)
        Me.Controls.Add(Me.panScanDevices)
        Me.Name = "panLiveMon"
        Me.Size = New System.Drawing.Size(500, 330)
        Me.panButtons.ResumeLayout(False)
        Me.panScanDevices.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.panMapChoice.ResumeLayout(False)
        Me.gbMapChoice.ResumeLayout(False)
        CType(Me.dgvMapChoice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panMapEditor.ResumeLayout(False)
        Me.panMapEditor.PerformLayout()
        CType(Me.pbMapImage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.pbMap, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents pbMap As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents panButtons As System.Windows.Forms.Panel
    Friend WithEvents panScanDevices As System.Windows.Forms.Panel
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents btnScan As System.Windows.Forms.Button
    Friend WithEvents lbDevices As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents lblDevStat As System.Windows.Forms.Label
    Friend WithEvents lblDevType As System.Windows.Forms.Label
    Friend WithEvents lblDevName As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents panMapChoice As System.Windows.Forms.Panel
    Friend WithEvents gbMapChoice As System.Windows.Forms.GroupBox
    Friend WithEvents btnDeleteMap As System.Windows.Forms.Button
    Friend WithEvents btnAddMap As System.Windows.Forms.Button
    Friend WithEvents btnEditViewMap As System.Windows.Forms.Button
    Friend WithEvents dgvMapChoice As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMapName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDateCreated As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents panMapEditor As System.Windows.Forms.Panel
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents labMap As System.Windows.Forms.Label
    Friend WithEvents btnUploadNewImage As System.Windows.Forms.Button
    Friend WithEvents pbMapImage As System.Windows.Forms.PictureBox
    Friend WithEvents labMappableSystemObjects As System.Windows.Forms.Label
    Friend WithEvents tvMappableObjects As System.Windows.Forms.TreeView
    Friend WithEvents btnBackMapChoice As System.Windows.Forms.Button
    Friend WithEvents btnScanDevicesBack As System.Windows.Forms.Button
    Friend WithEvents ofdUploadImage As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnEditSelectedObject As System.Windows.Forms.Button
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents labSiren As System.Windows.Forms.Label
    Friend WithEvents labAlarm As System.Windows.Forms.Label
    Friend WithEvents labSprinkler As System.Windows.Forms.Label
    Friend WithEvents labExitmarker As System.Windows.Forms.Label
    Friend WithEvents labEmergencyLight As System.Windows.Forms.Label
    Friend WithEvents labSmokeDetector As System.Windows.Forms.Label
    Friend WithEvents btnPrintMap As System.Windows.Forms.Button
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox

End Class
