''' <summary>
''' Covers the menu until a user in UsersList gives a matching username and password. The username
''' stays in its box after a login, where the Current Users button reads it.
''' </summary>
Public Class panLogin

    ''' <summary>
    ''' Hides the panel and returns True when a user has this username and password; otherwise the
    ''' panel stays and False is returned.
    ''' </summary>
    Public Function logIn() As Boolean
        For Each u As User In UsersList.usersBindingList
            If u.getUsername() = txtusername.Text And u.getPassword() = txtpassword.Text Then
                Me.Visible = False
                Return True
            End If
        Next
        Return False
    End Function

    Private Sub btnLogin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogin.Click
        If Not logIn() Then
            MessageBox.Show("The username or password is wrong.", "Login", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        End If
    End Sub
End Class
