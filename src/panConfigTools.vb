''' <summary>
''' The ConfigTools panel introduces the user to Adding and deleting users , as well as adding, editing and deleting devices and control units.
''' </summary>
''' <remarks></remarks>
Public Class panConfigTools

    ''' <summary>
    ''' Calls populateTCUsers, then the no-argument prepareGbDeviceAddEditDelete, which rebuilds the
    ''' device tree from the shared lists and clears the device fields.
    ''' </summary>
    Public Sub prepare()
        populateTCUsers()
        prepareGbDeviceAddEditDelete()

    End Sub

    ''' <summary>
    ''' Overload on the prepareGbDeviceAddEditDelete builds the Tree, ready to search the tree
    ''' </summary>
    ''' <param name="cu">ControlUnit</param>
    ''' <param name="d">Device</param>
    ''' <remarks></remarks>
    Public Sub prepareGbDeviceAddEditDelete(ByVal cu As ControlUnit, ByVal d As Device)
        ' Rebuilds the tree and reselects the node for the given control unit or device, so an
        ' edit or add shows at once. The branch taken depends on the node selected before the
        ' rebuild: a device node, whose parent tag is not "-1", selects the device under cu; a
        ' control unit node selects cu itself and ignores d.
        tvSelectDeviceToEdit.Focus()
        Dim row As ControlUnit
        Dim row2 As ControlUnit
        ' Control unit nodes hang directly under the root, whose tag is "-1". So a parent tag
        ' other than "-1" marks the current selection as a device node.
        If tvSelectDeviceToEdit.SelectedNode.Parent.Tag.ToString.CompareTo("-1") <> 0 Then
            Dim topnode As TreeNode
            Dim innernode As TreeNode
            'locate the element...
            Call populateTreeView(tvSelectDeviceToEdit)
            ' Both detail boxes are hidden after the rebuild. Setting SelectedNode below raises
            ' AfterSelect, which shows the box that matches the node again.
            gbDeviceDetails.Visible = False
            gbCUDetails.Visible = False
            For Each topnode In tvSelectDeviceToEdit.Nodes(0).Nodes
                ' Tags hold numeric IDs and are compared here against getID() by value, so the
                ' unit's ID must match the tag set in populateTreeView.
                If (topnode.Tag = cu.getID()) Then
                    For Each innernode In topnode.Nodes
                        If innernode.Tag = d.getID() Then
                            ' No Exit For follows, so if two device nodes under the unit carry the
                            ' same ID, the last one ends up selected.
                            tvSelectDeviceToEdit.SelectedNode = innernode
                        End If
                    Next
                End If
            Next
            ' These fields are written after the selection, so they end up with d's values
            ' whatever AfterSelect filled in.
            mtbDeviceName.Text = d.getName()
            mtbLocDesc.Text = d.getLocationDescription()
            ' The search box gets this prompt text back. btnSearch compares the box text exactly,
            ' so the prompt matches no name unless a unit or device is called this.
            mtbSearch.Text = "Search for device name"
            cbAttToCU.Items.Clear()
            For Each row2 In ControlUnitList.controlUnitsBindingList
                cbAttToCU.Items.Add(row2.getName())
            Next
            ' The combo is filled in binding-list order and indexed by the unit's ID, so a unit
            ' with ID 2 must sit third in controlUnitsBindingList. Status and type are likewise
            ' used directly as combo indices.
            cbAttToCU.SelectedIndex = cu.getID()
            cbStatus.SelectedIndex = d.getStatus()
            cbDeviceType.SelectedIndex = d.getDevType()
        Else
            Dim topnode As TreeNode
            Call populateTreeView(tvSelectDeviceToEdit)
            gbDeviceDetails.Visible = False
            gbCUDetails.Visible = False
            ' Control unit branch: only the top-level nodes are searched, and the matching one is
            ' selected.
            For Each topnode In tvSelectDeviceToEdit.Nodes(0).Nodes
                If (topnode.Tag = cu.getID()) Then
                    tvSelectDeviceToEdit.SelectedNode = topnode
                End If
            Next
            mtbSearch.Text = "Search for device name"
            cbAttToCU.Items.Clear()
            For Each row In ControlUnitList.controlUnitsBindingList
                cbAttToCU.Items.Add(row.getName())
            Next
            ' Only the control unit fields are refreshed here. The device fields keep whatever
            ' they held before.
            mtbCUName.Text = cu.getName()
            cbCUStatus.SelectedIndex = cu.getStatus()
        End If

    End Sub
    ''' <summary>
    ''' Puts the device panel into its blank starting state: fresh tree, detail boxes hidden, text
    ''' cleared and combos reset. It is called after adds and deletes that leave no node to
    ''' reselect.
    ''' </summary>
    Public Sub prepareGbDeviceAddEditDelete()

        Dim row As ControlUnit
        Call populateTreeView(tvSelectDeviceToEdit)
        gbDeviceDetails.Visible = False
        gbCUDetails.Visible = False
        mtbDeviceName.Text = ""
        mtbLocDesc.Text = ""
        mtbSearch.Text = "Search for device name"
        ' The attach-to combo is rebuilt from the current control unit list, so units added or
        ' deleted since the last call appear or vanish here.
        cbAttToCU.Items.Clear()
        For Each row In ControlUnitList.controlUnitsBindingList
            cbAttToCU.Items.Add(row.getName())
        Next
        ' The first control unit is chosen when there is one. Status and type reset to their
        ' first items.
        If cbAttToCU.Items.Count > 0 Then cbAttToCU.SelectedIndex = 0
        cbStatus.SelectedIndex = 0
        cbDeviceType.SelectedIndex = 0
    End Sub


    Public Sub populateTCUsers()

    End Sub

    ''' <summary>
    ''' Builds three levels: a root "All Devices" tagged "-1", one node per control unit tagged with
    ''' its ID, and one node per attached device tagged with the device ID. Other handlers tell the
    ''' levels apart by the root's text and by whether a node's parent tag is "-1".
    ''' </summary>
    Private Sub populateTreeView(ByRef tv As TreeView)
        'fill the treeview...
        tv.Nodes.Clear()
        Dim row As ControlUnit
        Dim r As Device
        Dim x As TreeNode = tv.Nodes.Add("All Devices")
        ' The root tag is the string "-1". Unit and device tags are the values getID() returns, so
        ' checks elsewhere call ToString before comparing.
        x.Tag = "-1"
        Dim n As TreeNode

        For Each row In ControlUnitList.controlUnitsBindingList
            ' Each unit is added under the root, Nodes(0), not at the top level. Only the root is
            ' ever a top-level node.
            x = tv.Nodes(0).Nodes.Add(row.getName())
            'assign tag with ControlUnit ID...
            x.Tag = row.getID()
            For Each r In row.attachedDeviceBindingList
                'add to sub-nodes of x.
                n = x.Nodes.Add(r.getName())
                n.Tag = r.getID()
            Next
        Next
        If n IsNot Nothing Then
            n.Tag = r.getID().ToString
        End If
        Dim node As TreeNode
        ' tv.Nodes holds only the root, so only the root is expanded. Control units show, but
        ' their devices stay collapsed until opened.
        For Each node In tv.Nodes
            node.Expand()

        Next

    End Sub
    Private Sub picusers_Click(ByVal sender As Object, ByVal e As EventArgs) Handles picusers.Click
        setSinglePanelVisible(tcUsers)
    End Sub
    Private Sub picdevices_Click(ByVal sender As Object, ByVal e As EventArgs) Handles picdevices.Click
        setSinglePanelVisible(gbDeviceAddEditDelete)
    End Sub
    Private Sub picsearch_Click(ByVal sender As Object, ByVal e As EventArgs)

    End Sub

    Private Sub btnBack_Click(ByVal sender As Object, ByVal e As EventArgs)
        setSinglePanelVisible(buttonsPanel)

    End Sub


    ''' <summary>
    ''' Hides the button panel, the device panel and the user tab control, then shows c. Passing any
    ''' other control leaves all three hidden and c visible alongside them.
    ''' </summary>
    Public Sub setSinglePanelVisible(ByRef c As Control)
        buttonsPanel.Visible = False
        gbDeviceAddEditDelete.Visible = False
        tcUsers.Visible = False
        c.Visible = True
    End Sub
    ''' <summary>
    ''' When the user chooses to switch to this panel from another control unit
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub onSwitchToOtherPanel() Handles Me.VisibleChanged
        setSinglePanelVisible(buttonsPanel)
    End Sub
    Private Sub btnBack2_Click(ByVal sender As Object, ByVal e As EventArgs)
        setSinglePanelVisible(buttonsPanel)
    End Sub

    'Adds a new device to the database and to the SELECTED control unit
    Private Sub btnAddDevice_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAddDevice.Click

        'new device object
        Try
            ' The new device uses Device's default constructor. Its name and details are edited
            ' later through the key handlers.
            Dim d As New Device()

            If tvSelectDeviceToEdit.SelectedNode Is Nothing Then
                ' The dialog offers only OK, so the Yes comparison never succeeds. The call only
                ' informs the user, and the same holds for every MessageBox check in this class.
                If MessageBox.Show("A control unit must be selected before adding a device.", "Close", MessageBoxButtons.OK, MessageBoxIcon.Information) = System.Windows.Forms.DialogResult.Yes Then
                End If
            Else

                ' Adding needs a control unit. A selected device node resolves to its owning unit,
                ' a unit node is used as is, and the root is refused.
                If tvSelectDeviceToEdit.SelectedNode.Text.ToString.CompareTo("All Devices") <> 0 Then
                    Dim cunit As ControlUnit
                    Dim dev As Device
                    If tvSelectDeviceToEdit.SelectedNode.Parent.Tag.ToString.CompareTo("-1") <> 0 Then
                        ' The node tag is used as a position in deviceBindingList, so this relies
                        ' on a device's ID equalling its index. The owning unit comes from the
                        ' database lookup by device ID.
                        dev = DevicesList.deviceBindingList(tvSelectDeviceToEdit.SelectedNode.Tag)
                        cunit = DataBase.getControlUnitForDevice(dev.getID())

                        ' A unit holds at most 16 devices: a count of 15 allows the add, giving
                        ' 16, while a count of 16 refuses it. The limit rests on the stored
                        ' attached count, not on counting the tree nodes.
                        If cunit.getAttachedDeviceCount() < 16 Then
                            ' The wait cursor covers the database write and is reset straight
                            ' after it. The Catch block also resets it if addDevice throws.
                            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                            DevicesList.addDevice(d, cunit)
                            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                            ' Runs with the old selection still in place, so the branch chosen
                            ' inside depends on whether a device or a unit node was selected. The
                            ' new device is only reselected if the selection was a device node.
                            prepareGbDeviceAddEditDelete(cunit, d)

                            If MessageBox.Show("Device was added to the system.", "Close", MessageBoxButtons.OK, MessageBoxIcon.Information) = System.Windows.Forms.DialogResult.Yes Then
                            End If
                        Else
                            If MessageBox.Show("That Control Unit has reached maximum capacity, please select another or install a new control unit.", "Close", MessageBoxButtons.OK, MessageBoxIcon.Information) = System.Windows.Forms.DialogResult.Yes Then
                            End If
                        End If
                    Else
                        ' The unit node tag is used as a position in controlUnitsBindingList, so
                        ' this relies on a unit's ID equalling its index.
                        cunit = ControlUnitList.controlUnitsBindingList(tvSelectDeviceToEdit.SelectedNode.Tag)
                        If cunit.getAttachedDeviceCount() < 16 Then
                            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
                            DevicesList.addDevice(d, cunit)
                            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                            prepareGbDeviceAddEditDelete(cunit, d)
                            If MessageBox.Show("Device was added to the system.", "Close", MessageBoxButtons.OK, MessageBoxIcon.Information) = System.Windows.Forms.DialogResult.Yes Then
                            End If
                        Else

                            'the control unit is full
                            If MessageBox.Show("That Control Unit has reached maximum capacity, please select another or install a new control unit.", "Close", MessageBoxButtons.OK, MessageBoxIcon.Information) = System.Windows.Forms.DialogResult.Yes Then
                            End If
                        End If
                    End If
                Else
                    If MessageBox.Show("A control unit must be selected before adding a device.", "Close", MessageBoxButtons.OK, MessageBoxIcon.Information) = System.Windows.Forms.DialogResult.Yes Then
                    End If
                End If
            End If
        Catch ex As Exception
            ' Failures are written to the console and shown to the user.
            Console.WriteLine("Error adding device. " & ex.Message)
            ' Resets the cursor here because the normal reset after addDevice is skipped when an
            ' exception is thrown.
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
            MsgBox("Error adding device. " & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Fills only the name, location and type fields from d. Status and the attached unit are left
    ''' as they were.
    ''' </summary>
    Public Sub populateTCDevices(ByVal d As Device)

        mtbDeviceName.Text = d.getName()
        mtbLocDesc.Text = d.getLocationDescription()

        cbDeviceType.SelectedIndex = d.getDevType()

    End Sub

    Private Sub btnBack6_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBack6.Click
        setSinglePanelVisible(buttonsPanel)

    End Sub

    Private Sub btnBack5_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBack5.Click
        setSinglePanelVisible(buttonsPanel)

    End Sub

    Private Sub btnBack4_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBack4.Click
        setSinglePanelVisible(buttonsPanel)

    End Sub

    Private Sub btnBack3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnBack3.Click
        setSinglePanelVisible(buttonsPanel)

    End Sub

    Private Sub btnSystemOverviewBack_Click(ByVal sender As Object, ByVal e As EventArgs)
        setSinglePanelVisible(buttonsPanel)

    End Sub

    'Whenever a node is selected from the treeview.
    Private Sub tvSelectDeviceToEdit_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvSelectDeviceToEdit.AfterSelect
        ' Shows the detail box for the kind of node picked. A device node fills the device fields
        ' and selects its owning unit and its status and type by index. A unit node fills the unit
        ' fields. The root hides both boxes.
        Dim dev As Device
        Dim cunit As ControlUnit

        If e.Node.Text.ToString.CompareTo("All Devices") <> 0 Then
            If e.Node.Parent.Tag.ToString.CompareTo("-1") <> 0 Then
                dev = DevicesList.deviceBindingList(e.Node.Tag)
                gbCUDetails.Visible = False
                gbDeviceDetails.Visible = True
                mtbDeviceName.Text = dev.getName()
                mtbLocDesc.Text = dev.getLocationDescription()
                ' The owning unit comes from the database, not from the tree parent. Its ID is
                ' then used as the combo index, as in prepareGbDeviceAddEditDelete.
                cunit = DataBase.getControlUnitForDevice(dev.getID())
                cbAttToCU.SelectedIndex = cunit.getID()
                cbStatus.SelectedIndex = dev.getStatus()
                cbDeviceType.SelectedIndex = dev.getDevType()

            Else
                ' The unit node tag indexes controlUnitsBindingList directly, the same
                ' ID-equals-position rule used when adding.
                cunit = ControlUnitList.controlUnitsBindingList(e.Node.Tag)
                gbDeviceDetails.Visible = False
                gbCUDetails.Visible = True
                mtbCUName.Text = cunit.getName()
                cbCUStatus.SelectedIndex = cunit.getStatus()

            End If
        Else
            gbDeviceDetails.Visible = False
            gbCUDetails.Visible = False
        End If
    End Sub

    Private Sub btnBack_Click_1(ByVal sender As Object, ByVal e As EventArgs) Handles btnBack.Click
        setSinglePanelVisible(buttonsPanel)

    End Sub
    'Add new button on Device add edit delete panel 
    Private Sub btnAddNew_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAddNew.Click
        Try

            ' The new control unit is built with ControlUnit's default constructor, so its name
            ' and status are edited afterwards through the unit fields.
            Dim cu As New ControlUnit()
            ControlUnitList.addControlUnit(cu)
            If MessageBox.Show("New default control unit was added to the system.", "Close", MessageBoxButtons.OK, MessageBoxIcon.Information) = System.Windows.Forms.DialogResult.Yes Then
            End If
        Catch ex As Exception
            ' A failure here is only written to the console, with no message to the user. The
            ' panel below is rebuilt either way.
            Console.WriteLine("Error adding controlUnit. " & ex.Message)
        End Try
        Call prepareGbDeviceAddEditDelete()
    End Sub
    'Delete Selected button on Device add edit delete panel 
    Private Sub btnDeleteSelected_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnDeleteSelected.Click
        Dim cu As ControlUnit
        Dim cud As ControlUnit_Devices


        ' Nothing is deleted when there is no selection or the root is selected. In that case both
        ' detail boxes are just hidden.
        If tvSelectDeviceToEdit.SelectedNode IsNot Nothing AndAlso tvSelectDeviceToEdit.SelectedNode.Text.ToString.CompareTo("All Devices") <> 0 Then
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            If tvSelectDeviceToEdit.SelectedNode.Parent.Tag.ToString.CompareTo("-1") <> 0 Then
                Dim dev As Device = DevicesList.deviceBindingList(tvSelectDeviceToEdit.SelectedNode.Tag)

                ' The owning unit and the link record are fetched by the device ID before the
                ' device is deleted, since both lookups go through that ID.
                cu = DataBase.getControlUnitForDevice(dev.getID())
                cud = DataBase.getControlUnits_DevicesForDevice(dev.getID())

                Me.gbDeviceDetails.Visible = False
                Me.gbCUDetails.Visible = False

                ' The device and its unit link are removed, and the unit's stored count is then
                ' lowered by one. A count of 5 is saved as 4, which frees a slot under the
                ' 16-device limit in btnAddDevice_Click.
                DevicesList.deleteDevice(dev)
                ControlUnits_DevicesList.deleteControlUnit_Devices(cud)

                Dim currentcount As Integer = cu.getAttachedDeviceCount()
                currentcount = currentcount - 1
                cu.setAttachedDeviceCount(currentcount)
                ControlUnitList.updateControlUnit(cu)

                If MessageBox.Show("selected Device was removed from the system.", "Close", MessageBoxButtons.OK, MessageBoxIcon.Information) = System.Windows.Forms.DialogResult.Yes Then
                End If
                ' The tree is rebuilt with no selection, since the deleted node no longer exists.
                prepareGbDeviceAddEditDelete()
            Else
                ' Unit branch: each device in the unit's attached list is deleted with its link
                ' record, and then the unit. The attached count is not adjusted because the unit
                ' itself goes.
                Dim cunit As ControlUnit = ControlUnitList.controlUnitsBindingList(tvSelectDeviceToEdit.SelectedNode.Tag)

                ' Every attached device, and its link to the unit, is removed before the control
                ' unit itself.
                For Each dev As Device In cunit.attachedDeviceBindingList
                    DevicesList.deleteDevice(dev)
                    ControlUnits_DevicesList.deleteControlUnit_Devices(DataBase.getControlUnits_DevicesForDevice(dev.getID()))
                Next
                ControlUnitList.deleteControlUnit(cunit)
                prepareGbDeviceAddEditDelete()
                Me.gbDeviceDetails.Visible = False
                Me.gbCUDetails.Visible = False
                If MessageBox.Show("selected Control Unit was removed from the system.", "Close", MessageBoxButtons.OK, MessageBoxIcon.Information) = System.Windows.Forms.DialogResult.Yes Then
                End If
            End If

        Else
            Me.gbDeviceDetails.Visible = False
            Me.gbCUDetails.Visible = False
        End If
        ' One cursor reset covers both branches and the no-selection case.
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
    End Sub
    'on key press --> update device in database.
    Private Sub mtbDeviceName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles mtbDeviceName.KeyPress

        ' Keys.Return and Keys.Enter share the same key code, so either test matches the Enter
        ' key. Only then is the typed name saved.
        If e.KeyChar = ChrW(Keys.Return) Or e.KeyChar = Chr(Keys.Enter) And mtbDeviceName.Text IsNot Nothing Then
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            tvSelectDeviceToEdit.Focus()
            Dim cunit As ControlUnit
            ' The edit applies to the device whose node is selected, looked up by using its tag as
            ' a position in deviceBindingList.
            Dim dev As Device = DevicesList.deviceBindingList(tvSelectDeviceToEdit.SelectedNode.Tag)

            mtbDeviceName.Focus()
            ' The name is set on the object in the list, written through updateDevice, and then
            ' the tree is rebuilt so the node shows the new name and stays selected.
            dev.setName(mtbDeviceName.Text)

            DevicesList.updateDevice(dev)
            cunit = DataBase.getControlUnitForDevice(dev.getID())
            prepareGbDeviceAddEditDelete(cunit, dev)

            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default

        End If
    End Sub
    'on key press --> update device in database.
    Private Sub mtbLocDesc_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles mtbLocDesc.KeyPress
        ' Same flow as the name handler: Enter saves the location description of the selected
        ' device, then the tree is rebuilt and the device reselected.
        If e.KeyChar = ChrW(Keys.Return) Or e.KeyChar = Chr(Keys.Enter) And mtbLocDesc.Text IsNot Nothing Then
            tvSelectDeviceToEdit.Focus()
            Dim cunit As ControlUnit
            Dim dev As Device = DevicesList.deviceBindingList(tvSelectDeviceToEdit.SelectedNode.Tag)
            mtbLocDesc.Focus()
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            dev.setLocationDescription(mtbLocDesc.Text)
            DevicesList.updateDevice(dev)
            cunit = DataBase.getControlUnitForDevice(dev.getID())
            prepareGbDeviceAddEditDelete(cunit, dev)
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End If
    End Sub
    'on key press --> update device in database.
    Private Sub cbStatus_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbStatus.KeyPress
        ' Pressing Enter with a status chosen saves the combo index as the device status.
        ' AfterSelect and prepareGbDeviceAddEditDelete read it back as an index, so the item order
        ' must match the status values.
        If (e.KeyChar = ChrW(Keys.Return) Or e.KeyChar = Chr(Keys.Enter)) And cbStatus.SelectedIndex > -1 Then
            tvSelectDeviceToEdit.Focus()
            Dim cunit As ControlUnit
            Dim dev As Device = DevicesList.deviceBindingList(tvSelectDeviceToEdit.SelectedNode.Tag)
            cbStatus.Focus()
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            dev.setStatus(cbStatus.SelectedIndex)
            DevicesList.updateDevice(dev)
            cunit = DataBase.getControlUnitForDevice(dev.getID())
            prepareGbDeviceAddEditDelete(cunit, dev)
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End If
    End Sub
    'on key press --> update device in database.
    Private Sub cbDeviceType_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbDeviceType.KeyPress
        ' The type combo index is stored as the device type, under the same index rule as status.
        If (e.KeyChar = ChrW(Keys.Return) Or e.KeyChar = Chr(Keys.Enter)) And cbDeviceType.SelectedIndex > -1 Then
            tvSelectDeviceToEdit.Focus()
            Dim cunit As ControlUnit
            Dim dev As Device = DevicesList.deviceBindingList(tvSelectDeviceToEdit.SelectedNode.Tag)
            cbDeviceType.Focus()
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            dev.setType(cbDeviceType.SelectedIndex)
            DevicesList.updateDevice(dev)
            cunit = DataBase.getControlUnitForDevice(dev.getID())
            prepareGbDeviceAddEditDelete(cunit, dev)
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End If

    End Sub
    ''' <summary>
    ''' Saves a new name for the selected control unit. A blank Device is passed because a unit node
    ''' leads prepareGbDeviceAddEditDelete into its unit branch, which never reads the device.
    ''' </summary>
    Private Sub mtbCUName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles mtbCUName.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Or e.KeyChar = Chr(Keys.Enter) Then
            tvSelectDeviceToEdit.Focus()
            Dim cu As ControlUnit = ControlUnitList.controlUnitsBindingList(tvSelectDeviceToEdit.SelectedNode.Tag)
            mtbCUName.Focus()
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            cu.setName(mtbCUName.Text)
            ControlUnitList.updateControlUnit(cu)
            prepareGbDeviceAddEditDelete(cu, New Device)
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End If

    End Sub
    Private Sub cbCUStatus_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cbCUStatus.KeyPress
        ' Saves the status index for the selected control unit, then rebuilds the tree and
        ' reselects the unit in the same way as the name handler.
        If (e.KeyChar = ChrW(Keys.Return) Or e.KeyChar = Chr(Keys.Enter)) And cbCUStatus.SelectedIndex > -1 Then
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
            tvSelectDeviceToEdit.Focus()
            Dim cu As ControlUnit = ControlUnitList.controlUnitsBindingList(tvSelectDeviceToEdit.SelectedNode.Tag)
            cbCUStatus.Focus()
            cu.setStatus(cbCUStatus.SelectedIndex)
            ControlUnitList.updateControlUnit(cu)
            prepareGbDeviceAddEditDelete(cu, New Device())
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End If

    End Sub

    Private Sub btnAddUser_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnAddUser.Click
        Dim ul As New User()
        ' An empty user name falls back to a fixed default. A user is added only with a password.
        If mtbNewUserName.Text = "" Then
            ul.setUsername("default user name")
        Else
            ul.setUsername(mtbNewUserName.Text)
        End If
        If mtbNewUserPass.Text = "" Then
            MsgBox("Please enter a password for the new user.")
            Exit Sub
        Else
            ul.setPassword(mtbNewUserPass.Text)
        End If
        ' The full name is stored as typed, even when empty. Only the password is required.
        ul.setFullname(txtfullName.Text)
        ' The entry fields are not cleared afterwards, so a second click adds another user with
        ' the same values.
        UsersList.addUser(ul)
        If MessageBox.Show("User was added to the system.", "Close", MessageBoxButtons.OK, MessageBoxIcon.Information) = System.Windows.Forms.DialogResult.Yes Then

        End If
    End Sub

    Private Sub btnSearchUser_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmdsearch.Click
        ' count starts at 0. Every user is checked with no early exit, so with duplicate names the
        ' labels end up showing the last match.
        Dim count As Integer, userID As Integer, userName As String, found As Boolean = False

        Do While count < UsersList.getUserBindingListCount()

            userID = UsersList.getUser(count).getID
            userName = UsersList.getUser(count).getUsername
            If txtusernameDelete.Text = userName Then
                found = True
                ' The ID label filled here is what cmddelete_Click later reads, so a search must
                ' succeed before a delete.
                lbluserID.Text = userID
                lblusernameDelete.Text = userName
            End If
            count = count + 1

        Loop

        If found = False Then

            MsgBox("User not found")
            txtusernameDelete.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Looks up a user by exact, case-sensitive user name and shows the name and full name. Like
    ''' the delete search it scans the whole list, so the last match wins.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button2.Click
        Dim username As String, count As Integer, found As Boolean = False

        Do While count < UsersList.getUserBindingListCount()

            username = UsersList.getUser(count).getUsername
            If txtusername.Text = username Then
                found = True
                lblusername2.Text = UsersList.getUser(count).getUsername
                lblfullname.Text = UsersList.getUser(count).getFullname
                txtusername.Text = username
            End If
            count = count + 1

        Loop

        If found = False Then

            MsgBox("User not found")
            txtusername.Focus()
        End If

    End Sub

    Private Sub cmddelete_Click(ByVal sender As Object, ByVal e As EventArgs) Handles cmddelete.Click
        Dim username As String, userID As Integer, user As User

        username = lblusernameDelete.Text
        ' A successful search must have run first, as it fills the ID label. The searches call
        ' getUser with a list position, so passing the ID here relies on it equalling that
        ' position.
        If lbluserID.Text = "" Then
            MsgBox("User not found")
            Exit Sub
        End If
        ' The label text is converted implicitly to an Integer. The label is only written by the
        ' search, so it holds a numeric ID here.
        userID = lbluserID.Text
        user = UsersList.getUser(userID)
        UsersList.deleteUser(user)
        MsgBox("The User: " & username & ", Has been Deleted")
        ' Clearing the box and labels means the next delete needs a new successful search, because
        ' the empty ID label is rejected above.
        txtusernameDelete.Text = ""
        lbluserID.Text = ""
        lblusernameDelete.Text = ""

    End Sub

    Private Sub btnCurrentUser_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCurrentUser.Click
        ' Reads the user name box of the login panel on the menu form's default instance, so it
        ' shows whatever text that box holds now.
        lblcurrentuUser.Text = My.Forms.frmmenu.PanLogin1.txtusername.Text
    End Sub
    Private Sub btnSearch_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnSearch.Click
        Dim cu As ControlUnit
        Dim d As Device

        ' The control units under the root, then their devices, are matched. The first exact,
        ' case-sensitive match is selected and the search stops. Selecting raises AfterSelect,
        ' which fills the details panel.
        For Each n As TreeNode In Me.tvSelectDeviceToEdit.Nodes(0).Nodes
            ' Unit nodes are looked up by their tag through getControlUnit. A Nothing result skips
            ' the name test, but the unit's devices are still searched.
            cu = ControlUnitList.getControlUnit(n.Tag)
            If Not cu Is Nothing Then
                If mtbSearch.Text = cu.getName() Then
                    Me.tvSelectDeviceToEdit.SelectedNode = n
                    Exit Sub
                End If
            End If
            For Each subNode As TreeNode In n.Nodes
                ' Device nodes are resolved through DevicesList.getDevice by tag and matched
                ' against the device name, under the same skip-on-Nothing rule.
                d = DevicesList.getDevice(subNode.Tag)
                If d IsNot Nothing Then
                    If mtbSearch.Text = d.getName() Then
                        Me.tvSelectDeviceToEdit.SelectedNode = subNode
                        Exit Sub
                    End If
                End If
            Next
        Next
        ' This message shows when neither a control unit name nor a device name matched.
        MsgBox("Device not found")
    End Sub

End Class
