Imports System.Drawing
Imports System.IO

''' <summary>
''' Tests the other panels through frmmenu, mostly on Ui.Menu and on whatever the lists already
''' hold.
''' </summary>
Public Class PanelTests

    ''' <summary>
    ''' Calls a non-public instance method, such as OnMouseDown, chosen by name and by e's runtime
    ''' type, to raise an event without real input; if none matches, GetMethod gives Nothing and
    ''' Invoke throws NullReferenceException.
    ''' </summary>
    Private Shared Sub invoke(ByVal c As Control, ByVal method As String, ByVal e As EventArgs)
        c.GetType().GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, New Type() {e.GetType()}, Nothing).Invoke(c, New Object() {e})
    End Sub

    ''' <summary>
    ''' A button counts as marked when its image's top-left pixel has the colour of btnWhite01's
    ''' top-left pixel.
    ''' </summary>
    Private Shared Function marked(ByVal b As Button) As Boolean
        Return CType(b.Image, Bitmap).GetPixel(0, 0) = WelteZo.My.Resources.btnWhite01.GetPixel(0, 0)
    End Function

    ''' <summary>
    ''' Gives the shipped control unit n devices when it has fewer.
    ''' </summary>
    Private Shared Sub giveFirstUnitDevices(ByVal n As Integer)
        ' The loop ends only once addDevice has grown attachedDeviceBindingList to n.
        Do While ControlUnitList.controlUnitsBindingList(0).attachedDeviceBindingList.Count < n
            DevicesList.addDevice(New Device(), ControlUnitList.controlUnitsBindingList(0))
        Loop
    End Sub

    ''' <summary>
    ''' Flattens the device nodes of all units under the root and takes the first; First throws
    ''' InvalidOperationException when there are none.
    ''' </summary>
    Private Shared Function firstDeviceNode(ByVal tv As TreeView) As TreeNode
        Return tv.Nodes(0).Nodes.Cast(Of TreeNode)().SelectMany(Function(n) n.Nodes.Cast(Of TreeNode)()).First()
    End Function

    <Fact>
    Public Sub MenuButtonsShowTheirOwnPanelAlone()
        Ui.Run(Sub()
                   Dim m As frmmenu = Ui.Menu
                   Dim pairs As New List(Of Tuple(Of Button, UserControl)) From {
                       Tuple.Create(Of Button, UserControl)(m.btnConfigurationTools, m.PanConfigTools1),
                       Tuple.Create(Of Button, UserControl)(m.btnLiveMonitoring, m.PanLiveMon1),
                       Tuple.Create(Of Button, UserControl)(m.btnReporting, m.PanReporting1),
                       Tuple.Create(Of Button, UserControl)(m.btnAutoTesting, m.PanAutoTesting1),
                       Tuple.Create(Of Button, UserControl)(m.btnCentralisedTesting, m.PanCentralisedTesting1),
                       Tuple.Create(Of Button, UserControl)(m.btnHelp, m.PanHelp1)}
                   ' After each click only the clicked pair's panel is visible and only its button
                   ' marked, compared by reference; PanInfo1 stays hidden.
                   For Each p In pairs
                       p.Item1.PerformClick()
                       For Each q In pairs
                           Assert.Equal(q Is p, q.Item2.Visible)
                           Assert.Equal(q Is p, marked(q.Item1))
                       Next
                       Assert.False(m.PanInfo1.Visible)
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub WindowDragsByItsBody()
        Ui.Run(Sub()
                   Dim m As frmmenu = Ui.Menu
                   Dim start As Point = m.Location
                   ' The cursor starts 20,20 inside the form and moves by 60,40, so the form must
                   ' move by 60,40 too.
                   Cursor.Position = New Point(start.X + 20, start.Y + 20)
                   invoke(m, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 20, 20, 0))
                   Cursor.Position = New Point(start.X + 80, start.Y + 60)
                   invoke(m, "OnMouseMove", New MouseEventArgs(MouseButtons.Left, 0, 20, 20, 0))
                   Assert.Equal(New Point(start.X + 60, start.Y + 40), m.Location)
                   m.Location = start
               End Sub)
    End Sub

    <Fact>
    Public Sub CloseEndsTheProgramOnlyOnYes()
        Ui.Run(Sub()
                   Dim f As New frmmenu()
                   f.Show()
                   ' "No" keeps the form visible; "Yes" closes it.
                   Assert.Contains("Are you sure you want to end the program?", Ui.Answering(Sub() f.btnClose.PerformClick(), "No"))
                   Assert.True(f.Visible)
                   Ui.Answering(Sub() f.btnClose.PerformClick(), "Yes")
                   Assert.False(f.Visible)
               End Sub)
    End Sub

    <Fact>
    Public Sub HelpOpensOnTheWelcomeAndShowsTheSelectedTopic()
        Ui.Run(Sub()
                   Ui.Menu.btnHelp.PerformClick()
                   Dim h As panHelp = Ui.Menu.PanHelp1
                   Assert.StartsWith("Congratulations", h.txtInfo.Text)
                   ' Find with True searches the whole tree by node Name.
                   h.tvHelp.SelectedNode = h.tvHelp.Nodes.Find("Login", True)(0)
                   Assert.StartsWith("Logging In", h.txtInfo.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub ScheduledTestsKeepTheirOwnNamesAndDevicesAndTheGridsRowIsEditedAndDeleted()
        Ui.Run(Sub()
                   ' Two devices are needed because the first schedule ticks Nodes(1).
                   giveFirstUnitDevices(2)
                   Ui.Menu.btnAutoTesting.PerformClick()
                   Dim p As panAutoTesting = Ui.Menu.PanAutoTesting1
                   ' The schedules added below land at positions first and first + 1.
                   Dim first As Integer = ScheduledTestList.getScheduledTestsBindingListCount()
                   Dim cu As ControlUnit = ControlUnitList.controlUnitsBindingList(0)
                   ' Names the schedule, ticks the node pick returns from the first unit node,
                   ' saves both with Enter and goes back.
                   Dim add = Sub(name As String, pick As Func(Of TreeNode, TreeNode))
                                 Ui.Click(p.btnAddNewScheduledTest)
                                 Assert.True(p.TabControl_EditingScheduledTest.Visible)
                                 p.tbScheduleName.Text = name
                                 Ui.PressEnter(p.tbScheduleName)
                                 pick(p.tvDevicesToTest.Nodes(0).Nodes(0)).Checked = True
                                 Ui.PressEnter(p.tvDevicesToTest)
                                 Ui.Click(p.btnBack1)
                             End Sub
                   add("Weekly sweep", Function(unit) unit.Nodes(1))
                   add("Monthly", Function(unit) unit)
                   Assert.Equal("Weekly sweep", ScheduledTestList.getScheduledTest(first).getSTName())
                   Assert.Equal("Monthly", ScheduledTestList.getScheduledTest(first + 1).getSTName())
                   ' Ticking one device stores only it and no unit link; ticking the unit stores
                   ' all its devices plus one unit link.
                   Assert.Equal({cu.attachedDeviceBindingList(1).getID}, DataBase.getScheduledTests_DevicesForScheduledTest(first).Select(Function(l) l.getDeviceID))
                   Assert.Empty(DataBase.getScheduledTests_ControlUnitsForScheduledTest(first))
                   Assert.Equal(cu.attachedDeviceBindingList.Select(Function(d) d.getID), DataBase.getScheduledTests_DevicesForScheduledTest(first + 1).Select(Function(l) l.getDeviceID))
                   Assert.Equal({cu.getID}, DataBase.getScheduledTests_ControlUnitsForScheduledTest(first + 1).Select(Function(l) l.getCuID))

                   ' A third, unnamed schedule is added here, so the list reaches first + 3.
                   Ui.Click(p.btnAddNewScheduledTest)
                   Ui.Click(p.btnBack1)
                   Dim current = Function() CType(p.dgvScheduledTests.CurrentRow.DataBoundItem, ScheduledTest).getSTName
                   Dim shown As String = current()
                   Ui.Click(p.btnEditSelectedTest)
                   Assert.Equal(shown, p.tbScheduleName.Text)
                   Ui.Click(p.btnBack1)
                   p.dgvScheduledTests.CurrentCell = p.dgvScheduledTests.Rows(first).Cells(0)
                   Ui.Click(p.btnEditSelectedTest)
                   Assert.Equal("Weekly sweep", p.tbScheduleName.Text)
                   Dim unitNode As TreeNode = p.tvDevicesToTest.Nodes(0).Nodes(0)
                   Assert.False(unitNode.Checked)
                   ' Index = 1 gives False, True, False and so on, which must match the ticks.
                   Assert.Equal(unitNode.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Index = 1), unitNode.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Checked))
                   p.tvDevicesToTest.SelectedNode = unitNode
                   Assert.Equal("No device selected", p.rtbSelectedDeviceDescription.Text)
                   p.tvDevicesToTest.SelectedNode = unitNode.Nodes(1)
                   Assert.Contains("DevName = " & unitNode.Nodes(1).Text, p.rtbSelectedDeviceDescription.Text)
                   Dim start As New Date(2027, 3, 4, 9, 0, 0)
                   p.dtpNextScheduledTest.Value = start
                   Ui.PressEnter(p.dtpNextScheduledTest)
                   Assert.Equal(start, ScheduledTestList.getScheduledTest(first).getScheduledStartTime())
                   For Each n As TreeNode In unitNode.Nodes
                       n.Checked = True
                   Next
                   Ui.PressEnter(p.tvDevicesToTest)
                   ' Enter pressed twice must still store each device once, compared in ID order.
                   Ui.PressEnter(p.tvDevicesToTest)
                   Dim devices As IEnumerable(Of Integer) = cu.attachedDeviceBindingList.Select(Function(d) d.getID)
                   Assert.Equal(devices, DataBase.getScheduledTests_DevicesForScheduledTest(first).Select(Function(l) l.getDeviceID).OrderBy(Function(i) i))
                   Assert.Equal(devices, DataBase.getScheduledTests_DevicesForScheduledTest(first + 1).Select(Function(l) l.getDeviceID))
                   Ui.Click(p.btnBack1)
                   p.dgvScheduledTests.CurrentCell = p.dgvScheduledTests.Rows(first + 1).Cells(0)
                   ' Enter on row first + 1 must not give Monthly the start time set for row
                   ' first.
                   Ui.PressEnter(p.dgvScheduledTests)
                   Assert.NotEqual(start, ScheduledTestList.getScheduledTest(first + 1).getScheduledStartTime())

                   p.dgvScheduledTests.CurrentCell = p.dgvScheduledTests.Rows(first).Cells(0)
                   Ui.Click(p.btnDeleteScheduledTest)
                   ' After the delete Monthly is at index first, and its links are read there, so
                   ' links follow the schedule.
                   Assert.Equal("Monthly", ScheduledTestList.getScheduledTest(first).getSTName())
                   Assert.Equal(devices, DataBase.getScheduledTests_DevicesForScheduledTest(first).Select(Function(l) l.getDeviceID))
                   Assert.Equal({cu.getID}, DataBase.getScheduledTests_ControlUnitsForScheduledTest(first).Select(Function(l) l.getCuID))
                   ' The list holds first + 2; each delete leaves a count equal to the row
                   ' removed, ending at first.
                   For Each row As Integer In {first + 1, first}
                       p.dgvScheduledTests.CurrentCell = p.dgvScheduledTests.Rows(row).Cells(0)
                       shown = current()
                       Ui.Click(p.btnDeleteScheduledTest)
                       Assert.Equal(row, ScheduledTestList.getScheduledTestsBindingListCount())
                       Assert.DoesNotContain(shown, ScheduledTestList.scheduledTestsBindingList.Select(Function(t) t.getSTName))
                   Next
               End Sub)
    End Sub

    <Fact>
    Public Sub DurationTestShowsItsResultsAndFunctionalTestFilesAReport()
        Ui.Run(Sub()
                   giveFirstUnitDevices(1)
                   Ui.Menu.btnCentralisedTesting.PerformClick()
                   Dim p As panCentralisedTesting = Ui.Menu.PanCentralisedTesting1
                   Dim device As TreeNode = firstDeviceNode(p.TreeView1)
                   p.TreeView1.SelectedNode = device
                   Assert.Contains("DevName = " & device.Text, p.rtbSelectedDeviceDescription.Text)

                   device.Checked = True
                   ' One ticked device gives one result row and a "% Pass" total.
                   Ui.Click(p.btnStartDurationTest)
                   Assert.True(p.panTestResults.Visible)
                   Assert.EndsWith("% Pass", p.labOverallResult.Text)
                   Assert.NotEqual("", p.labStartTime.Text)
                   Assert.NotEqual("", p.labEndTime.Text)
                   Assert.Equal(1, p.dgvIndividualDeviceResults.Rows.Count)
                   Ui.Click(p.btnBack)
                   Assert.True(p.TabControl1.Visible)

                   Dim reports As Integer = ReportList.getReportsBindingListCount()
                   firstDeviceNode(p.tvDevicesToTestFunc).Checked = True
                   Ui.Click(p.btnStartFunctionalTest)
                   ' A functional test files exactly one report.
                   Assert.Equal(reports + 1, ReportList.getReportsBindingListCount())
                   Assert.True(p.panTestResults.Visible)
                   Assert.EndsWith("% Pass", p.labOverallResult.Text)
               End Sub)
    End Sub

    <Fact>
    Public Sub MapIsAddedShownGivenAnImageMarkedAndDeleted()
        Ui.Run(Sub()
                   Ui.Menu.btnLiveMonitoring.PerformClick()
                   Dim p As panLiveMon = Ui.Menu.PanLiveMon1
                   Dim count As Integer = MapList.getMapsBindingListCount()
                   Ui.Click(p.btnAddMap)
                   ' The new map is appended at index count with an image.
                   Assert.Equal(count + 1, MapList.getMapsBindingListCount())
                   Assert.NotNull(MapList.mapsBindingList(count).getImg())

                   p.setSelectedMapIndex(count)
                   Ui.Click(p.btnEditViewMap)
                   Assert.True(p.panMapEditor.Visible)
                   Assert.NotNull(p.pbMapImage.BackgroundImage)
                   Assert.Equal(ControlUnitList.controlUnitsBindingList.Count, p.tvMappableObjects.Nodes(0).Nodes.Count)

                   ' A 40 by 30 PNG becomes the map's image, and both the stored map and the
                   ' picture box must have that size.
                   Dim file As String = Path.GetFullPath("plan.png")
                   Using b As New Bitmap(40, 30)
                       b.Save(file, Imaging.ImageFormat.Png)
                   End Using
                   Dim map As Map = MapList.mapsBindingList(count)
                   map.setImg(file)
                   MapList.updateMap(map)
                   p.populateMapEditor()
                   Assert.Equal(New Size(40, 30), MapList.mapsBindingList(count).getImg().Size)
                   Assert.Equal(New Size(40, 30), p.pbMapImage.BackgroundImage.Size)

                   ' A Bitmap drop at 400,300 allowing Copy; DragEnter must pick Copy and DragDrop
                   ' must set an image.
                   Dim drag As New DragEventArgs(New DataObject(DataFormats.Bitmap, WelteZo.My.Resources.Alarm1), 0, 400, 300, DragDropEffects.Copy, DragDropEffects.None)
                   invoke(p.pbMapImage, "OnDragEnter", drag)
                   Assert.Equal(DragDropEffects.Copy, drag.Effect)
                   invoke(p.pbMapImage, "OnDragDrop", drag)
                   Assert.NotNull(p.pbMapImage.Image)

                   Ui.Click(p.btnDeleteMap)
                   Assert.Equal(count, MapList.getMapsBindingListCount())
                   ' Index count is now past the end, so delete and edit must change nothing.
                   p.setSelectedMapIndex(count)
                   Ui.Click(p.btnDeleteMap)
                   Ui.Click(p.btnEditViewMap)
                   Assert.Equal(count, MapList.getMapsBindingListCount())
               End Sub)
    End Sub

    <Fact>
    Public Sub RecipientIsAddedEditedAndDeletedAndReportsAreListed()
        Ui.Run(Sub()
                   Ui.Menu.btnReporting.PerformClick()
                   Dim p As panReporting = Ui.Menu.PanReporting1
                   Dim count As Integer = RecipientList.getRecipientsBindingListCount()
                   Ui.Click(p.btnAddRecipient)
                   Assert.Equal(count + 1, p.dgvRecipients.Rows.Count)

                   p.setSelectedRecipientIndex(count)
                   Dim row As DataGridViewRow = p.dgvRecipients.Rows(count)
                   row.Cells(0).Value = "Rita"
                   row.Cells(1).Value = "rita@localhost"
                   row.Cells(3).Value = True
                   ' Ending the edit must store name, address and the column 3 tick as the
                   ' duration flag, leaving the functional flag False.
                   invoke(p.dgvRecipients, "OnCellEndEdit", New DataGridViewCellEventArgs(1, count))
                   Dim r As Recipient = RecipientList.recipientsBindingList(count)
                   Assert.Equal("Rita", r.getName())
                   Assert.Equal("rita@localhost", r.getEmailAddress())
                   Assert.True(r.getSendDurationTestReport())
                   Assert.False(r.getSendFunctionalTestReport())

                   p.setSelectedRecipientIndex(count)
                   Ui.Click(p.btnDeleteRecipient)
                   Assert.Equal(count, RecipientList.getRecipientsBindingListCount())
                   Assert.Equal(count, p.dgvRecipients.Rows.Count)

                   Dim t As New Test("Manual Functional Test", New ArrayList From {New Device()})
                   t.run()
                   ' Clicking Reporting again must bring the history grid up to the report count.
                   Ui.Menu.btnReporting.PerformClick()
                   Dim reports As Integer = ReportList.getReportsBindingListCount()
                   Assert.Equal(reports, p.dgvReportHistory.Rows.Count)
                   p.setSelectedReportIndex(reports - 1)
                   Ui.Click(p.btnDeleteSelectedReport)
                   Assert.Equal(reports - 1, p.dgvReportHistory.Rows.Count)
               End Sub)
    End Sub
End Class
