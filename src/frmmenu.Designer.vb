<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmmenu
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmmenu))
        Me.btnCentralisedTesting = New System.Windows.Forms.Button()
        Me.btnAutoTesting = New System.Windows.Forms.Button()
        Me.btnReporting = New System.Windows.Forms.Button()
        Me.btnLiveMonitoring = New System.Windows.Forms.Button()
        Me.btnHelp = New System.Windows.Forms.Button()
        Me.btnConfigurationTools = New System.Windows.Forms.Button()
        Me.btnLogout = New System.Windows.Forms.Button()
        Me.btnClose = New System.Windows.Forms.Button()
        Me.piclogo = New System.Windows.Forms.PictureBox()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.PanInfo1 = New WelteZo.panInfo()
        Me.PanLiveMon1 = New WelteZo.panLiveMon()
        Me.PanHelp1 = New WelteZo.panHelp()
        Me.PanAutoTesting1 = New WelteZo.panAutoTesting()
        Me.PanConfigTools1 = New WelteZo.panConfigTools()
        Me.PanReporting1 = New WelteZo.panReporting()
        Me.PanCentralisedTesting1 = New WelteZo.panCentralisedTesting()
        Me.PanLogin1 = New WelteZo.panLogin()
        CType(Me.piclogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnCentralisedTesting
        '
        Me.btnCentralisedTesting.AllowDrop = True
        Me.btnCentralisedTesting.BackColor = System.Drawing.Color.Transparent
        Me.btnCentralisedTesting.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnCentralisedTesting.FlatAppearance.BorderSize = 0
        Me.btnCentralisedTesting.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnCentralisedTesting.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnCentralisedTesting.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCentralisedTesting.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCentralisedTesting.Image = My.Resources.Resources.btnBlue01
        Me.btnCentralisedTesting.Location = New System.Drawing.Point(119, 236)
        Me.btnCentralisedTesting.Name = "btnCentralisedTesting"
        Me.btnCentralisedTesting.Size = New System.Drawing.Size(178, 34)
        Me.btnCentralisedTesting.TabIndex = 4
        Me.btnCentralisedTesting.Text = "Centralised Testing"
        Me.btnCentralisedTesting.UseVisualStyleBackColor = False
        '
        'btnAutoTesting
        '
        Me.btnAutoTesting.AllowDrop = True
        Me.btnAutoTesting.BackColor = System.Drawing.Color.Transparent
        Me.btnAutoTesting.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAutoTesting.FlatAppearance.BorderSize = 0
        Me.btnAutoTesting.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnAutoTesting.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnAutoTesting.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAutoTesting.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAutoTesting.Image = My.Resources.Resources.btnBlue01
        Me.btnAutoTesting.Location = New System.Drawing.Point(119, 198)
        Me.btnAutoTesting.Name = "btnAutoTesting"
        Me.btnAutoTesting.Size = New System.Drawing.Size(178, 34)
        Me.btnAutoTesting.TabIndex = 5
        Me.btnAutoTesting.Text = "Auto Testing"
        Me.btnAutoTesting.UseVisualStyleBackColor = False
        '
        'btnReporting
        '
        Me.btnReporting.AllowDrop = True
        Me.btnReporting.BackColor = System.Drawing.Color.Transparent
        Me.btnReporting.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnReporting.FlatAppearance.BorderSize = 0
        Me.btnReporting.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnReporting.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnReporting.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReporting.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnReporting.Image = My.Resources.Resources.btnBlue01
        Me.btnReporting.Location = New System.Drawing.Point(120, 158)
        Me.btnReporting.Name = "btnReporting"
        Me.btnReporting.Size = New System.Drawing.Size(178, 34)
        Me.btnReporting.TabIndex = 6
        Me.btnReporting.Text = "Reporting"
        Me.btnReporting.UseVisualStyleBackColor = False
        '
        'btnLiveMonitoring
        '
        Me.btnLiveMonitoring.AllowDrop = True
        Me.btnLiveMonitoring.BackColor = System.Drawing.Color.Transparent
        Me.btnLiveMonitoring.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLiveMonitoring.FlatAppearance.BorderSize = 0
        Me.btnLiveMonitoring.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnLiveMonitoring.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnLiveMonitoring.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLiveMonitoring.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLiveMonitoring.Image = My.Resources.Resources.btnBlue01
        Me.btnLiveMonitoring.Location = New System.Drawing.Point(120, 119)
        Me.btnLiveMonitoring.Name = "btnLiveMonitoring"
        Me.btnLiveMonitoring.Size = New System.Drawing.Size(178, 34)
        Me.btnLiveMonitoring.TabIndex = 7
        Me.btnLiveMonitoring.Text = "Live Monitoring"
        Me.btnLiveMonitoring.UseVisualStyleBackColor = False
        '
        'btnHelp
        '
        Me.btnHelp.AllowDrop = True
        Me.btnHelp.BackColor = System.Drawing.Color.Transparent
        Me.btnHelp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnHelp.FlatAppearance.BorderSize = 0
        Me.btnHelp.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnHelp.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnHelp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnHelp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnHelp.Image = My.Resources.Resources.btnBlue01
        Me.btnHelp.Location = New System.Drawing.Point(120, 314)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(178, 34)
        Me.btnHelp.TabIndex = 8
        Me.btnHelp.Text = "Help"
        Me.btnHelp.UseVisualStyleBackColor = False
        '
        'btnConfigurationTools
        '
        Me.btnConfigurationTools.AllowDrop = True
        Me.btnConfigurationTools.BackColor = System.Drawing.Color.Transparent
        Me.btnConfigurationTools.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnConfigurationTools.FlatAppearance.BorderSize = 0
        Me.btnConfigurationTools.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnConfigurationTools.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnConfigurationTools.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnConfigurationTools.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnConfigurationTools.Image = My.Resources.Resources.btnBlue01
        Me.btnConfigurationTools.Location = New System.Drawing.Point(120, 80)
        Me.btnConfigurationTools.Name = "btnConfigurationTools"
        Me.btnConfigurationTools.Size = New System.Drawing.Size(178, 34)
        Me.btnConfigurationTools.TabIndex = 9
        Me.btnConfigurationTools.Text = "Configuration Tools"
        Me.btnConfigurationTools.UseVisualStyleBackColor = False
        '
        'btnLogout
        '
        Me.btnLogout.AllowDrop = True
        Me.btnLogout.BackColor = System.Drawing.Color.Transparent
        Me.btnLogout.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnLogout.FlatAppearance.BorderSize = 0
        Me.btnLogout.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnLogout.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnLogout.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnLogout.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnLogout.Image = My.Resources.Resources.btnBlue01
        Me.btnLogout.Location = New System.Drawing.Point(119, 276)
        Me.btnLogout.Name = "btnLogout"
        Me.btnLogout.Size = New System.Drawing.Size(178, 34)
        Me.btnLogout.TabIndex = 10
        Me.btnLogout.Text = "Logout"
        Me.btnLogout.UseVisualStyleBackColor = False
        '
        'btnClose
        '
        Me.btnClose.AllowDrop = True
        Me.btnClose.BackColor = System.Drawing.Color.Transparent
        Me.btnClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnClose.FlatAppearance.BorderSize = 0
        Me.btnClose.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.btnClose.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnClose.Image = My.Resources.Resources.btnBlue01
        Me.btnClose.Location = New System.Drawing.Point(120, 352)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(178, 34)
        Me.btnClose.TabIndex = 11
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = False
        '
        'piclogo
        '
        Me.piclogo.BackColor = System.Drawing.Color.Transparent
        Me.piclogo.BackgroundImage = CType(resources.GetObject("piclogo.BackgroundImage"), System.Drawing.Image)
        Me.piclogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.piclogo.Location = New System.Drawing.Point(0, 0)
        Me.piclogo.Name = "piclogo"
        Me.piclogo.Size = New System.Drawing.Size(300, 75)
        Me.piclogo.TabIndex = 19
        Me.piclogo.TabStop = False
        '
        'PanInfo1
        '
        Me.PanInfo1.BackColor = System.Drawing.Color.White
        Me.PanInfo1.BackgroundImage = CType(resources.GetObject("PanInfo1.BackgroundImage"), System.Drawing.Image)
        Me.PanInfo1.Location = New System.Drawing.Point(300, 68)
        Me.PanInfo1.Name = "PanInfo1"
        Me.PanInfo1.Size = New System.Drawing.Size(495, 330)
        Me.PanInfo1.TabIndex = 21
        '
        'PanLiveMon1
        '
        Me.PanLiveMon1.BackColor = System.Drawing.Color.White
        Me.PanLiveMon1.Location = New System.Drawing.Point(300, 68)
        Me.PanLiveMon1.Name = "PanLiveMon1"
        Me.PanLiveMon1.Size = New System.Drawing.Size(500, 330)
        Me.PanLiveMon1.TabIndex = 20
        Me.PanLiveMon1.Visible = False
        '
        'PanHelp1
        '
        Me.PanHelp1.BackColor = System.Drawing.Color.White
        Me.PanHelp1.Location = New System.Drawing.Point(300, 68)
        Me.PanHelp1.Name = "PanHelp1"
        Me.PanHelp1.Size = New System.Drawing.Size(495, 331)
        Me.PanHelp1.TabIndex = 17
        Me.PanHelp1.Visible = False
        '
        'PanAutoTesting1
        '
        Me.PanAutoTesting1.BackColor = System.Drawing.Color.Transparent
        Me.PanAutoTesting1.Location = New System.Drawing.Point(300, 68)
        Me.PanAutoTesting1.Name = "PanAutoTesting1"
        Me.PanAutoTesting1.Size = New System.Drawing.Size(495, 331)
        Me.PanAutoTesting1.TabIndex = 15
        Me.PanAutoTesting1.Visible = False
        '
        'PanConfigTools1
        '
        Me.PanConfigTools1.BackColor = System.Drawing.Color.White
        Me.PanConfigTools1.Location = New System.Drawing.Point(300, 68)
        Me.PanConfigTools1.Name = "PanConfigTools1"
        Me.PanConfigTools1.Size = New System.Drawing.Size(495, 331)
        Me.PanConfigTools1.TabIndex = 14
        Me.PanConfigTools1.Visible = False
        '
        'PanReporting1
        '
        Me.PanReporting1.BackColor = System.Drawing.Color.Transparent
        Me.PanReporting1.Location = New System.Drawing.Point(300, 68)
        Me.PanReporting1.Name = "PanReporting1"
        Me.PanReporting1.Size = New System.Drawing.Size(495, 331)
        Me.PanReporting1.TabIndex = 12
        Me.PanReporting1.Visible = False
        '
        'PanCentralisedTesting1
        '
        Me.PanCentralisedTesting1.BackColor = System.Drawing.Color.Transparent
        Me.PanCentralisedTesting1.Location = New System.Drawing.Point(300, 68)
        Me.PanCentralisedTesting1.Name = "PanCentralisedTesting1"
        Me.PanCentralisedTesting1.Size = New System.Drawing.Size(495, 331)
        Me.PanCentralisedTesting1.TabIndex = 18
        Me.PanCentralisedTesting1.Visible = False
        '
        'PanLogin1
        '
        Me.PanLogin1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PanLogin1.AutoSize = True
        Me.PanLogin1.BackgroundImage = CType(resources.GetObject("PanLogin1.BackgroundImage"), System.Drawing.Image)
        Me.PanLogin1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PanLogin1.Location = New System.Drawing.Point(0, 0)
        Me.PanLogin1.Name = "PanLogin1"
        Me.PanLogin1.Size = New System.Drawing.Size(800, 482)
        Me.PanLogin1.TabIndex = 16
        '
        'frmmenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(795, 499)
        Me.ControlBox = False
        Me.Controls.Add(Me.PanLogin1)
        Me.Controls.Add(Me.PanInfo1)
        Me.Controls.Add(Me.PanLiveMon1)
        Me.Controls.Add(Me.piclogo)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnLogout)
        Me.Controls.Add(Me.btnConfigurationTools)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.btnLiveMonitoring)
        Me.Controls.Add(Me.btnReporting)
        Me.Controls.Add(Me.btnAutoTesting)
        Me.Controls.Add(Me.btnCentralisedTesting)
        Me.Controls.Add(Me.PanHelp1)
        Me.Controls.Add(Me.PanAutoTesting1)
        Me.Controls.Add(Me.PanConfigTools1)
        Me.Controls.Add(Me.PanReporting1)
        Me.Controls.Add(Me.PanCentralisedTesting1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frmmenu"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "MELVAVEL Monitor"
        CType(Me.piclogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnCentralisedTesting As System.Windows.Forms.Button
    Friend WithEvents btnAutoTesting As System.Windows.Forms.Button
    Friend WithEvents btnReporting As System.Windows.Forms.Button
    Friend WithEvents btnLiveMonitoring As System.Windows.Forms.Button
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents btnConfigurationTools As System.Windows.Forms.Button
    Friend WithEvents btnLogout As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents PanReporting1 As WelteZo.panReporting
    Friend WithEvents PanConfigTools1 As WelteZo.panConfigTools
    Friend WithEvents PanAutoTesting1 As WelteZo.panAutoTesting
    Friend WithEvents PanLogin1 As WelteZo.panLogin
    Friend WithEvents PanHelp1 As WelteZo.panHelp
    Friend WithEvents PanCentralisedTesting1 As WelteZo.panCentralisedTesting
    Friend WithEvents piclogo As System.Windows.Forms.PictureBox
    Friend WithEvents PanLiveMon1 As WelteZo.panLiveMon
    Friend WithEvents PanInfo1 As WelteZo.panInfo
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker

End Class
