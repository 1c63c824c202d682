<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class panMap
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
        Me.panMapEditor = New System.Windows.Forms.Panel()
        Me.btnBack = New System.Windows.Forms.Button()
        Me.labMap = New System.Windows.Forms.Label()
        Me.btnUploadNewImage = New System.Windows.Forms.Button()
        Me.pbMap = New System.Windows.Forms.PictureBox()
        Me.labMappableObjects = New System.Windows.Forms.Label()
        Me.tvMappableObjects = New System.Windows.Forms.TreeView()
        Me.panMapChoice = New System.Windows.Forms.Panel()
        Me.gbMapChoice = New System.Windows.Forms.GroupBox()
        Me.btnEditViewMap = New System.Windows.Forms.Button()
        Me.dgvMapChoice = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colMapName = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDateCreated = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.panMapEditor.SuspendLayout()
        CType(Me.pbMap, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panMapChoice.SuspendLayout()
        Me.gbMapChoice.SuspendLayout()
        CType(Me.dgvMapChoice, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'panMapEditor
        '
        Me.panMapEditor.Controls.Add(Me.btnBack)
        Me.panMapEditor.Controls.Add(Me.labMap)
        Me.panMapEditor.Controls.Add(Me.btnUploadNewImage)
        Me.panMapEditor.Controls.Add(Me.pbMap)
        Me.panMapEditor.Controls.Add(Me.labMappableObjects)
        Me.panMapEditor.Controls.Add(Me.tvMappableObjects)
        Me.panMapEditor.Location = New System.Drawing.Point(0, 0)
        Me.panMapEditor.Name = "panMapEditor"
        Me.panMapEditor.Size = New System.Drawing.Size(497, 327)
        Me.panMapEditor.TabIndex = 0
        Me.panMapEditor.Visible = False
        '
        'btnBack
        '
        Me.btnBack.Location = New System.Drawing.Point(304, 301)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(190, 23)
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
        Me.btnUploadNewImage.Location = New System.Drawing.Point(3, 301)
        Me.btnUploadNewImage.Name = "btnUploadNewImage"
        Me.btnUploadNewImage.Size = New System.Drawing.Size(147, 23)
        Me.btnUploadNewImage.TabIndex = 5
        Me.btnUploadNewImage.Text = "Upload different image"
        Me.btnUploadNewImage.UseVisualStyleBackColor = True
        '
        'pbMap
        '
        Me.pbMap.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Zoom
        Me.pbMap.Location = New System.Drawing.Point(3, 16)
        Me.pbMap.Name = "pbMap"
        Me.pbMap.Size = New System.Drawing.Size(359, 281)
        Me.pbMap.TabIndex = 4
        Me.pbMap.TabStop = False
        '
        'labMappableObjects
        '
        Me.labMappableObjects.AutoSize = True
        Me.labMappableObjects.Location = New System.Drawing.Point(365, 0)
        Me.labMappableObjects.Name = "labMappableObjects"
        Me.labMappableObjects.Size = New System.Drawing.Size(94, 13)
        Me.labMappableObjects.TabIndex = 3
        Me.labMappableObjects.Text = "Mappable objects:"
        '
        'tvMappableObjects
        '
        Me.tvMappableObjects.CheckBoxes = True
        Me.tvMappableObjects.FullRowSelect = True
        Me.tvMappableObjects.HideSelection = False
        Me.tvMappableObjects.HotTracking = True
        Me.tvMappableObjects.Location = New System.Drawing.Point(368, 16)
        Me.tvMappableObjects.Name = "tvMappableObjects"
        Me.tvMappableObjects.Size = New System.Drawing.Size(126, 281)
        Me.tvMappableObjects.TabIndex = 2
        '
        'panMapChoice
        '
        Me.panMapChoice.Controls.Add(Me.gbMapChoice)
        Me.panMapChoice.Location = New System.Drawing.Point(0, 0)
        Me.panMapChoice.Name = "panMapChoice"
        Me.panMapChoice.Size = New System.Drawing.Size(500, 330)
        Me.panMapChoice.TabIndex = 1
        '
        'gbMapChoice
        '
        Me.gbMapChoice.Controls.Add(Me.btnEditViewMap)
        Me.gbMapChoice.Controls.Add(Me.dgvMapChoice)
        Me.gbMapChoice.Location = New System.Drawing.Point(3, 3)
        Me.gbMapChoice.Name = "gbMapChoice"
        Me.gbMapChoice.Size = New System.Drawing.Size(494, 324)
        Me.gbMapChoice.TabIndex = 0
        Me.gbMapChoice.TabStop = False
        Me.gbMapChoice.Text = "Please choose which map you would like to monitor"
        '
        'btnEditViewMap
        '
        Me.btnEditViewMap.Location = New System.Drawing.Point(314, 295)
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
        Me.dgvMapChoice.Location = New System.Drawing.Point(4, 19)
        Me.dgvMapChoice.Name = "dgvMapChoice"
        Me.dgvMapChoice.RowHeadersVisible = False
        Me.dgvMapChoice.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.dgvMapChoice.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvMapChoice.Size = New System.Drawing.Size(486, 270)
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
        'panMap
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.panMapChoice)
        Me.Controls.Add(Me.panMapEditor)
        Me.Name = "panMap"
        Me.Size = New System.Drawing.Size(500, 330)
        Me.panMapEditor.ResumeLayout(False)
        Me.panMapEditor.PerformLayout()
        CType(Me.pbMap, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panMapChoice.ResumeLayout(False)
        Me.gbMapChoice.ResumeLayout(False)
        CType(Me.dgvMapChoice, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents panMapEditor As System.Windows.Forms.Panel
    Friend WithEvents tvMappableObjects As System.Windows.Forms.TreeView
    Friend WithEvents labMappableObjects As System.Windows.Forms.Label
    Friend WithEvents btnUploadNewImage As System.Windows.Forms.Button
    Friend WithEvents pbMap As System.Windows.Forms.PictureBox
    Friend WithEvents labMap As System.Windows.Forms.Label
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents panMapChoice As System.Windows.Forms.Panel
    Friend WithEvents gbMapChoice As System.Windows.Forms.GroupBox
    Friend WithEvents btnEditViewMap As System.Windows.Forms.Button
    Friend WithEvents dgvMapChoice As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMapName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDateCreated As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
