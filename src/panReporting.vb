''' <summary>
''' Hosts two grids bound to shared binding lists, one for email recipients and one for the report
''' history, and keeps both in step with the RecipientList and ReportList modules. Each grid's
''' RowEnter event records the entered row as the current selection index. The delete buttons,
''' recipient cell edits and report deletion all act on the item at that stored index, so these
''' handlers depend on RowEnter having run for the intended row first. Every change goes through the
''' list module and then rebinds the grid's DataSource.
''' </summary>
Public Class panReporting
    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        dgvRecipients.DataSource = RecipientList.recipientsBindingList
        ' Both grids show the module-level binding lists directly, so edits that the grids commit
        ' land in those shared lists.
        dgvReportHistory.DataSource = ReportList.reportsBindingList
    End Sub

    ''' <summary>
    ''' Called before the report history is shown, so the grid reflects the current contents of
    ''' ReportList.
    ''' </summary>
    Public Sub prepare()
        refreshDgvReportHistory()
    End Sub

    Private Sub TreeView1_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs)

        ' Only direct children are set here, but setting Checked raises AfterCheck again for each
        ' child, so a checked state spreads down through every level.
        For Each node As TreeNode In e.Node.Nodes
            node.Checked = e.Node.Checked
        Next node
    End Sub

    Public Sub refreshDgvReportHistory()

        dgvReportHistory.DataSource = ReportList.reportsBindingList
    End Sub


    '--------------------------------- Recipient email automatic section -----------------------------------
    Private Sub btnAddRecipient_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddRecipient.Click
        Dim newRecipient As Recipient = New Recipient
        RecipientList.addRecipient(newRecipient)
        ' Rebinds after the add so the grid shows the new, empty recipient row.
        dgvRecipients.DataSource = RecipientList.recipientsBindingList
    End Sub

    Private Sub btnDeleteRecipient_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteRecipient.Click
        ' A stale or missing selection does nothing: with 3 recipients, an index of -1 or 3 exits
        ' before anything is deleted.
        If selectedRecipientIndex < 0 OrElse selectedRecipientIndex >= RecipientList.recipientsBindingList.Count Then Exit Sub
        Dim recipientToDelete As Recipient = RecipientList.recipientsBindingList(selectedRecipientIndex)
        RecipientList.deleteRecipient(recipientToDelete)
        dgvRecipients.DataSource = RecipientList.recipientsBindingList
    End Sub


    Private Sub dgvRecipients_CellEndEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvRecipients.CellEndEdit
        ' The recipient comes from the index stored by RowEnter, not from e.RowIndex, so the two
        ' must point to the same row.
        Dim recipient As Recipient = RecipientList.recipientsBindingList(selectedRecipientIndex)
        recipient.setName(dgvRecipients.Rows(e.RowIndex).Cells(0).Value.ToString())
        recipient.setEmailAddress(dgvRecipients.Rows(e.RowIndex).Cells(1).Value.ToString())
        ' Column order matters: cell 2 sets the functional-test flag, cell 3 the duration-test
        ' flag, and cell 4 the inhibit-mode flag.
        recipient.setSendDurationTestReport(CBool(dgvRecipients.Rows(e.RowIndex).Cells(3).Value))
        recipient.setSendOnFunctionalTestReport(CBool(dgvRecipients.Rows(e.RowIndex).Cells(2).Value))
        recipient.setSendOnInhbitmodeReport(CBool(dgvRecipients.Rows(e.RowIndex).Cells(4).Value))
        RecipientList.updateRecipient(recipient)
    End Sub

    Dim selectedRecipientIndex As Integer ' index of the selected recipient in the recipients grid view
    Private Sub dgvRecipients_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvRecipients.RowEnter
        setSelectedRecipientIndex(e.RowIndex)
    End Sub

    Public Function getSelectedRecipientIndex() As Integer
        Return selectedRecipientIndex
    End Function

    Public Sub setSelectedRecipientIndex(ByVal newIndex As Integer)
        selectedRecipientIndex = newIndex
    End Sub


    Private Sub btnDeleteSelectedReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteSelectedReport.Click
        ' Same range guard as recipient deletion, checked against the current report count.
        If selectedReportIndex < 0 OrElse selectedReportIndex >= ReportList.reportsBindingList.Count Then Exit Sub
        Dim reportToDelete As Report = ReportList.reportsBindingList(selectedReportIndex)
        ReportList.deleteReport(reportToDelete)

        ' update reportHistory datagridview
        ReportList.refreshReportsBindingList()
        ' The list is refreshed first, so this rebind shows the history without the deleted
        ' report.
        dgvReportHistory.DataSource = ReportList.reportsBindingList
    End Sub

    Dim selectedReportIndex As Integer ' report index of the selcted report in the report history grid view
    Private Sub dgvReportHistory_RowEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvReportHistory.RowEnter
        setSelectedReportIndex(e.RowIndex)
    End Sub

    Public Function getSelectedReportIndex() As Integer
        Return selectedReportIndex
    End Function

    Public Sub setSelectedReportIndex(ByVal newIndex As Integer)
        selectedReportIndex = newIndex
    End Sub

End Class
