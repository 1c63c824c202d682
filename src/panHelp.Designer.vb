<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class panHelp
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
        Dim TreeNode1 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Logging In")
        Dim TreeNode2 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Getting Started", New System.Windows.Forms.TreeNode() {TreeNode1})
        Dim TreeNode3 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Main Menu")
        Dim TreeNode4 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Search New Devices")
        Dim TreeNode5 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add User")
        Dim TreeNode6 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Add Device")
        Dim TreeNode7 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Configuration Tool", New System.Windows.Forms.TreeNode() {TreeNode4, TreeNode5, TreeNode6})
        Dim TreeNode8 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Overview")
        Dim TreeNode9 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Scan Devices")
        Dim TreeNode10 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Live Monitoring", New System.Windows.Forms.TreeNode() {TreeNode8, TreeNode9})
        Dim TreeNode11 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Reporting")
        Dim TreeNode12 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Auto Test")
        Dim TreeNode13 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Centralised Testing")
        Dim TreeNode14 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Accessibility Options")
        Dim TreeNode15 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Installation Options")
        Dim TreeNode16 As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Close Application")
        Me.txtInfo = New System.Windows.Forms.TextBox
        Me.tvHelp = New System.Windows.Forms.TreeView
        Me.SuspendLayout()
        '
        'txtInfo
        '
        Me.txtInfo.BackColor = System.Drawing.Color.White
        Me.txtInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInfo.Location = New System.Drawing.Point(197, 1)
        Me.txtInfo.Multiline = True
        Me.txtInfo.Name = "txtInfo"
        Me.txtInfo.ReadOnly = True
        Me.txtInfo.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtInfo.Size = New System.Drawing.Size(302, 326)
        Me.txtInfo.TabIndex = 0
        '
        'tvHelp
        '
        Me.tvHelp.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tvHelp.Location = New System.Drawing.Point(-4, 1)
        Me.tvHelp.Name = "TreeView1"
        TreeNode1.Name = "Login"
        TreeNode1.Text = "Logging In"
        TreeNode2.Name = "Start"
        TreeNode2.Text = "Getting Started"
        TreeNode3.Name = "Menu"
        TreeNode3.Text = "Main Menu"
        TreeNode4.Name = "SearchNew"
        TreeNode4.Text = "Search New Devices"
        TreeNode5.Name = "AddUser"
        TreeNode5.Text = "Add User"
        TreeNode6.Name = "AddDev"
        TreeNode6.Text = "Add Device"
        TreeNode7.Name = "Config"
        TreeNode7.Text = "Configuration Tool"
        TreeNode8.Name = "Overview"
        TreeNode8.Text = "Overview"
        TreeNode9.Name = "ScanDev"
        TreeNode9.Text = "Scan Devices"
        TreeNode10.Name = "LiveMon"
        TreeNode10.Text = "Live Monitoring"
        TreeNode11.Name = "Report"
        TreeNode11.Text = "Reporting"
        TreeNode12.Name = "AutoTest"
        TreeNode12.Text = "Auto Test"
        TreeNode13.Name = "CentralTest"
        TreeNode13.Text = "Centralised Testing"
        TreeNode14.Name = "Access"
        TreeNode14.Text = "Accessibility Options"
        TreeNode15.Name = "Install"
        TreeNode15.Text = "Installation Options"
        TreeNode16.Name = "Close"
        TreeNode16.Text = "Close Application"
        Me.tvHelp.Nodes.AddRange(New System.Windows.Forms.TreeNode() {TreeNode2, TreeNode3, TreeNode7, TreeNode10, TreeNode11, TreeNode12, TreeNode13, TreeNode14, TreeNode15, TreeNode16})
        Me.tvHelp.ShowNodeToolTips = True
        Me.tvHelp.Size = New System.Drawing.Size(195, 326)
        Me.tvHelp.TabIndex = 2
        '
        'panHelp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.Controls.Add(Me.txtInfo)
        Me.Controls.Add(Me.tvHelp)
        Me.Name = "panHelp"
        Me.Size = New System.Drawing.Size(500, 330)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtInfo As System.Windows.Forms.TextBox
    Friend WithEvents tvHelp As System.Windows.Forms.TreeView

End Class
