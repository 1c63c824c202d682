''' <summary>
''' Drives panConfigTools on Ui.Menu through its user, control unit and device functions, checking
''' the panel's controls and the lists UsersList, ControlUnitList and DevicesList. Each helper fills
''' fields or selects a tree node, clicks a button and returns what Ui.Answering gives, so a test
''' can assert on the message text. The device tree has one root at Nodes(0). Its children are unit
''' nodes tagged with the unit ID, and each of those holds device nodes tagged with the device ID.
''' No test removes what it adds, so new items are found by ID or as a list's last entry.
''' </summary>
Public Class ConfigToolsTests

    Private Shared ReadOnly Property panel As panConfigTools
        Get
            Return Ui.Menu.PanConfigTools1
        End Get
    End Property

    ''' <summary>
    ''' Every test calls this first, since the button click is what brings the panel up.
    ''' </summary>
    Private Shared Sub open()
        Ui.Menu.btnConfigurationTools.PerformClick()
    End Sub

    ''' <summary>
    ''' The returned strings hold the message the tests check; with an empty password the user is
    ''' refused.
    ''' </summary>
    Private Shared Function addUser(ByVal username As String, ByVal password As String, ByVal fullName As String) As List(Of String)
        panel.mtbNewUserName.Text = username
        panel.mtbNewUserPass.Text = password
        panel.txtfullName.Text = fullName
        Return Ui.Answering(Sub() Ui.Click(panel.btnAddUser))
    End Function

    ''' <summary>
    ''' Matches a child of the root whose Tag, read as an Integer, equals the unit's ID; First
    ''' throws InvalidOperationException when no such node exists.
    ''' </summary>
    Private Shared Function unitNode(ByVal cu As ControlUnit) As TreeNode
        Return panel.tvSelectDeviceToEdit.Nodes(0).Nodes.Cast(Of TreeNode)().First(Function(n) CInt(n.Tag) = cu.getID())
    End Function

    ''' <summary>
    ''' ToList copies the device IDs as they stand, so later tree changes do not alter a list
    ''' already returned.
    ''' </summary>
    Private Shared Function deviceNodes(ByVal cu As ControlUnit) As IEnumerable(Of Integer)
        Return unitNode(cu).Nodes.Cast(Of TreeNode)().Select(Function(n) CInt(n.Tag)).ToList()
    End Function

    ''' <summary>
    ''' Takes the last entry of controlUnitsBindingList as the new unit, so this holds only while
    ''' btnAddNew appends there.
    ''' </summary>
    Private Shared Function newUnit() As ControlUnit
        Assert.Contains("New default control unit was added to the system.", Ui.Answering(Sub() Ui.Click(panel.btnAddNew)))
        Return ControlUnitList.controlUnitsBindingList.Last()
    End Function

    ''' <summary>
    ''' The unit node is selected before the click; AddedDeviceShowsUnderItsUnit then finds the
    ''' device under that node.
    ''' </summary>
    Private Shared Function addDevice(ByVal cu As ControlUnit) As List(Of String)
        panel.tvSelectDeviceToEdit.SelectedNode = unitNode(cu)
        Return Ui.Answering(Sub() Ui.Click(panel.btnAddDevice))
    End Function

    ''' <summary>
    ''' Fetches whatever unit the list holds with that ID now, rather than a stored object.
    ''' </summary>
    Private Shared Function unit(ByVal id As Integer) As ControlUnit
        Return ControlUnitList.controlUnitsBindingList.First(Function(c) c.getID() = id)
    End Function

    <Fact>
    Public Sub AddedUserIsFoundWithItsFullNameAndCanLogIn()
        Ui.Run(Sub()
                   open()
                   Assert.Contains("User was added to the system.", addUser("ida", "pw-ida", "Ida Inspector"))
                   ' An empty password brings the password prompt, and the next line confirms no
                   ' user named nopass was stored.
                   Assert.Contains("Please enter a password for the new user.", addUser("nopass", "", "No Password"))
                   Assert.DoesNotContain(UsersList.usersBindingList, Function(u) u.getUsername() = "nopass")

                   panel.txtusername.Text = "ida"
                   Ui.Click(panel.Button2)
                   Assert.Equal("ida", panel.lblusername2.Text)
                   Assert.Equal("Ida Inspector", panel.lblfullname.Text)

                   panel.txtusername.Text = "nobody"
                   Assert.Contains("User not found", Ui.Answering(Sub() Ui.Click(panel.Button2)))

                   ' A new frmmenu gives a fresh panLogin, whose logIn compares both username and
                   ' password against UsersList.usersBindingList.
                   Dim f As New frmmenu()
                   f.Show()
                   f.PanLogin1.txtusername.Text = "ida"
                   f.PanLogin1.txtpassword.Text = "pw-ida"
                   Assert.True(f.PanLogin1.logIn())
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub DeletedUserLeavesTheOthersWithIdsAtTheirPositions()
        Ui.Run(Sub()
                   open()
                   addUser("gone", "x", "To Delete")
                   addUser("stays", "y", "Stays On")

                   panel.txtusernameDelete.Text = "gone"
                   Ui.Click(panel.cmdsearch)
                   Assert.Equal("gone", panel.lblusernameDelete.Text)
                   Assert.Contains("The User: gone, Has been Deleted", Ui.Answering(Sub() Ui.Click(panel.cmddelete)))

                   Dim users As List(Of User) = UsersList.usersBindingList.ToList()
                   Assert.DoesNotContain(users, Function(u) u.getUsername() = "gone")
                   Assert.Contains(users, Function(u) u.getUsername() = "stays" And u.getFullname() = "Stays On")
                   ' IDs must equal positions after the delete: with users at IDs 0, 1 and 2,
                   ' removing ID 1 must leave IDs 0 and 1.
                   For i As Integer = 0 To users.Count - 1
                       Assert.Equal(i, users(i).getID())
                   Next
                   ' The deleted name is still in txtusernameDelete, so a second delete finds
                   ' nobody.
                   Assert.Contains("User not found", Ui.Answering(Sub() Ui.Click(panel.cmddelete)))
               End Sub)
    End Sub

    <Fact>
    Public Sub AddedDeviceShowsUnderItsUnit()
        Ui.Run(Sub()
                   open()
                   Dim cu As ControlUnit = newUnit()
                   Assert.Contains("Device was added to the system.", addDevice(cu))
                   Dim d As Device = DevicesList.deviceBindingList.Last()
                   Assert.Contains(d.getID(), deviceNodes(cu))
                   ' A unit from newUnit starts empty, so one add gives a count of 1.
                   Assert.Equal(1, unit(cu.getID()).getAttachedDeviceCount())
               End Sub)
    End Sub

    <Fact>
    Public Sub UnitHoldingSixteenDevicesTakesNoMore()
        Ui.Run(Sub()
                   open()
                   Dim cu As ControlUnit = newUnit()
                   For i As Integer = 1 To 16
                       addDevice(unit(cu.getID()))
                   Next
                   Dim devices As Integer = DevicesList.deviceBindingList.Count
                   ' After sixteen adds, a seventeenth is refused, DevicesList keeps its length
                   ' and the count stays 16.
                   Assert.Contains("That Control Unit has reached maximum capacity, please select another or install a new control unit.", addDevice(unit(cu.getID())))
                   Assert.Equal(devices, DevicesList.deviceBindingList.Count)
                   Assert.Equal(16, unit(cu.getID()).getAttachedDeviceCount())
               End Sub)
    End Sub

    <Fact>
    Public Sub RenamedDeviceAndUnitAreSavedAndFoundBySearch()
        Ui.Run(Sub()
                   open()
                   Dim cu As ControlUnit = newUnit()
                   addDevice(cu)
                   Dim d As Device = DevicesList.deviceBindingList.Last()

                   ' The unit has one device, so Nodes(0) is it; pressing Enter in mtbDeviceName
                   ' saves the name.
                   panel.tvSelectDeviceToEdit.SelectedNode = unitNode(unit(cu.getID())).Nodes(0)
                   panel.mtbDeviceName.Text = "Lobby detector"
                   Ui.PressEnter(panel.mtbDeviceName)
                   Assert.Equal("Lobby detector", DevicesList.getDevice(d.getID()).getName())

                   panel.tvSelectDeviceToEdit.SelectedNode = unitNode(unit(cu.getID()))
                   panel.mtbCUName.Text = "West wing"
                   Ui.PressEnter(panel.mtbCUName)
                   Assert.Equal("West wing", unit(cu.getID()).getName())

                   ' Selecting the root first means the node selected afterwards was chosen by
                   ' btnSearch.
                   panel.tvSelectDeviceToEdit.SelectedNode = panel.tvSelectDeviceToEdit.Nodes(0)
                   panel.mtbSearch.Text = "West wing"
                   Ui.Click(panel.btnSearch)
                   Assert.Equal(cu.getID(), CInt(panel.tvSelectDeviceToEdit.SelectedNode.Tag))
                   Assert.Equal("West wing", panel.tvSelectDeviceToEdit.SelectedNode.Text)

                   panel.mtbSearch.Text = "Lobby detector"
                   Ui.Click(panel.btnSearch)
                   Assert.Equal(d.getID(), CInt(panel.tvSelectDeviceToEdit.SelectedNode.Tag))
                   Assert.Equal("Lobby detector", panel.tvSelectDeviceToEdit.SelectedNode.Text)

                   panel.mtbSearch.Text = "No such thing"
                   Assert.Contains("Device not found", Ui.Answering(Sub() Ui.Click(panel.btnSearch)))
               End Sub)
    End Sub

    <Fact>
    Public Sub DeletedDeviceLeavesTheTreeAndFreesItsSlot()
        Ui.Run(Sub()
                   open()
                   Dim cu As ControlUnit = newUnit()
                   addDevice(cu)
                   addDevice(unit(cu.getID()))
                   Dim d As Device = DevicesList.deviceBindingList.Last()

                   panel.tvSelectDeviceToEdit.SelectedNode = unitNode(unit(cu.getID())).Nodes.Cast(Of TreeNode)().First(Function(n) CInt(n.Tag) = d.getID())
                   Assert.Contains("selected Device was removed from the system.", Ui.Answering(Sub() Ui.Click(panel.btnDeleteSelected)))
                   Assert.DoesNotContain(d.getID(), deviceNodes(unit(cu.getID())))
                   ' d was the second of two devices, so one node and a count of 1 remain.
                   Assert.Single(deviceNodes(unit(cu.getID())))
                   Assert.Equal(1, unit(cu.getID()).getAttachedDeviceCount())
               End Sub)
    End Sub

    <Fact>
    Public Sub DeletedUnitGoesWithItsDevices()
        Ui.Run(Sub()
                   open()
                   Dim cu As ControlUnit = newUnit()
                   addDevice(cu)
                   Dim d As Device = DevicesList.deviceBindingList.Last()
                   Dim units As Integer = ControlUnitList.controlUnitsBindingList.Count

                   panel.tvSelectDeviceToEdit.SelectedNode = unitNode(unit(cu.getID()))
                   Assert.Contains("selected Control Unit was removed from the system.", Ui.Answering(Sub() Ui.Click(panel.btnDeleteSelected)))
                   Assert.Equal(units - 1, ControlUnitList.controlUnitsBindingList.Count)
                   ' The removed unit's device stays in DevicesList with status -1, and the tree
                   ' loses one unit node.
                   Assert.Equal(-1, DevicesList.getDevice(d.getID()).getStatus())
                   Assert.Equal(units - 1, panel.tvSelectDeviceToEdit.Nodes(0).Nodes.Count)

                   Dim a As ControlUnit = newUnit()
                   addDevice(a)
                   Dim b As ControlUnit = newUnit()
                   addDevice(b)
                   Dim bDevice As Integer = DevicesList.deviceBindingList.Last().getID()
                   panel.tvSelectDeviceToEdit.SelectedNode = unitNode(unit(a.getID()))
                   Ui.Answering(Sub() Ui.Click(panel.btnDeleteSelected))
                   ' After deleting a, the unit found by a's former ID must list b's device, so b
                   ' takes over that ID; the next new unit must show no devices.
                   Assert.Equal({bDevice}, deviceNodes(unit(a.getID())))
                   Assert.Empty(deviceNodes(newUnit()))

                   Dim shipped As ComponentModel.BindingList(Of ControlUnit) = ControlUnitList.controlUnitsBindingList
                   ' With an empty unit list the root must still be built with no children;
                   ' Finally restores the original list even when the assert fails.
                   ControlUnitList.controlUnitsBindingList = New ComponentModel.BindingList(Of ControlUnit)()
                   Try
                       panel.prepareGbDeviceAddEditDelete()
                       Assert.Empty(panel.tvSelectDeviceToEdit.Nodes(0).Nodes)
                   Finally
                       ControlUnitList.controlUnitsBindingList = shipped
                   End Try
               End Sub)
    End Sub
End Class
