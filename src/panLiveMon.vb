Imports System.Data.OleDb 
Imports System.Drawing.Imaging 
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Drawing
Imports System.Drawing.Printing
Imports PdfSharp
Imports PdfSharp.Pdf
Imports PdfSharp.Drawing
Public Class panLiveMon

    Private selectedMapIndex As Integer

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    
    Public Sub prepare()
        Me.dgvMapChoice.DataSource = MapList.mapsBindingList
    End Sub

    Private Sub pbMap_Click(ByVal sender As Object, ByVal e As EventArgs) Handles pbMap.Click
        Me.setSinglePanelVisible(Me.panMapChoice)
    End Sub

    ''' <summary>
    ''' All four panels share one position and size, so exactly one is shown at a time.
    ''' </summary>
    Public Sub setSinglePanelVisible(ByRef c As Control)
        Me.panButtons.Visible = False
        Me.panMapChoice.Visible = False
        Me.panMapEditor.Visible = False
        Me.panScanDevices.Visible = False
        c.Visible = True
    End Sub

    Private Sub btnAddMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddMap.Click
        Dim newMap As New Map()
        MapList.addMap(newMap)
        Me.dgvMapChoice.DataSource = MapList.mapsBindingList
    End Sub

    Private Sub btnBackMapChoice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackMapChoice.Click
        setSinglePanelVisible(panButtons)
    End Sub

    Private Sub btnScanDevicesBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnScanDevicesBack.Click
        setSinglePanelVisible(panButtons)
    End Sub

    Public Sub setSelectedMapIndex(ByVal newIndex As Integer)
        Me.selectedMapIndex = newIndex
    End Sub

    Public Function getSelectedMapIndex() As Integer
        Return Me.selectedMapIndex
    End Function

    Private Sub btnEditViewMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEditViewMap.Click
        ' With no map at the selected index, as when there are no maps, there is nothing to show.
        If Me.selectedMapIndex >= MapList.getMapsBindingListCount() Then Exit Sub
        Me.populateMapEditor()
        Me.setSinglePanelVisible(Me.panMapEditor)
    End Sub

    Public Sub populateMapEditor()
        ' selectedMapIndex must be a valid index into mapsBindingList. An empty list throws here.
        Dim selectedMap As Map = MapList.mapsBindingList.Item(selectedMapIndex)
        Me.populateTreeView(Me.tvMappableObjects)
        Me.pbMapImage.BackgroundImage = selectedMap.getImg()
        ' Devices dropped on another map are not shown on this one.
        Me.pbMapImage.Image = Nothing
    End Sub

    Private Sub populateTreeView(ByRef tv As TreeView)
        tv.Nodes.Clear()
        Dim tn, tnDevice As TreeNode
        Dim controlUnit As ControlUnit
        Dim device As Device
        tn = tv.Nodes.Add("All Control Units/Devices")
        ' A Tag of "-1" marks nodes that are not devices. Device nodes carry the device ID as a
        ' string.
        tn.Tag = "-1"

        For Each controlUnit In ControlUnitList.controlUnitsBindingList
            tn = tv.Nodes.Item(0).Nodes.Add(controlUnit.getName())
            tn.Tag = "-1"
            For Each device In controlUnit.attachedDeviceBindingList
                tnDevice = tn.Nodes.Add(device.getName())
                tnDevice.Tag = device.getID().ToString()
            Next
        Next
        If device IsNot Nothing Then
            tnDevice.Tag = device.getID().ToString()
        End If

        For Each tn In tv.Nodes
            ' Tag holds the string "-1" and is compared with a number through late-bound
            ' conversion. Only top-level nodes are looped, so only the root node gets expanded.
            If tn.Tag = -1 Then
                tn.Expand()
            End If
        Next

    End Sub

    Private Sub dgvMapChoice_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvMapChoice.RowEnter
        ' The grid row index is used as the index into mapsBindingList. This holds only while the
        ' grid shows that list in its own order.
        Me.selectedMapIndex = e.RowIndex 'make current map record the selected map

    End Sub

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        Me.setSinglePanelVisible(Me.panMapChoice)
    End Sub

    Private Sub tvMappableObjects_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles tvMappableObjects.MouseDown
        Dim tv As TreeView = sender
        Dim tn As TreeNode = tv.GetNodeAt(e.X, e.Y)
        tv.SelectedNode = tn
        ' Every node, including control units and the root, drags this same image. Which node was
        ' picked is not passed to the drop. It goes under the Bitmap format that DragEnter asks for.
        Dim bm As Bitmap = My.Resources.Alarm1
        Dim vmdev As New vMapDevice()
        If tn IsNot Nothing Then
            tv.DoDragDrop(New DataObject(DataFormats.Bitmap, bm), DragDropEffects.Copy)
        End If
    End Sub

    Private Sub pbMapImage_DragEnter(ByVal sender As Object, ByVal e As DragEventArgs) Handles pbMapImage.DragEnter
        ' Only bitmap data is accepted, which is the format the tree drag supplies.
        If (e.Data.GetDataPresent(DataFormats.Bitmap)) Then
            e.Effect = DragDropEffects.Copy
        Else
            e.Effect = DragDropEffects.None
        End If
    End Sub

    Private Sub pbMapImage_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles pbMapImage.DragDrop
        Dim p As PictureBox = sender
        Dim g As Graphics
        Dim x As Integer
        Dim y As Integer
        ' The device is drawn on a layer over the map, the picture box's Image, so that a repaint
        ' keeps it.
        If p.Image Is Nothing Then p.Image = New Bitmap(p.ClientSize.Width, p.ClientSize.Height)
        g = Graphics.FromImage(p.Image)
        ' DragEventArgs X and Y are screen coordinates, turned into a point inside pbMapImage.
        x = p.PointToClient(New Point(e.X, e.Y)).X
        y = p.PointToClient(New Point(e.X, e.Y)).Y
        g.DrawImage(e.Data.GetData(DataFormats.Bitmap), New Point(x, y))
        g.Dispose()
        p.Invalidate()
    End Sub

    Private Sub btnUploadNewImage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUploadNewImage.Click
        Dim selectedMap = MapList.mapsBindingList.Item(Me.selectedMapIndex)
        Dim showDialog As Integer
        Me.ofdUploadImage.Title = "Open an image file"
        Me.ofdUploadImage.Filter = "Jpg Files(*.jpg)|*.jpg|Gif Files(*.gif)|*.gif|Png Files(*.png)|*.png"
        showDialog = Me.ofdUploadImage.ShowDialog
        ' Any result other than Cancel is taken as a chosen file.
        If showDialog <> DialogResult.Cancel Then
            Dim filePath As String = ofdUploadImage.FileName
            selectedMap.setImg(filePath)
            MapList.updateMap(selectedMap)
            populateMapEditor()
        End If
    End Sub

    Private Sub btnDeleteMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteMap.Click
        ' With no map at the selected index, as after the last map was deleted, nothing is deleted.
        If Me.selectedMapIndex >= MapList.getMapsBindingListCount() Then Exit Sub
        Dim selectedMap = MapList.mapsBindingList.Item(Me.selectedMapIndex)
        MapList.deleteMap(selectedMap)
        Me.dgvMapChoice.DataSource = MapList.mapsBindingList
    End Sub
End Class
