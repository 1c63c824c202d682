''' <summary>
''' Continue only hides the form, so it stays available for reuse; Quit ends the program.
''' </summary>
Public Class frmnote

    Private Sub cmdcontinue_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdcontinue.Click
        Me.Hide()
    End Sub

    Private Sub cmdquit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdquit.Click
        Application.[Exit]()
    End Sub

End Class
