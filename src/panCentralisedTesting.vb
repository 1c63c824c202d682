''' <summary>
''' Runs manual duration and functional tests on devices that the user picks from two tree views,
''' then shows the results. Each tree has one layout: an "All Devices" root, one node per control
''' unit, and one node per attached device whose Tag holds the device ID. The start handlers gather
''' the checked device nodes and use each ID as an index into the ID-sorted device list. They run a
''' Test and swap the tab control for the results panel. That panel stores the test's report in r,
''' which the print button later uses.
''' </summary>
Public Class panCentralisedTesting
    Dim r As Report
    Dim ErrorList As ArrayList

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        populateTreeView(tvDevicesToTestFunc)
        populateTreeView(TreeView1)
    End Sub


    ''' <summary>
    ''' Rebuilds both trees from the current control unit data, which also clears every checkbox and
    ''' selection.
    ''' </summary>
    Public Sub prepare()
        populateTreeView(tvDevicesToTestFunc)
        populateTreeView(TreeView1)
    End Sub

    ''' <summary>
    ''' Tag "-1" marks non-device nodes, and the readers of these trees use it to skip them. Device
    ''' nodes hold the device ID as a string.
    ''' </summary>
    Private Sub populateTreeView(ByRef tv As TreeView)
        Dim tNode As TreeNode, deviceTn As TreeNode
        Dim cu As ControlUnit
        Dim d As Device

        tv.Nodes.Clear()
        tNode = tv.Nodes.Add("All Devices")
        tNode.Tag = "-1"

        ' retrieve data from db and populate everything
        For Each cu In ControlUnitList.controlUnitsBindingList ' individual devices attached to each CU
            tNode = tv.Nodes(0).Nodes.Add(cu.getName)
            tNode.Tag = "-1"
            For Each d In cu.attachedDeviceBindingList
                deviceTn = tNode.Nodes.Add(d.getName)
                deviceTn.Tag = d.getID.ToString
            Next
        Next

        ' expand each control unit
        For Each tn As TreeNode In tv.Nodes
            ' The Tag is the string "-1", so this comparison with the integer -1 relies on
            ' late-bound conversion. tv.Nodes holds only the root here, so only the root is
            ' expanded, which shows the control unit level.
            If (tn.Tag = -1) Then
                tn.Expand()
            End If
        Next
    End Sub

    Private Sub TreeView1_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterCheck
        ' Setting Checked on each child raises AfterCheck again, so a check on the root or on a
        ' control unit cascades down to every device beneath it.
        For Each tn As TreeNode In e.Node.Nodes
            tn.Checked = e.Node.Checked
        Next
    End Sub

    Private Sub TreeView1_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        Dim d As Device
        Dim deviceList As ComponentModel.BindingList(Of Device)
        Dim indexInDeviceList As Integer

        deviceList = DevicesList.getdeviceBindingListSortedByDeviceID
        ' For a device with ID 3 the Tag is "3", and the node shows entry 3 of the ID-sorted list.
        ' Root and control unit nodes give -1 and take the Else branch.
        indexInDeviceList = Convert.ToInt32(e.Node.Tag.ToString())

        If indexInDeviceList >= 0 Then
            d = deviceList(indexInDeviceList)
            rtbSelectedDeviceDescription.Text = "deviceListIndex(t) = " & indexInDeviceList & vbNewLine & "DeviceID = " & d.getID() & vbNewLine & "DevName = " & d.getName() & vbNewLine & "DevType = " & d.getDevType() & vbNewLine & "DevBatteryLevel = " & d.getBatteryLevel() & vbNewLine & "DevBatteryChanged = " & d.getBatteryChanged() & vbNewLine & "Status = " & d.getStatus()
        Else
            rtbSelectedDeviceDescription.Text = "No device selected"
        End If
    End Sub

    Private Sub btnStartDurationTest_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnStartDurationTest.Click
        ' The test runs synchronously on the UI thread, so the Loading form stays up until run
        ' returns and the results are shown.
        Loading.Show()
        Dim tr As New Test("Manual Duration Test", getSelectedDurTestDeviceList)
        tr.run()
        swapToTestResultsScreen(tr)
        Loading.Hide()
    End Sub

    Private Sub swapToTestResultsScreen(ByVal t As Test)
        populateTestResultsPanelControls(t)
        TabControl1.Visible = False
        panTestResults.Visible = True
    End Sub

    Private Sub swapToTestPanelsScreen()
        TabControl1.Visible = True
        panTestResults.Visible = False
    End Sub

    Public Sub populateTestResultsPanelControls(ByVal t As Test)
        labEndTime.Text = t.getEndTime.ToString
        labOverallResult.Text = t.getCompletionStatus
        labStartTime.Text = t.getStartTime.ToString
        dgvIndividualDeviceResults.DataSource = t.getDeviceArray
        ' Keeps the report so that btnPrint can print the most recently displayed test.
        r = t.getReport
    End Sub

    Private Function getSelectedDurTestDeviceList()
        Dim deviceList = DevicesList.getdeviceBindingListSortedByDeviceID
        Dim deviceArraySelected As New ArrayList
        Dim indexInDeviceList As Integer
        Dim i, j As Integer

        ' Only the third level of the tree, the device nodes, is visited. The check state of
        ' control unit nodes matters only through the cascade in AfterCheck.
        For i = 0 To TreeView1.Nodes(0).Nodes.Count - 1
            For j = 0 To TreeView1.Nodes(0).Nodes(i).Nodes.Count - 1
                indexInDeviceList = Convert.ToInt32(TreeView1.Nodes(0).Nodes(i).Nodes(j).Tag.ToString())
                If (indexInDeviceList > -1) AndAlso (TreeView1.Nodes(0).Nodes(i).Nodes(j).Checked = True) Then
                    deviceArraySelected.Add(deviceList(indexInDeviceList))
                End If
            Next
        Next

        Return deviceArraySelected
    End Function

    ''' <summary>
    ''' Mirrors getSelectedDurTestDeviceList but reads tvDevicesToTestFunc. It returns an untyped
    ''' ArrayList of Device objects in tree order.
    ''' </summary>
    Private Function getSelectedFuncTestDeviceList()
        Dim deviceList = DevicesList.getdeviceBindingListSortedByDeviceID
        Dim deviceArraySelected As New ArrayList
        Dim indexInDeviceList As Integer
        Dim i, j As Integer

        For i = 0 To tvDevicesToTestFunc.Nodes(0).Nodes.Count - 1
            For j = 0 To tvDevicesToTestFunc.Nodes(0).Nodes(i).Nodes.Count - 1
                indexInDeviceList = Convert.ToInt32(tvDevicesToTestFunc.Nodes(0).Nodes(i).Nodes(j).Tag.ToString())
                If (indexInDeviceList > -1) AndAlso (tvDevicesToTestFunc.Nodes(0).Nodes(i).Nodes(j).Checked = True) Then
                    deviceArraySelected.Add(deviceList(indexInDeviceList))
                End If
            Next
        Next

        Return deviceArraySelected
    End Function

    Private Sub tvDevicesToTestFunc_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvDevicesToTestFunc.AfterCheck
        For Each tn As TreeNode In e.Node.Nodes
            tn.Checked = e.Node.Checked
        Next
    End Sub

    Private Sub btnStartFunctionalTest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStartFunctionalTest.Click
        Loading.Show()
        Dim tr As New Test("Manual Functional Test", getSelectedFuncTestDeviceList)
        tr.run()
        swapToTestResultsScreen(tr)
        Loading.Hide()
    End Sub

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        swapToTestPanelsScreen()
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        r.printPDF()
    End Sub
End Class
