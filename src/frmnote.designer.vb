<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmnote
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmnote))
        Me.piclogo = New System.Windows.Forms.PictureBox
        Me.cmdquit = New System.Windows.Forms.Button
        Me.cmdcontinue = New System.Windows.Forms.Button
        Me.boxnote = New System.Windows.Forms.GroupBox
        CType(Me.piclogo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.boxnote.SuspendLayout()
        Me.SuspendLayout()
        '
        'piclogo
        '
        Me.piclogo.BackgroundImage = CType(resources.GetObject("piclogo.BackgroundImage"), System.Drawing.Image)
        Me.piclogo.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.piclogo.Location = New System.Drawing.Point(0, 1)
        Me.piclogo.Name = "piclogo"
        Me.piclogo.Size = New System.Drawing.Size(198, 51)
        Me.piclogo.TabIndex = 0
        Me.piclogo.TabStop = False
        '
        'cmdquit
        '
        Me.cmdquit.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdquit.FlatAppearance.BorderSize = 0
        Me.cmdquit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdquit.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdquit.Location = New System.Drawing.Point(71, 76)
        Me.cmdquit.Name = "cmdquit"
        Me.cmdquit.Size = New System.Drawing.Size(90, 24)
        Me.cmdquit.TabIndex = 3
        Me.cmdquit.Text = "Quit"
        Me.cmdquit.UseVisualStyleBackColor = False
        '
        'cmdcontinue
        '
        Me.cmdcontinue.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdcontinue.FlatAppearance.BorderSize = 0
        Me.cmdcontinue.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdcontinue.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdcontinue.Location = New System.Drawing.Point(242, 76)
        Me.cmdcontinue.Name = "cmdcontinue"
        Me.cmdcontinue.Size = New System.Drawing.Size(90, 24)
        Me.cmdcontinue.TabIndex = 3
        Me.cmdcontinue.Text = "Continue"
        Me.cmdcontinue.UseVisualStyleBackColor = False
        '
        'boxnote
        '
        Me.boxnote.BackColor = System.Drawing.Color.Transparent
        Me.boxnote.Controls.Add(Me.cmdcontinue)
        Me.boxnote.Controls.Add(Me.cmdquit)
        Me.boxnote.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.boxnote.Location = New System.Drawing.Point(12, 67)
        Me.boxnote.Name = "boxnote"
        Me.boxnote.Size = New System.Drawing.Size(417, 121)
        Me.boxnote.TabIndex = 4
        Me.boxnote.TabStop = False
        Me.boxnote.Text = "Please Note: The system will not be able update  the status of  any devices or ab" & _
            "le to find new devices."
        '
        'frmnote
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(453, 217)
        Me.Controls.Add(Me.boxnote)
        Me.Controls.Add(Me.piclogo)
        Me.Name = "frmnote"
        Me.Text = "Notification"
        CType(Me.piclogo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.boxnote.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents piclogo As System.Windows.Forms.PictureBox
    Friend WithEvents cmdquit As System.Windows.Forms.Button
    Friend WithEvents cmdcontinue As System.Windows.Forms.Button
    Friend WithEvents boxnote As System.Windows.Forms.GroupBox

End Class
