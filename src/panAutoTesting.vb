Imports System.Windows.Forms
Imports System.ComponentModel

Public Class panAutoTesting

#Region " declarations "

#End Region

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        dgvScheduledTests.DataSource = ScheduledTestList.scheduledTestsBindingList


    End Sub

#Region " treeview control "
    Private Sub tvDevicesToTest_AfterCheck(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvDevicesToTest.AfterCheck
        'when checking a tree node, also check everything below it
        Dim tn As TreeNode
        ' Setting Checked on a child raises AfterCheck for that child too, so a tick or untick
        ' spreads down through every level below.
        For Each tn In e.Node.Nodes
            tn.Checked = e.Node.Checked
        Next tn


    End Sub
    Private Sub populateTreeView(ByRef tv As TreeView)
        'clear the treeview
        tv.Nodes.Clear()

        Dim unt As TreeNodeCollection
        Dim cu As ControlUnit
        Dim d As Device
        Dim tn As TreeNode
        Dim tnDevice As TreeNode

        unt = tv.Nodes
        tn = unt.Add("All Devices")
        ' The root gets tag "-1" so that AfterSelect shows "No device selected" for it and
        ' getSelectedDeviceList skips negative tags.
        tn.Tag = "-1"

        For Each cu In ControlUnitList.controlUnitsBindingList

            ' The tree has three levels: the "All Devices" root, control units under it, and each
            ' unit's devices under those.
            tn = tv.Nodes.Item(0).Nodes.Add(cu.getName)
            tn.Tag = cu.getID

            If DataBase.isControlUnitInThisTest(tn.Tag, AutoTesting.getSelectedScheduleIndex) = True Then
                ' No devices have been added under this node yet, so the AfterCheck cascade
                ' reaches nothing here. Device ticks come only from the stored links below.
                tn.Checked = True
            End If

            For Each d In cu.attachedDeviceBindingList
                tnDevice = tn.Nodes.Add(d.getName)
                tnDevice.Tag = d.getID
                If DataBase.isDeviceInThisTest(tnDevice.Tag, AutoTesting.getSelectedScheduleIndex) = True Then
                    tnDevice.Checked = True
                End If
            Next d

        Next cu

        If tnDevice IsNot Nothing Then
            tnDevice.Tag = d.getID.ToString
        End If

        ' Expand opens only the node it is called on, so the control units show but their device
        ' lists stay collapsed.
        For Each tn In tv.Nodes
            tn.Expand()
        Next tn

    End Sub
    ''' <summary>
    ''' Returns the ticked device nodes as Device objects, taken from the list sorted by device ID.
    ''' </summary>
    Private Function getSelectedDeviceList() As BindingList(Of Device)
        'reference: http://www.codeproject.com/Articles/43785/Check-Chain-of-Tree-View-Node - Check Chain of Tree View Node
        Dim dllAll As BindingList(Of Device)
        Dim dllSelected As BindingList(Of Device)
        Dim controlUnitCounter As Integer
        Dim deviceCounter As Integer
        Dim deviceID As Integer

        dllAll = DevicesList.getdeviceBindingListSortedByDeviceID

        dllSelected = New BindingList(Of Device)

        For controlUnitCounter = 0 To tvDevicesToTest.Nodes(0).Nodes.Count - 1
            For deviceCounter = 0 To tvDevicesToTest.Nodes(0).Nodes.Item(controlUnitCounter).Nodes.Count - 1
                deviceID = Convert.ToInt32(tvDevicesToTest.Nodes.Item(0).Nodes.Item(controlUnitCounter).Nodes.Item(deviceCounter).Tag.ToString)
                If deviceID > -1 Then
                    If tvDevicesToTest.Nodes.Item(0).Nodes.Item(controlUnitCounter).Nodes.Item(deviceCounter).Checked = True Then
                        ' The tag is used as a position in the sorted list, so tag 3 picks the
                        ' fourth device. This only matches while device IDs equal their positions.
                        dllSelected.Add(dllAll.Item(deviceID))

                    End If
                End If
            Next deviceCounter
        Next controlUnitCounter

        getSelectedDeviceList = dllSelected

    End Function
    Private Sub tvDevicesToTest_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvDevicesToTest.AfterSelect

        Dim d As Device
        Dim dll As BindingList(Of Device)
        Dim deviceIndex As Integer

        dll = DevicesList.getdeviceBindingListSortedByDeviceID

        ' ToString lets both the string root tag and the numeric ID tags convert the same way.
        ' Only device nodes (level 2) hold device IDs; control unit nodes hold their unit's ID.
        deviceIndex = Convert.ToInt32(e.Node.Tag.ToString)
        If deviceIndex >= 0 And e.Node.Level = 2 Then
            d = dll.Item(deviceIndex)
            rtbSelectedDeviceDescription.Text = "deviceListIndex(t) = " & deviceIndex & vbCrLf &
                                                "DeviceID = " & d.getID & vbCrLf &
                                                "DevName = " & d.getName & vbCrLf &
                                                "DevType = " & d.getDevType & vbCrLf &
                                                "DevBatteryLevel = " & d.getBatteryLevel & vbCrLf &
                                                "DevBatteryChanged = " & d.getBatteryChanged & vbCrLf &
                                                "Status = " & d.getStatus

        Else
            rtbSelectedDeviceDescription.Text = "No device selected"
        End If

    End Sub

#End Region


#Region " general screen stuff"
    ''' <summary>
    ''' The list panel and the tab control cover the same area, so only one of them is shown at a
    ''' time.
    ''' </summary>
    Private Sub swapToEditScreen(ByVal st As ScheduledTest)
        ' populate the screens controls
        populateEditPanelControls(st)

        'need to do this after populating the controls?!??
        testPanel.Visible = False
        TabControl_EditingScheduledTest.Visible = True
    End Sub
    Private Sub swapToListScreen()
        dgvScheduledTests.DataSource = ScheduledTestList.scheduledTestsBindingList
        AutoTesting.setSelectedScheduleIndex(dgvScheduledTests.CurrentRow.Index)
        TabControl_EditingScheduledTest.Visible = False
        testPanel.Visible = True
    End Sub
    Private Sub btnAddNewScheduledTest_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddNewScheduledTest.Click
        Dim st As ScheduledTest
        Dim selectedScheduleIndex As Integer


        st = New ScheduledTest(0, "default scheduled test name", DateTime.Now, 0, "default test type", 0, "default test procedure used")

        ScheduledTestList.addScheduledTest(st)

        dgvScheduledTests.DataSource = ScheduledTestList.scheduledTestsBindingList

        ' The new test is expected to be the last entry, so its index is count - 1. For example, 4
        ' tests after adding gives index 3.
        selectedScheduleIndex = ScheduledTestList.getScheduledTestsBindingListCount - 1
        ' This must be set before swapToEditScreen, because populateTreeView reads the selected
        ' index to tick the stored items.
        AutoTesting.setSelectedScheduleIndex(selectedScheduleIndex)

        swapToEditScreen(st)

    End Sub
    Private Sub EditSelectedTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditSelectedTest.Click
        Dim st As ScheduledTest


        st = ScheduledTestList.getScheduledTest(AutoTesting.getSelectedScheduleIndex)

        swapToEditScreen(st)

    End Sub
    Private Sub btnDeleteScheduledTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteScheduledTest.Click
        Dim rowindex As Integer
        Dim st As ScheduledTest

        Cursor.Current = Cursors.WaitCursor
        ' Deletes the test at the selected index, which follows the grid's current row.
        rowindex = AutoTesting.getSelectedScheduleIndex

        st = ScheduledTestList.getScheduledTest(rowindex)

        ' The test's links go with it, highest id first, as when its ticks are saved.
        For Each stcu As ScheduledTests_ControlUnits In DataBase.getScheduledTests_ControlUnitsForScheduledTest(st.getID).OrderByDescending(Function(l) l.getID())
            ScheduledTests_ControlUnitsList.deleteScheduledTests_ControlUnits(stcu)
        Next
        For Each std As ScheduledTests_Devices In DataBase.getScheduledTests_DevicesForScheduledTest(st.getID).OrderByDescending(Function(l) l.getID())
            ScheduledTests_DevicesList.deleteScheduledTests_Devices(std)
        Next
        ScheduledTestList.deleteScheduledTest(st)
        dgvScheduledTests.DataSource = ScheduledTestList.scheduledTestsBindingList

        Cursor.Current = Cursors.Default

    End Sub
    Private Sub btnBack1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack1.Click
        swapToListScreen()

    End Sub
    Private Sub btnBack2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack2.Click
        swapToListScreen()

    End Sub
#End Region


#Region " edit screen stuff"
    Public Sub populateEditPanelControls(ByVal st As ScheduledTest)

        'tab 3 - show the list of what devices can be tested
        populateTreeView(tvDevicesToTest)

        'tab 1 - populate the screens controls
        tbScheduleName.Text = st.getSTName
        ' DateTimePicker.Value throws if the stored time lies outside the picker's MinDate to
        ' MaxDate range.
        dtpNextScheduledTest.Value = st.getScheduledStartTime


    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        swapToListScreen()

    End Sub
    Private Sub dgvScheduledTests_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvScheduledTests.RowEnter
        ' Keeps AutoTesting's selected index in step with the grid. Edit, delete and every save
        ' use it, with the row index taken as the list position.
        AutoTesting.setSelectedScheduleIndex(e.RowIndex)

    End Sub
    Private Sub dtpNextScheduledTest_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles dtpNextScheduledTest.KeyPress
        Dim st As ScheduledTest

        If e.KeyChar = vbCr Or e.KeyChar = ChrW(Keys.Enter) Then

            st = ScheduledTestList.getScheduledTest(AutoTesting.getSelectedScheduleIndex)
            ' Enter in the date picker stores its value into the selected test.
            st.setScheduledStartTime(dtpNextScheduledTest.Value)

            ScheduledTestList.updateScheduledTest(st)
            dgvScheduledTests.DataSource = ScheduledTestList.scheduledTestsBindingList

        End If
    End Sub
    Private Sub tbScheduleName_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tbScheduleName.KeyPress
        Dim st As ScheduledTest

        ' The name is saved only when Enter is pressed. Other keys just edit the text box.
        If e.KeyChar = vbCr Or e.KeyChar = ChrW(Keys.Enter) Then

            st = ScheduledTestList.getScheduledTest(AutoTesting.getSelectedScheduleIndex)
            st.setSTName(tbScheduleName.Text)

            ScheduledTestList.updateScheduledTest(st)

        End If
    End Sub
    Private Sub tvDevicesToTest_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles tvDevicesToTest.KeyPress
        Dim st As ScheduledTest
        Dim tnControlUnit As TreeNode
        Dim tnDevice As TreeNode

        Dim cuList As BindingList(Of ControlUnit)
        Dim dList As BindingList(Of Device)
        Dim cu As ControlUnit
        Dim d As Device
        Dim stcu As ScheduledTests_ControlUnits
        Dim stcuNew As ScheduledTests_ControlUnits
        Dim allstcu As BindingList(Of ScheduledTests_ControlUnits)
        Dim std As ScheduledTests_Devices
        Dim stdNew As ScheduledTests_Devices
        Dim allstd As BindingList(Of ScheduledTests_Devices)

        ' Ticks are stored only when Enter is pressed in the tree. Ticking alone saves nothing.
        If e.KeyChar = vbCr Or e.KeyChar = ChrW(Keys.Enter) Then

            st = ScheduledTestList.getScheduledTest(AutoTesting.getSelectedScheduleIndex)

            ' get a list of the things in this test
            cuList = New BindingList(Of ControlUnit)
            dList = New BindingList(Of Device)

            ' The only top node is "All Devices", so tnDevice walks the control units and tn walks
            ' their devices.
            For Each tnControlUnit In tvDevicesToTest.Nodes
                For Each tnDevice In tnControlUnit.Nodes

                    'this is a control unit, if it is checked, add the id to the list
                    If tnDevice.Checked = True Then
                        cu = ControlUnitList.getControlUnit(tnDevice.Tag)
                        cuList.Add(cu)
                    End If

                    For Each tn As TreeNode In tnDevice.Nodes
                        If tn.Checked = True Then
                            d = DevicesList.getDevice(tn.Tag)
                            dList.Add(d)
                        End If
                    Next
                Next tnDevice
            Next tnControlUnit


            'first, clear out button for this test completely
            allstcu = DataBase.getScheduledTests_ControlUnitsForScheduledTest(st.getID)
            ' All stored links for this test are removed before the ticked ones are added. This
            ' keeps the stored set equal to the ticked set: unticked items lose their link and
            ' nothing is added twice. A delete renumbers the rows above it, so the highest id goes
            ' first and the ids still to delete stay as read.
            For Each stcu In allstcu.OrderByDescending(Function(l) l.getID())
                Cursor.Current = Cursors.WaitCursor
                ScheduledTests_ControlUnitsList.deleteScheduledTests_ControlUnits(stcu)

                Cursor.Current = Cursors.Default
            Next

            'second, create a new entry that (if the item is checked) is tied to this test
            For Each cu In cuList
                stcuNew = New ScheduledTests_ControlUnits(0, st.getID, cu.getID)
                ScheduledTests_ControlUnitsList.addScheduledTests_ControlUnits(stcuNew)
            Next


            'first, clear out button for this test completely
            allstd = DataBase.getScheduledTests_DevicesForScheduledTest(st.getID)
            For Each std In allstd.OrderByDescending(Function(l) l.getID())
                Cursor.Current = Cursors.WaitCursor
                ScheduledTests_DevicesList.deleteScheduledTests_Devices(std)

                Cursor.Current = Cursors.Default
            Next

            'second, create a new entry that (if the item is checked) is tied to this test
            For Each d In dList
                stdNew = New ScheduledTests_Devices(0, st.getID, d.getID)
                ScheduledTests_DevicesList.addScheduledTests_Devices(stdNew)
            Next

        End If

    End Sub
#End Region


End Class
