''' <summary>
''' Main menu form that swaps between feature panels and lets the user drag the window with the
''' mouse. A mouse-down stores the offset from the cursor to the form's top-left corner, and a
''' left-button mouse-move reapplies that offset so the form follows the pointer. Most menu buttons
''' call their panel's prepare method first, then setSinglePanelVisible hides every panel, resets
''' each button image and shows only the chosen one. The constructor loads the device list and wires
''' the mouse-down handler.
''' </summary>
Public Class frmmenu
    'Global
    Dim mouse_offset As Point

    Private Sub Form1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        ' The offset is negative while the cursor is inside the form; for example, a form at
        ' (100,50) with the cursor at (130,60) stores (-30,-10).
        mouse_offset = New Point(Me.Location.X - Control.MousePosition.X, Me.Location.Y - Control.MousePosition.Y)
    End Sub
    Private Sub Form1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim mouse_pos As Point
            mouse_pos = Control.MousePosition
            ' Adding the stored offset back keeps the grabbed point under the cursor, so moving
            ' the cursor to (200,80) places the form at (170,70).
            mouse_pos.Offset(mouse_offset.X, mouse_offset.Y)
            Me.Location = mouse_pos
        End If
    End Sub
    Private Sub btnConfigurationTools_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnConfigurationTools.Click
        Me.PanConfigTools1.prepare()
        setSinglePanelVisible(Me.PanConfigTools1, Me.btnConfigurationTools)
    End Sub
    Private Sub btnLiveMonitoring_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLiveMonitoring.Click
        Me.PanLiveMon1.prepare()
        setSinglePanelVisible(Me.PanLiveMon1, Me.btnLiveMonitoring)
    End Sub
    Private Sub btnReporting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReporting.Click
        Me.PanReporting1.prepare()
        setSinglePanelVisible(Me.PanReporting1, Me.btnReporting)
    End Sub
    Private Sub btnAutoTesting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAutoTesting.Click
        ' Unlike most buttons, this one makes no prepare call before its panel is shown.
        setSinglePanelVisible(Me.PanAutoTesting1, Me.btnAutoTesting)
    End Sub

    Private Sub btnCentralisedTesting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCentralisedTesting.Click
        Me.PanCentralisedTesting1.prepare()
        setSinglePanelVisible(Me.PanCentralisedTesting1, Me.btnCentralisedTesting)
    End Sub
    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        setSinglePanelVisible(Me.PanHelp1, Me.btnHelp)
    End Sub
    Sub setSinglePanelVisible(ByRef uc As UserControl, ByRef btn As Button)

        ' Everything is reset first so that exactly one panel ends up visible; PanInfo1 has no
        ' button, so only its visibility is cleared.
        Me.PanHelp1.Visible = False : btnHelp.Image = My.Resources.btnBlue01
        Me.PanAutoTesting1.Visible = False : btnAutoTesting.Image = My.Resources.btnBlue01
        Me.PanLiveMon1.Visible = False : btnLiveMonitoring.Image = My.Resources.btnBlue01
        Me.PanReporting1.Visible = False : btnReporting.Image = My.Resources.btnBlue01
        Me.PanCentralisedTesting1.Visible = False : btnCentralisedTesting.Image = My.Resources.btnBlue01
        Me.PanConfigTools1.Visible = False : btnConfigurationTools.Image = My.Resources.btnBlue01
        Me.PanInfo1.Visible = False

        uc.Visible = True
        ' Logout passes Nothing, which leaves every button showing the unselected image.
        If btn IsNot Nothing Then btn.Image = My.Resources.btnWhite01
    End Sub


    Private Sub btnLogout_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnLogout.Click
        Me.PanLogin1.txtusername.Text = ""
        Me.PanLogin1.txtpassword.Text = ""
        setSinglePanelVisible(Me.PanLogin1, Nothing)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Dim closeMsg As DialogResult
        Dim CloseCaption As String = "Close"
        ' Only Yes ends the application; No returns to the form unchanged.
        closeMsg = MessageBox.Show("Are you sure you want to end the program?", CloseCaption, MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If closeMsg = Windows.Forms.DialogResult.Yes Then
            Application.[Exit]()
        End If
    End Sub


    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        DataBase.getDevicesBindingList()

        ' This is wired here because Form1_MouseDown has no Handles clause; without it
        ' mouse_offset stays at zero and dragging snaps the form's corner to the cursor.
        AddHandler Me.MouseDown, AddressOf Form1_MouseDown
    End Sub
End Class
