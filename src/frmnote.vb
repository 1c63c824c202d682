''' <summary>
''' Both buttons only hide the form, so it stays available for reuse.
''' </summary>
Public Class frmnote

    Private Sub cmdcontinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdcontinue.Click
        Me.Hide()
    End Sub

    Private Sub cmdquit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdquit.Click
        Me.Hide()
    End Sub

End Class
