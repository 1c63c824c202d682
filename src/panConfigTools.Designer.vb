<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class panConfigTools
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(panConfigTools))
        Me.tcUsers = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.btnBack3 = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.txtfullName = New System.Windows.Forms.TextBox
        Me.btnAddUser = New System.Windows.Forms.Button
        Me.mtbNewUserPass = New System.Windows.Forms.MaskedTextBox
        Me.mtbNewUserName = New System.Windows.Forms.MaskedTextBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.lblcurrentuUser = New System.Windows.Forms.Label
        Me.btnBack4 = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.btnCurrentUser = New System.Windows.Forms.Button
        Me.TabPage3 = New System.Windows.Forms.TabPage
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.lbluserID = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.cmdsearch = New System.Windows.Forms.Button
        Me.lblemailaddress = New System.Windows.Forms.Label
        Me.lblusernameDelete = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.cmddelete = New System.Windows.Forms.Button
        Me.Label15 = New System.Windows.Forms.Label
        Me.txtusernameDelete = New System.Windows.Forms.MaskedTextBox
        Me.btnBack5 = New System.Windows.Forms.Button
        Me.TabPage4 = New System.Windows.Forms.TabPage
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.lblusername2 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.lblfullname = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Button2 = New System.Windows.Forms.Button
        Me.Label10 = New System.Windows.Forms.Label
        Me.txtusername = New System.Windows.Forms.MaskedTextBox
        Me.btnBack6 = New System.Windows.Forms.Button
        Me.buttonsPanel = New System.Windows.Forms.Panel
        Me.picdevices = New System.Windows.Forms.PictureBox
        Me.picusers = New System.Windows.Forms.PictureBox
        Me.Button4 = New System.Windows.Forms.Button
        Me.GroupBox7 = New System.Windows.Forms.GroupBox
        Me.ComboBox1 = New System.Windows.Forms.ComboBox
        Me.ComboBox2 = New System.Windows.Forms.ComboBox
        Me.Button8 = New System.Windows.Forms.Button
        Me.Button9 = New System.Windows.Forms.Button
        Me.MaskedTextBox5 = New System.Windows.Forms.MaskedTextBox
        Me.MaskedTextBox6 = New System.Windows.Forms.MaskedTextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.ComboBox3 = New System.Windows.Forms.ComboBox
        Me.ComboBox4 = New System.Windows.Forms.ComboBox
        Me.Button11 = New System.Windows.Forms.Button
        Me.Button12 = New System.Windows.Forms.Button
        Me.MaskedTextBox7 = New System.Windows.Forms.MaskedTextBox
        Me.MaskedTextBox8 = New System.Windows.Forms.MaskedTextBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.gbDeviceAddEditDelete = New System.Windows.Forms.GroupBox
        Me.btnBack = New System.Windows.Forms.Button
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.btnAddDevice = New System.Windows.Forms.Button
        Me.btnDeleteSelected = New System.Windows.Forms.Button
        Me.tvSelectDeviceToEdit = New System.Windows.Forms.TreeView
        Me.btnSearch = New System.Windows.Forms.Button
        Me.btnAddNew = New System.Windows.Forms.Button
        Me.mtbSearch = New System.Windows.Forms.MaskedTextBox
        Me.gbDeviceDetails = New System.Windows.Forms.GroupBox
        Me.cbStatus = New System.Windows.Forms.ComboBox
        Me.labStatus = New System.Windows.Forms.Label
        Me.cbAttToCU = New System.Windows.Forms.ComboBox
        Me.cbDeviceType = New System.Windows.Forms.ComboBox
        Me.mtbLocDesc = New System.Windows.Forms.MaskedTextBox
        Me.mtbDeviceName = New System.Windows.Forms.MaskedTextBox
        Me.labAttToCU = New System.Windows.Forms.Label
        Me.labDevType = New System.Windows.Forms.Label
        Me.labLocDesc = New System.Windows.Forms.Label
        Me.labDeviceName = New System.Windows.Forms.Label
        Me.gbCUDetails = New System.Windows.Forms.GroupBox
        Me.cbCUStatus = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.mtbCUName = New System.Windows.Forms.MaskedTextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.tcUsers.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.buttonsPanel.SuspendLayout()
        CType(Me.picdevices, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picusers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox7.SuspendLayout()
        Me.gbDeviceAddEditDelete.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.gbDeviceDetails.SuspendLayout()
        Me.gbCUDetails.SuspendLayout()
        Me.SuspendLayout()
        '
        'tcUsers
        '
        Me.tcUsers.Controls.Add(Me.TabPage1)
        Me.tcUsers.Controls.Add(Me.TabPage2)
        Me.tcUsers.Controls.Add(Me.TabPage3)
        Me.tcUsers.Controls.Add(Me.TabPage4)
        Me.tcUsers.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcUsers.Location = New System.Drawing.Point(0, 0)
        Me.tcUsers.Name = "tcUsers"
        Me.tcUsers.SelectedIndex = 0
        Me.tcUsers.Size = New System.Drawing.Size(500, 330)
        Me.tcUsers.TabIndex = 0
        Me.tcUsers.Visible = False
        '
        'TabPage1
        '
        Me.TabPage1.BackgroundImage = CType(resources.GetObject("TabPage1.BackgroundImage"), System.Drawing.Image)
        Me.TabPage1.Controls.Add(Me.btnBack3)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.TabPage1.Location = New System.Drawing.Point(4, 24)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(492, 302)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Add User"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'btnBack3
        '
        Me.btnBack3.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnBack3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack3.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnBack3.Location = New System.Drawing.Point(276, 267)
        Me.btnBack3.Name = "btnBack3"
        Me.btnBack3.Size = New System.Drawing.Size(207, 24)
        Me.btnBack3.TabIndex = 10
        Me.btnBack3.Text = "Back"
        Me.btnBack3.UseVisualStyleBackColor = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label12)
        Me.GroupBox1.Controls.Add(Me.txtfullName)
        Me.GroupBox1.Controls.Add(Me.btnAddUser)
        Me.GroupBox1.Controls.Add(Me.mtbNewUserPass)
        Me.GroupBox1.Controls.Add(Me.mtbNewUserName)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(27, 32)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(389, 188)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Register New User"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(18, 105)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(93, 15)
        Me.Label12.TabIndex = 7
        Me.Label12.Text = "User Full Name"
        '
        'txtfullName
        '
        Me.txtfullName.Location = New System.Drawing.Point(162, 105)
        Me.txtfullName.Name = "txtfullName"
        Me.txtfullName.Size = New System.Drawing.Size(191, 21)
        Me.txtfullName.TabIndex = 6
        '
        'btnAddUser
        '
        Me.btnAddUser.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnAddUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddUser.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnAddUser.Location = New System.Drawing.Point(168, 138)
        Me.btnAddUser.Name = "btnAddUser"
        Me.btnAddUser.Size = New System.Drawing.Size(143, 24)
        Me.btnAddUser.TabIndex = 3
        Me.btnAddUser.Text = "Register / Add User"
        Me.btnAddUser.UseVisualStyleBackColor = False
        '
        'mtbNewUserPass
        '
        Me.mtbNewUserPass.Location = New System.Drawing.Point(162, 66)
        Me.mtbNewUserPass.Name = "mtbNewUserPass"
        Me.mtbNewUserPass.Size = New System.Drawing.Size(191, 21)
        Me.mtbNewUserPass.TabIndex = 1
        '
        'mtbNewUserName
        '
        Me.mtbNewUserName.Location = New System.Drawing.Point(162, 21)
        Me.mtbNewUserName.Name = "mtbNewUserName"
        Me.mtbNewUserName.Size = New System.Drawing.Size(191, 21)
        Me.mtbNewUserName.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(18, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 15)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Password"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(18, 27)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(65, 15)
        Me.Label3.TabIndex = 0
        Me.Label3.Text = "Username"
        '
        'TabPage2
        '
        Me.TabPage2.BackgroundImage = CType(resources.GetObject("TabPage2.BackgroundImage"), System.Drawing.Image)
        Me.TabPage2.Controls.Add(Me.lblcurrentuUser)
        Me.TabPage2.Controls.Add(Me.btnBack4)
        Me.TabPage2.Controls.Add(Me.GroupBox2)
        Me.TabPage2.Location = New System.Drawing.Point(4, 24)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(492, 302)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Current Users"
        Me.TabPage2.UseVisualStyleBackColor = True
        Me.TabPage2.Visible = False
        '
        'lblcurrentuUser
        '
        Me.lblcurrentuUser.AutoSize = True
        Me.lblcurrentuUser.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.lblcurrentuUser.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblcurrentuUser.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.lblcurrentuUser.Location = New System.Drawing.Point(286, 29)
        Me.lblcurrentuUser.Name = "lblcurrentuUser"
        Me.lblcurrentuUser.Size = New System.Drawing.Size(2, 17)
        Me.lblcurrentuUser.TabIndex = 12
        '
        'btnBack4
        '
        Me.btnBack4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnBack4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack4.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnBack4.Location = New System.Drawing.Point(276, 267)
        Me.btnBack4.Name = "btnBack4"
        Me.btnBack4.Size = New System.Drawing.Size(207, 24)
        Me.btnBack4.TabIndex = 11
        Me.btnBack4.Text = "Back"
        Me.btnBack4.UseVisualStyleBackColor = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.btnCurrentUser)
        Me.GroupBox2.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(247, 52)
        Me.GroupBox2.TabIndex = 0
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "List the Current Users Using the System"
        '
        'btnCurrentUser
        '
        Me.btnCurrentUser.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnCurrentUser.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCurrentUser.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnCurrentUser.Location = New System.Drawing.Point(48, 20)
        Me.btnCurrentUser.Name = "btnCurrentUser"
        Me.btnCurrentUser.Size = New System.Drawing.Size(143, 24)
        Me.btnCurrentUser.TabIndex = 4
        Me.btnCurrentUser.Text = "Current Users"
        Me.btnCurrentUser.UseVisualStyleBackColor = False
        '
        'TabPage3
        '
        Me.TabPage3.BackgroundImage = CType(resources.GetObject("TabPage3.BackgroundImage"), System.Drawing.Image)
        Me.TabPage3.Controls.Add(Me.GroupBox4)
        Me.TabPage3.Controls.Add(Me.btnBack5)
        Me.TabPage3.Location = New System.Drawing.Point(4, 24)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Size = New System.Drawing.Size(492, 302)
        Me.TabPage3.TabIndex = 2
        Me.TabPage3.Text = "Delete Users"
        Me.TabPage3.UseVisualStyleBackColor = True
        Me.TabPage3.Visible = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.lbluserID)
        Me.GroupBox4.Controls.Add(Me.Label11)
        Me.GroupBox4.Controls.Add(Me.cmdsearch)
        Me.GroupBox4.Controls.Add(Me.lblemailaddress)
        Me.GroupBox4.Controls.Add(Me.lblusernameDelete)
        Me.GroupBox4.Controls.Add(Me.Label14)
        Me.GroupBox4.Controls.Add(Me.cmddelete)
        Me.GroupBox4.Controls.Add(Me.Label15)
        Me.GroupBox4.Controls.Add(Me.txtusernameDelete)
        Me.GroupBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(9, 22)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(475, 219)
        Me.GroupBox4.TabIndex = 12
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Delete User: Type in User Name  to Delete a User."
        '
        'lbluserID
        '
        Me.lbluserID.AutoSize = True
        Me.lbluserID.Location = New System.Drawing.Point(171, 96)
        Me.lbluserID.Name = "lbluserID"
        Me.lbluserID.Size = New System.Drawing.Size(0, 15)
        Me.lbluserID.TabIndex = 11
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label11.Location = New System.Drawing.Point(34, 96)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(48, 15)
        Me.Label11.TabIndex = 10
        Me.Label11.Text = "User ID"
        '
        'cmdsearch
        '
        Me.cmdsearch.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmdsearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdsearch.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmdsearch.Location = New System.Drawing.Point(349, 43)
        Me.cmdsearch.Name = "cmdsearch"
        Me.cmdsearch.Size = New System.Drawing.Size(104, 24)
        Me.cmdsearch.TabIndex = 2
        Me.cmdsearch.Text = "Search"
        Me.cmdsearch.UseVisualStyleBackColor = False
        '
        'lblemailaddress
        '
        Me.lblemailaddress.AutoSize = True
        Me.lblemailaddress.Location = New System.Drawing.Point(171, 154)
        Me.lblemailaddress.Name = "lblemailaddress"
        Me.lblemailaddress.Size = New System.Drawing.Size(0, 15)
        Me.lblemailaddress.TabIndex = 8
        '
        'lblusernameDelete
        '
        Me.lblusernameDelete.AutoSize = True
        Me.lblusernameDelete.Location = New System.Drawing.Point(171, 129)
        Me.lblusernameDelete.Name = "lblusernameDelete"
        Me.lblusernameDelete.Size = New System.Drawing.Size(0, 15)
        Me.lblusernameDelete.TabIndex = 7
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label14.Location = New System.Drawing.Point(34, 129)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(70, 15)
        Me.Label14.TabIndex = 5
        Me.Label14.Text = "User Name"
        '
        'cmddelete
        '
        Me.cmddelete.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.cmddelete.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmddelete.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.cmddelete.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.cmddelete.Location = New System.Drawing.Point(151, 159)
        Me.cmddelete.Name = "cmddelete"
        Me.cmddelete.Size = New System.Drawing.Size(110, 36)
        Me.cmddelete.TabIndex = 3
        Me.cmddelete.Text = "Delete"
        Me.cmddelete.UseVisualStyleBackColor = False
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label15.Location = New System.Drawing.Point(34, 48)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(93, 15)
        Me.Label15.TabIndex = 1
        Me.Label15.Text = "User Full Name"
        '
        'txtusernameDelete
        '
        Me.txtusernameDelete.Location = New System.Drawing.Point(140, 45)
        Me.txtusernameDelete.Name = "txtusernameDelete"
        Me.txtusernameDelete.Size = New System.Drawing.Size(203, 21)
        Me.txtusernameDelete.TabIndex = 1
        '
        'btnBack5
        '
        Me.btnBack5.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnBack5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack5.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnBack5.Location = New System.Drawing.Point(276, 267)
        Me.btnBack5.Name = "btnBack5"
        Me.btnBack5.Size = New System.Drawing.Size(207, 24)
        Me.btnBack5.TabIndex = 11
        Me.btnBack5.Text = "Back"
        Me.btnBack5.UseVisualStyleBackColor = False
        '
        'TabPage4
        '
        Me.TabPage4.BackgroundImage = CType(resources.GetObject("TabPage4.BackgroundImage"), System.Drawing.Image)
        Me.TabPage4.Controls.Add(Me.GroupBox3)
        Me.TabPage4.Controls.Add(Me.btnBack6)
        Me.TabPage4.Location = New System.Drawing.Point(4, 24)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Size = New System.Drawing.Size(492, 302)
        Me.TabPage4.TabIndex = 3
        Me.TabPage4.Text = "Search Users"
        Me.TabPage4.UseVisualStyleBackColor = True
        Me.TabPage4.Visible = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lblusername2)
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.lblfullname)
        Me.GroupBox3.Controls.Add(Me.Label5)
        Me.GroupBox3.Controls.Add(Me.Button2)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.txtusername)
        Me.GroupBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(59, 22)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(374, 236)
        Me.GroupBox3.TabIndex = 12
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Search User: Type in User's name to find a User."
        '
        'lblusername2
        '
        Me.lblusername2.AutoSize = True
        Me.lblusername2.Location = New System.Drawing.Point(137, 140)
        Me.lblusername2.Name = "lblusername2"
        Me.lblusername2.Size = New System.Drawing.Size(0, 15)
        Me.lblusername2.TabIndex = 9
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Blue
        Me.Label4.Location = New System.Drawing.Point(34, 140)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 15)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "User Name"
        '
        'lblfullname
        '
        Me.lblfullname.AutoSize = True
        Me.lblfullname.Location = New System.Drawing.Point(137, 96)
        Me.lblfullname.Name = "lblfullname"
        Me.lblfullname.Size = New System.Drawing.Size(0, 15)
        Me.lblfullname.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label5.Location = New System.Drawing.Point(34, 96)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 15)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "Full Name"
        '
        'Button2
        '
        Me.Button2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Button2.Location = New System.Drawing.Point(140, 178)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(143, 24)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "Search"
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label10.Location = New System.Drawing.Point(34, 48)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(70, 15)
        Me.Label10.TabIndex = 1
        Me.Label10.Text = "User Name"
        '
        'txtusername
        '
        Me.txtusername.Location = New System.Drawing.Point(140, 45)
        Me.txtusername.Name = "txtusername"
        Me.txtusername.Size = New System.Drawing.Size(203, 21)
        Me.txtusername.TabIndex = 1
        '
        'btnBack6
        '
        Me.btnBack6.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnBack6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack6.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnBack6.Location = New System.Drawing.Point(276, 267)
        Me.btnBack6.Name = "btnBack6"
        Me.btnBack6.Size = New System.Drawing.Size(207, 24)
        Me.btnBack6.TabIndex = 11
        Me.btnBack6.Text = "Back"
        Me.btnBack6.UseVisualStyleBackColor = False
        '
        'buttonsPanel
        '
        Me.buttonsPanel.Controls.Add(Me.picdevices)
        Me.buttonsPanel.Controls.Add(Me.picusers)
        Me.buttonsPanel.Location = New System.Drawing.Point(0, 0)
        Me.buttonsPanel.Name = "buttonsPanel"
        Me.buttonsPanel.Size = New System.Drawing.Size(500, 330)
        Me.buttonsPanel.TabIndex = 4
        '
        'picdevices
        '
        Me.picdevices.BackColor = System.Drawing.Color.White
        Me.picdevices.BackgroundImage = CType(resources.GetObject("picdevices.BackgroundImage"), System.Drawing.Image)
        Me.picdevices.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picdevices.InitialImage = CType(resources.GetObject("picdevices.InitialImage"), System.Drawing.Image)
        Me.picdevices.Location = New System.Drawing.Point(265, 34)
        Me.picdevices.Name = "picdevices"
        Me.picdevices.Size = New System.Drawing.Size(102, 88)
        Me.picdevices.TabIndex = 2
        Me.picdevices.TabStop = False
        '
        'picusers
        '
        Me.picusers.BackColor = System.Drawing.Color.White
        Me.picusers.BackgroundImage = CType(resources.GetObject("picusers.BackgroundImage"), System.Drawing.Image)
        Me.picusers.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picusers.InitialImage = CType(resources.GetObject("picusers.InitialImage"), System.Drawing.Image)
        Me.picusers.Location = New System.Drawing.Point(110, 37)
        Me.picusers.Name = "picusers"
        Me.picusers.Size = New System.Drawing.Size(92, 89)
        Me.picusers.TabIndex = 1
        Me.picusers.TabStop = False
        '
        'Button4
        '
        Me.Button4.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Button4.Location = New System.Drawing.Point(271, 267)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(207, 24)
        Me.Button4.TabIndex = 9
        Me.Button4.Text = "Back"
        Me.Button4.UseVisualStyleBackColor = False
        '
        'GroupBox7
        '
        Me.GroupBox7.Controls.Add(Me.ComboBox1)
        Me.GroupBox7.Controls.Add(Me.ComboBox2)
        Me.GroupBox7.Controls.Add(Me.Button8)
        Me.GroupBox7.Controls.Add(Me.Button9)
        Me.GroupBox7.Controls.Add(Me.MaskedTextBox5)
        Me.GroupBox7.Controls.Add(Me.MaskedTextBox6)
        Me.GroupBox7.Controls.Add(Me.Label7)
        Me.GroupBox7.Controls.Add(Me.Label8)
        Me.GroupBox7.Controls.Add(Me.Label9)
        Me.GroupBox7.Controls.Add(Me.Label16)
        Me.GroupBox7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox7.Location = New System.Drawing.Point(6, 6)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(380, 178)
        Me.GroupBox7.TabIndex = 0
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "Add a New Device or Edit an Existing one"
        '
        'ComboBox1
        '
        Me.ComboBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ComboBox1.FormattingEnabled = True
        Me.ComboBox1.Location = New System.Drawing.Point(183, 105)
        Me.ComboBox1.Name = "ComboBox1"
        Me.ComboBox1.Size = New System.Drawing.Size(181, 21)
        Me.ComboBox1.TabIndex = 11
        '
        'ComboBox2
        '
        Me.ComboBox2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ComboBox2.FormattingEnabled = True
        Me.ComboBox2.Items.AddRange(New Object() {"Unknown Device Type", "Emergency Light", "Fire Extinguisher", "Smoke Detector", "Smoke Alarm", "Sprinkler"})
        Me.ComboBox2.Location = New System.Drawing.Point(183, 76)
        Me.ComboBox2.Name = "ComboBox2"
        Me.ComboBox2.Size = New System.Drawing.Size(181, 21)
        Me.ComboBox2.TabIndex = 10
        '
        'Button8
        '
        Me.Button8.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Button8.Location = New System.Drawing.Point(274, 146)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(85, 24)
        Me.Button8.TabIndex = 4
        Me.Button8.Text = "Edit Device"
        Me.Button8.UseVisualStyleBackColor = False
        '
        'Button9
        '
        Me.Button9.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Button9.Location = New System.Drawing.Point(183, 146)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(85, 24)
        Me.Button9.TabIndex = 4
        Me.Button9.Text = "Add Device "
        Me.Button9.UseVisualStyleBackColor = False
        '
        'MaskedTextBox5
        '
        Me.MaskedTextBox5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.MaskedTextBox5.Location = New System.Drawing.Point(183, 51)
        Me.MaskedTextBox5.Name = "MaskedTextBox5"
        Me.MaskedTextBox5.Size = New System.Drawing.Size(181, 21)
        Me.MaskedTextBox5.TabIndex = 1
        '
        'MaskedTextBox6
        '
        Me.MaskedTextBox6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.MaskedTextBox6.Location = New System.Drawing.Point(183, 23)
        Me.MaskedTextBox6.Name = "MaskedTextBox6"
        Me.MaskedTextBox6.Size = New System.Drawing.Size(181, 21)
        Me.MaskedTextBox6.TabIndex = 1
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label7.Location = New System.Drawing.Point(6, 112)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(134, 15)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Attached to Control Unit"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label8.Location = New System.Drawing.Point(6, 84)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(76, 15)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "Device Type "
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label9.Location = New System.Drawing.Point(6, 57)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(122, 15)
        Me.Label9.TabIndex = 0
        Me.Label9.Text = "Location Description "
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label16.Location = New System.Drawing.Point(6, 30)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(81, 15)
        Me.Label16.TabIndex = 0
        Me.Label16.Text = "Device Name"
        '
        'ComboBox3
        '
        Me.ComboBox3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ComboBox3.FormattingEnabled = True
        Me.ComboBox3.Location = New System.Drawing.Point(183, 105)
        Me.ComboBox3.Name = "ComboBox3"
        Me.ComboBox3.Size = New System.Drawing.Size(181, 21)
        Me.ComboBox3.TabIndex = 11
        '
        'ComboBox4
        '
        Me.ComboBox4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ComboBox4.FormattingEnabled = True
        Me.ComboBox4.Items.AddRange(New Object() {"Unknown Device Type", "Emergency Light", "Fire Extinguisher", "Smoke Detector", "Smoke Alarm", "Sprinkler"})
        Me.ComboBox4.Location = New System.Drawing.Point(183, 76)
        Me.ComboBox4.Name = "ComboBox4"
        Me.ComboBox4.Size = New System.Drawing.Size(181, 21)
        Me.ComboBox4.TabIndex = 10
        '
        'Button11
        '
        Me.Button11.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button11.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Button11.Location = New System.Drawing.Point(274, 146)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(85, 24)
        Me.Button11.TabIndex = 4
        Me.Button11.Text = "Edit Device"
        Me.Button11.UseVisualStyleBackColor = False
        '
        'Button12
        '
        Me.Button12.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button12.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button12.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Button12.Location = New System.Drawing.Point(183, 146)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(85, 24)
        Me.Button12.TabIndex = 4
        Me.Button12.Text = "Add Device "
        Me.Button12.UseVisualStyleBackColor = False
        '
        'MaskedTextBox7
        '
        Me.MaskedTextBox7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.MaskedTextBox7.Location = New System.Drawing.Point(183, 51)
        Me.MaskedTextBox7.Name = "MaskedTextBox7"
        Me.MaskedTextBox7.Size = New System.Drawing.Size(181, 20)
        Me.MaskedTextBox7.TabIndex = 1
        '
        'MaskedTextBox8
        '
        Me.MaskedTextBox8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.MaskedTextBox8.Location = New System.Drawing.Point(183, 23)
        Me.MaskedTextBox8.Name = "MaskedTextBox8"
        Me.MaskedTextBox8.Size = New System.Drawing.Size(181, 20)
        Me.MaskedTextBox8.TabIndex = 1
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label18.Location = New System.Drawing.Point(6, 112)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(134, 15)
        Me.Label18.TabIndex = 0
        Me.Label18.Text = "Attached to Control Unit"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label19.Location = New System.Drawing.Point(6, 84)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(76, 15)
        Me.Label19.TabIndex = 0
        Me.Label19.Text = "Device Type "
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label20.Location = New System.Drawing.Point(6, 57)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(122, 15)
        Me.Label20.TabIndex = 0
        Me.Label20.Text = "Location Description "
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label21.Location = New System.Drawing.Point(6, 30)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(81, 15)
        Me.Label21.TabIndex = 0
        Me.Label21.Text = "Device Name"
        '
        'gbDeviceAddEditDelete
        '
        Me.gbDeviceAddEditDelete.Controls.Add(Me.btnBack)
        Me.gbDeviceAddEditDelete.Controls.Add(Me.GroupBox10)
        Me.gbDeviceAddEditDelete.Controls.Add(Me.gbDeviceDetails)
        Me.gbDeviceAddEditDelete.Controls.Add(Me.gbCUDetails)
        Me.gbDeviceAddEditDelete.Location = New System.Drawing.Point(0, 0)
        Me.gbDeviceAddEditDelete.Name = "gbDeviceAddEditDelete"
        Me.gbDeviceAddEditDelete.Size = New System.Drawing.Size(500, 330)
        Me.gbDeviceAddEditDelete.TabIndex = 4
        Me.gbDeviceAddEditDelete.TabStop = False
        Me.gbDeviceAddEditDelete.Text = "Please select or add a new device to the tree, then edit the device in the detail" & _
            "s panel"
        Me.gbDeviceAddEditDelete.Visible = False
        '
        'btnBack
        '
        Me.btnBack.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnBack.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnBack.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnBack.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnBack.Location = New System.Drawing.Point(290, 296)
        Me.btnBack.Name = "btnBack"
        Me.btnBack.Size = New System.Drawing.Size(207, 24)
        Me.btnBack.TabIndex = 12
        Me.btnBack.Text = "Back"
        Me.btnBack.UseVisualStyleBackColor = False
        '
        'GroupBox10
        '
        Me.GroupBox10.Controls.Add(Me.btnAddDevice)
        Me.GroupBox10.Controls.Add(Me.btnDeleteSelected)
        Me.GroupBox10.Controls.Add(Me.tvSelectDeviceToEdit)
        Me.GroupBox10.Controls.Add(Me.btnSearch)
        Me.GroupBox10.Controls.Add(Me.btnAddNew)
        Me.GroupBox10.Controls.Add(Me.mtbSearch)
        Me.GroupBox10.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox10.Location = New System.Drawing.Point(14, 18)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(233, 264)
        Me.GroupBox10.TabIndex = 13
        Me.GroupBox10.TabStop = False
        Me.GroupBox10.Text = "Entire system tree view"
        '
        'btnAddDevice
        '
        Me.btnAddDevice.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnAddDevice.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAddDevice.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddDevice.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnAddDevice.Location = New System.Drawing.Point(122, 206)
        Me.btnAddDevice.Name = "btnAddDevice"
        Me.btnAddDevice.Size = New System.Drawing.Size(103, 24)
        Me.btnAddDevice.TabIndex = 7
        Me.btnAddDevice.Text = "Add Device"
        Me.btnAddDevice.UseVisualStyleBackColor = False
        '
        'btnDeleteSelected
        '
        Me.btnDeleteSelected.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnDeleteSelected.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnDeleteSelected.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnDeleteSelected.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnDeleteSelected.Location = New System.Drawing.Point(6, 236)
        Me.btnDeleteSelected.Name = "btnDeleteSelected"
        Me.btnDeleteSelected.Size = New System.Drawing.Size(219, 24)
        Me.btnDeleteSelected.TabIndex = 5
        Me.btnDeleteSelected.Text = "Delete Selected Control Unit/Device"
        Me.btnDeleteSelected.UseVisualStyleBackColor = False
        '
        'tvSelectDeviceToEdit
        '
        Me.tvSelectDeviceToEdit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.tvSelectDeviceToEdit.FullRowSelect = True
        Me.tvSelectDeviceToEdit.HideSelection = False
        Me.tvSelectDeviceToEdit.HotTracking = True
        Me.tvSelectDeviceToEdit.Location = New System.Drawing.Point(6, 52)
        Me.tvSelectDeviceToEdit.Name = "tvSelectDeviceToEdit"
        Me.tvSelectDeviceToEdit.Size = New System.Drawing.Size(219, 148)
        Me.tvSelectDeviceToEdit.TabIndex = 6
        '
        'btnSearch
        '
        Me.btnSearch.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnSearch.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnSearch.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnSearch.Location = New System.Drawing.Point(164, 22)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Size = New System.Drawing.Size(63, 24)
        Me.btnSearch.TabIndex = 5
        Me.btnSearch.Text = "Search"
        Me.btnSearch.UseVisualStyleBackColor = False
        '
        'btnAddNew
        '
        Me.btnAddNew.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.btnAddNew.Cursor = System.Windows.Forms.Cursors.Hand
        Me.btnAddNew.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnAddNew.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.btnAddNew.Location = New System.Drawing.Point(6, 206)
        Me.btnAddNew.Name = "btnAddNew"
        Me.btnAddNew.Size = New System.Drawing.Size(100, 24)
        Me.btnAddNew.TabIndex = 4
        Me.btnAddNew.Text = "Add Control Unit"
        Me.btnAddNew.UseVisualStyleBackColor = False
        '
        'mtbSearch
        '
        Me.mtbSearch.Cursor = System.Windows.Forms.Cursors.Hand
        Me.mtbSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.mtbSearch.Location = New System.Drawing.Point(6, 24)
        Me.mtbSearch.Name = "mtbSearch"
        Me.mtbSearch.Size = New System.Drawing.Size(155, 21)
        Me.mtbSearch.TabIndex = 1
        Me.mtbSearch.Text = "Search for a device name"
        '
        'gbDeviceDetails
        '
        Me.gbDeviceDetails.Controls.Add(Me.cbStatus)
        Me.gbDeviceDetails.Controls.Add(Me.labStatus)
        Me.gbDeviceDetails.Controls.Add(Me.cbAttToCU)
        Me.gbDeviceDetails.Controls.Add(Me.cbDeviceType)
        Me.gbDeviceDetails.Controls.Add(Me.mtbLocDesc)
        Me.gbDeviceDetails.Controls.Add(Me.mtbDeviceName)
        Me.gbDeviceDetails.Controls.Add(Me.labAttToCU)
        Me.gbDeviceDetails.Controls.Add(Me.labDevType)
        Me.gbDeviceDetails.Controls.Add(Me.labLocDesc)
        Me.gbDeviceDetails.Controls.Add(Me.labDeviceName)
        Me.gbDeviceDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbDeviceDetails.Location = New System.Drawing.Point(256, 18)
        Me.gbDeviceDetails.Name = "gbDeviceDetails"
        Me.gbDeviceDetails.Size = New System.Drawing.Size(230, 264)
        Me.gbDeviceDetails.TabIndex = 11
        Me.gbDeviceDetails.TabStop = False
        Me.gbDeviceDetails.Text = "Selected Device details"
        Me.gbDeviceDetails.Visible = False
        '
        'cbStatus
        '
        Me.cbStatus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbStatus.FormattingEnabled = True
        Me.cbStatus.Items.AddRange(New Object() {"Inactive", "Active", "Requires attention"})
        Me.cbStatus.Location = New System.Drawing.Point(43, 206)
        Me.cbStatus.Name = "cbStatus"
        Me.cbStatus.Size = New System.Drawing.Size(181, 20)
        Me.cbStatus.TabIndex = 13
        '
        'labStatus
        '
        Me.labStatus.AutoSize = True
        Me.labStatus.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labStatus.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.labStatus.Location = New System.Drawing.Point(10, 187)
        Me.labStatus.Name = "labStatus"
        Me.labStatus.Size = New System.Drawing.Size(41, 15)
        Me.labStatus.TabIndex = 12
        Me.labStatus.Text = "Status"
        '
        'cbAttToCU
        '
        Me.cbAttToCU.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbAttToCU.FormattingEnabled = True
        Me.cbAttToCU.Location = New System.Drawing.Point(43, 161)
        Me.cbAttToCU.Name = "cbAttToCU"
        Me.cbAttToCU.Size = New System.Drawing.Size(181, 20)
        Me.cbAttToCU.TabIndex = 11
        '
        'cbDeviceType
        '
        Me.cbDeviceType.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbDeviceType.FormattingEnabled = True
        Me.cbDeviceType.Items.AddRange(New Object() {"Unknown Device Type", "Emergency Light", "Fire Extinguisher", "Smoke Detector", "Smoke Alarm", "Sprinkler"})
        Me.cbDeviceType.Location = New System.Drawing.Point(43, 117)
        Me.cbDeviceType.Name = "cbDeviceType"
        Me.cbDeviceType.Size = New System.Drawing.Size(181, 20)
        Me.cbDeviceType.TabIndex = 10
        '
        'mtbLocDesc
        '
        Me.mtbLocDesc.Cursor = System.Windows.Forms.Cursors.Hand
        Me.mtbLocDesc.Location = New System.Drawing.Point(43, 74)
        Me.mtbLocDesc.Name = "mtbLocDesc"
        Me.mtbLocDesc.Size = New System.Drawing.Size(181, 18)
        Me.mtbLocDesc.TabIndex = 1
        '
        'mtbDeviceName
        '
        Me.mtbDeviceName.Cursor = System.Windows.Forms.Cursors.Hand
        Me.mtbDeviceName.Location = New System.Drawing.Point(40, 35)
        Me.mtbDeviceName.Name = "mtbDeviceName"
        Me.mtbDeviceName.Size = New System.Drawing.Size(181, 18)
        Me.mtbDeviceName.TabIndex = 1
        '
        'labAttToCU
        '
        Me.labAttToCU.AutoSize = True
        Me.labAttToCU.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labAttToCU.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.labAttToCU.Location = New System.Drawing.Point(7, 143)
        Me.labAttToCU.Name = "labAttToCU"
        Me.labAttToCU.Size = New System.Drawing.Size(134, 15)
        Me.labAttToCU.TabIndex = 0
        Me.labAttToCU.Text = "Attached to Control Unit"
        '
        'labDevType
        '
        Me.labDevType.AutoSize = True
        Me.labDevType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDevType.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.labDevType.Location = New System.Drawing.Point(7, 98)
        Me.labDevType.Name = "labDevType"
        Me.labDevType.Size = New System.Drawing.Size(76, 15)
        Me.labDevType.TabIndex = 0
        Me.labDevType.Text = "Device Type "
        '
        'labLocDesc
        '
        Me.labLocDesc.AutoSize = True
        Me.labLocDesc.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labLocDesc.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.labLocDesc.Location = New System.Drawing.Point(6, 56)
        Me.labLocDesc.Name = "labLocDesc"
        Me.labLocDesc.Size = New System.Drawing.Size(122, 15)
        Me.labLocDesc.TabIndex = 0
        Me.labLocDesc.Text = "Location Description "
        '
        'labDeviceName
        '
        Me.labDeviceName.AutoSize = True
        Me.labDeviceName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.labDeviceName.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.labDeviceName.Location = New System.Drawing.Point(6, 18)
        Me.labDeviceName.Name = "labDeviceName"
        Me.labDeviceName.Size = New System.Drawing.Size(81, 15)
        Me.labDeviceName.TabIndex = 0
        Me.labDeviceName.Text = "Device Name"
        '
        'gbCUDetails
        '
        Me.gbCUDetails.BackColor = System.Drawing.Color.White
        Me.gbCUDetails.Controls.Add(Me.cbCUStatus)
        Me.gbCUDetails.Controls.Add(Me.Label6)
        Me.gbCUDetails.Controls.Add(Me.mtbCUName)
        Me.gbCUDetails.Controls.Add(Me.Label13)
        Me.gbCUDetails.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbCUDetails.Location = New System.Drawing.Point(256, 17)
        Me.gbCUDetails.Name = "gbCUDetails"
        Me.gbCUDetails.Size = New System.Drawing.Size(230, 264)
        Me.gbCUDetails.TabIndex = 14
        Me.gbCUDetails.TabStop = False
        Me.gbCUDetails.Text = "Selected Control Unit details"
        Me.gbCUDetails.Visible = False
        '
        'cbCUStatus
        '
        Me.cbCUStatus.Cursor = System.Windows.Forms.Cursors.Hand
        Me.cbCUStatus.FormattingEnabled = True
        Me.cbCUStatus.Items.AddRange(New Object() {"Inactive", "Active", "Requires attention"})
        Me.cbCUStatus.Location = New System.Drawing.Point(43, 76)
        Me.cbCUStatus.Name = "cbCUStatus"
        Me.cbCUStatus.Size = New System.Drawing.Size(181, 20)
        Me.cbCUStatus.TabIndex = 13
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label6.Location = New System.Drawing.Point(10, 57)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(41, 15)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Status"
        '
        'mtbCUName
        '
        Me.mtbCUName.Cursor = System.Windows.Forms.Cursors.Hand
        Me.mtbCUName.Location = New System.Drawing.Point(40, 35)
        Me.mtbCUName.Name = "mtbCUName"
        Me.mtbCUName.Size = New System.Drawing.Size(181, 18)
        Me.mtbCUName.TabIndex = 1
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label13.Location = New System.Drawing.Point(6, 18)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(108, 15)
        Me.Label13.TabIndex = 0
        Me.Label13.Text = "Control Unit Name"
        '
        'panConfigTools
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.tcUsers)
        Me.Controls.Add(Me.gbDeviceAddEditDelete)
        Me.Controls.Add(Me.buttonsPanel)
        Me.Name = "panConfigTools"
        Me.Size = New System.Drawing.Size(500, 330)
        Me.tcUsers.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.TabPage4.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.buttonsPanel.ResumeLayout(False)
        CType(Me.picdevices, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picusers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.gbDeviceAddEditDelete.ResumeLayout(False)
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.gbDeviceDetails.ResumeLayout(False)
        Me.gbDeviceDetails.PerformLayout()
        Me.gbCUDetails.ResumeLayout(False)
        Me.gbCUDetails.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents picusers As System.Windows.Forms.PictureBox
    Friend WithEvents picdevices As System.Windows.Forms.PictureBox
    Friend WithEvents btnAddUser As System.Windows.Forms.Button
    Friend WithEvents mtbNewUserPass As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mtbNewUserName As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents btnCurrentUser As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents tcUsers As System.Windows.Forms.TabControl
    Friend WithEvents buttonsPanel As System.Windows.Forms.Panel
    Friend WithEvents btnBack3 As System.Windows.Forms.Button
    Friend WithEvents btnBack4 As System.Windows.Forms.Button
    Friend WithEvents btnBack5 As System.Windows.Forms.Button
    Friend WithEvents btnBack6 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents MaskedTextBox5 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBox6 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents MaskedTextBox7 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents MaskedTextBox8 As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents gbDeviceAddEditDelete As System.Windows.Forms.GroupBox
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents gbDeviceDetails As System.Windows.Forms.GroupBox
    Friend WithEvents cbStatus As System.Windows.Forms.ComboBox
    Friend WithEvents labStatus As System.Windows.Forms.Label
    Friend WithEvents cbAttToCU As System.Windows.Forms.ComboBox
    Friend WithEvents cbDeviceType As System.Windows.Forms.ComboBox
    Friend WithEvents mtbLocDesc As System.Windows.Forms.MaskedTextBox
    Friend WithEvents mtbDeviceName As System.Windows.Forms.MaskedTextBox
    Friend WithEvents labAttToCU As System.Windows.Forms.Label
    Friend WithEvents labDevType As System.Windows.Forms.Label
    Friend WithEvents labLocDesc As System.Windows.Forms.Label
    Friend WithEvents labDeviceName As System.Windows.Forms.Label
    Friend WithEvents GroupBox10 As System.Windows.Forms.GroupBox
    Friend WithEvents btnDeleteSelected As System.Windows.Forms.Button
    Friend WithEvents tvSelectDeviceToEdit As System.Windows.Forms.TreeView
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents btnAddNew As System.Windows.Forms.Button
    Friend WithEvents mtbSearch As System.Windows.Forms.MaskedTextBox
    Friend WithEvents gbCUDetails As System.Windows.Forms.GroupBox
    Friend WithEvents cbCUStatus As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents mtbCUName As System.Windows.Forms.MaskedTextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents btnAddDevice As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents lblusername2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents lblfullname As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtusername As System.Windows.Forms.MaskedTextBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents lbluserID As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents cmdsearch As System.Windows.Forms.Button
    Friend WithEvents lblemailaddress As System.Windows.Forms.Label
    Friend WithEvents lblusernameDelete As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents cmddelete As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtusernameDelete As System.Windows.Forms.MaskedTextBox
    Friend WithEvents lblcurrentuUser As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtfullName As System.Windows.Forms.TextBox

End Class
