''' <summary>
''' Checks panLogin on frmmenu: a new form opens with the panel up, logout shows it again with both
''' boxes empty, a matching pair hides it and shows the menu's buttons, and a wrong pair leaves it
''' up.
''' </summary>
Public Class LoginTests

    <Fact>
    Public Sub StartsOnTheLoginPanelAboveTheMenu()
        Ui.Run(Sub()
                   Dim f As New frmmenu()
                   f.Show()
                   Assert.True(f.PanLogin1.Visible)
                   ' Child index 0 is the front of the z-order, so the panel covers the menu.
                   Assert.Equal(0, f.Controls.GetChildIndex(f.PanLogin1))
                   f.Close()
               End Sub)
    End Sub

    <Fact>
    Public Sub RightLoginOpensTheMenuAndLogoutShowsAnEmptyLogin()
        Ui.Run(Sub()
                   Ui.Menu.btnLogout.PerformClick()
                   Assert.True(Ui.Menu.PanLogin1.Visible)
                   Assert.Equal("", Ui.Menu.PanLogin1.txtusername.Text)
                   Assert.Equal("", Ui.Menu.PanLogin1.txtpassword.Text)

                   Ui.Menu.PanLogin1.txtusername.Text = "admin"
                   Ui.Menu.PanLogin1.txtpassword.Text = "admin"
                   Assert.True(Ui.Menu.PanLogin1.logIn())
                   Assert.False(Ui.Menu.PanLogin1.Visible)
                   Assert.True(Ui.Menu.btnHelp.Visible)
                   Assert.Equal("admin", Ui.Menu.PanLogin1.txtusername.Text)
               End Sub)
    End Sub

    ''' <summary>
    ''' One pair has a wrong password, the other an empty username.
    ''' </summary>
    <Theory>
    <InlineData("admin", "wrong")>
    <InlineData("", "admin")>
    Public Sub WrongLoginIsRefused(ByVal username As String, ByVal password As String)
        Ui.Run(Sub()
                   Dim f As New frmmenu()
                   f.Show()
                   f.PanLogin1.txtusername.Text = username
                   f.PanLogin1.txtpassword.Text = password
                   Assert.False(f.PanLogin1.logIn())
                   Assert.True(f.PanLogin1.Visible)
                   f.Close()
               End Sub)
    End Sub
End Class
