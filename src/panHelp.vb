' Shows help text for topics picked in a tree. Each node's Name chooses one fixed block of text,
' which is written into the txtInfo box and replaces whatever it held. The Load handler fills the
' box with the welcome text first, so the pane is not empty before any node is selected. After
' that, every change comes through the AfterSelect handler, which tests node names in a fixed
' order and stops at the first match. No state is kept besides the text box contents.
Imports System.Windows.Forms

Public Class panHelp

    ''' <summary>
    ''' Runs after a node is selected. The ElseIf chain is checked from top to bottom, so only the
    ''' first matching name sets the text. A node whose Name matches no branch leaves the previous
    ''' text in place.
    ''' </summary>
    Private Sub tvHelp_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvHelp.AfterSelect

        ' Every topic except the main menu one uses an exact name comparison. The Start text is
        ' the same welcome text set in Help_Load, so both strings must be edited together to keep
        ' them identical.
        If tvHelp.SelectedNode.Name = "Start" Then
            txtInfo.Text = "Congratulations on your aquisition of MELVAVEL Software (tm) from Syraren Safety Systems Ltd." & vbCrLf & vbCrLf & "This help file serves as a guide as well as a source of general information on the operation of this software program." & vbCrLf & "To find information, select the appropriate topic and click the + sign to expand further options."

        ElseIf tvHelp.SelectedNode.Name = "Login" Then
            txtInfo.Text = "Logging In" & vbCrLf & vbCrLf & "This screen enables the user to gain access to the system by utilising their username and password. If the user does not possess a valid username and password combination, then the system will not allow access."
        ElseIf tvHelp.SelectedNode.Name.Contains("Menu") Then
            txtInfo.Text = "Main Menu" & vbCrLf & vbCrLf & "The Main Menu contains all of the components required to operate the various functions contained within the Emergency Control Monitor (MELVAVEL) software." & vbCrLf & vbCrLf & "Here you can configure, monitor, test and print reports."

        ElseIf tvHelp.SelectedNode.Name = "Config" Then
            ' Each vbCrLf pair leaves a blank line between the heading and the body, while single
            ' vbCrLf values put the option list items on separate lines.
            txtInfo.Text = "Configuration" & vbCrLf & vbCrLf & "Selecting Configuration will present three options for operation:" & vbCrLf & " - Search New devices" & vbCrLf & " - Add User" & vbCrLf & " - Add device" & vbCrLf & vbCrLf & "Click on the appropriate option to display the dialog for that option."
        ElseIf tvHelp.SelectedNode.Name = "SearchNew" Then
            txtInfo.Text = "Search New Devices" & vbCrLf & vbCrLf & "Clicking 'Search New Devices' opens a new window, which displays a grid with all the current devices shown in green and any new devices found shown in red." & vbCrLf & vbCrLf & "Click 'List these devices' to display a brief description of the new found devices in the bottom right-hand corner of the screen."
        ElseIf tvHelp.SelectedNode.Name = "AddUser" Then
            txtInfo.Text = "Add User" & vbCrLf & vbCrLf & "To add a new user to the system, click 'Add User' on the configuration screen. This screen can also be used to edit, search and delete current users." & vbCrLf & vbCrLf & "To add the new user, enter the individual's fullname, username, password and email. Click register when done."
        ElseIf tvHelp.SelectedNode.Name = "AddDev" Then
            txtInfo.Text = "Add Device" & vbCrLf & vbCrLf & "Selecting the 'Add Device' of the configuration tool displays a new window to enter information for the new device." & vbCrLf & vbCrLf & "You will need to enter the device name, location, type, install date, battery information and testing due date. Click Add when finished."

        ElseIf tvHelp.SelectedNode.Name = "LiveMon" Then
            txtInfo.Text = "Live Monitoring" & vbCrLf & vbCrLf & "Live Monitoring performs a sweep of the whole system to check the status of devices, control units and any other components linked to its interface" & vbCrLf & vbCrLf & "Monitoring is split into two sub sections" & vbCrLf & vbCrLf & " - Overview" & vbCrLf & " - Scan Devices." & vbCrLf & vbCrLf & "It is recommended to run this every day."

        ElseIf tvHelp.SelectedNode.Name = "Overview" Then
            txtInfo.Text = "Overview" & vbCrLf & vbCrLf & "The overview can be used to provide the overall fault status of installed devices and control units." & vbCrLf & vbCrLf & "Each device is listed in a physical tree structure and its status listed next to it. Any fault found is appended to the test log."

        ElseIf tvHelp.SelectedNode.Name = "ScanDev" Then
            txtInfo.Text = "Scan Devices" & vbCrLf & vbCrLf & "The devices can be scanned individually, for which the results are output to a list." & vbCrLf & vbCrLf & "When the user clicks on a device in the list the status details and general information of the corresponding device is displayed below followed by the status symbol:" & vbCrLf & vbCrLf & " - Red for high alert" & vbCrLf & " - Amber for warning" & vbCrLf & " - Green for OK."
        ElseIf tvHelp.SelectedNode.Name = "Report" Then
            ' The Reporting text is the longest block, and its bullet lines are separated by
            ' double vbCrLf so that each item sits in its own paragraph.
            txtInfo.Text = "Reporting" & vbCrLf & vbCrLf & "NOTE: In order to run tests and generate reports, the user will be required to input an ADMINISTRATOR PASSWORD." & vbCrLf & vbCrLf & "On this screen, several tests can be run:" & vbCrLf & vbCrLf & " - Function Tests can check the functionality of operational devices." & vbCrLf & vbCrLf & " - Duration Tests will test devices over a given period of time." & vbCrLf & vbCrLf & " - To stop running a test, click the 'Stop Test' button." & vbCrLf & vbCrLf & " - Rest Mode releases the resources of the devices and acts as a power-saving tool. Check the 'enable' box under 'email all test reports' to have a copy of the test report sent to the logged-in email address."

        ElseIf tvHelp.SelectedNode.Name = "AutoTest" Then
            txtInfo.Text = "Auto Testing" & vbCrLf & vbCrLf & "Select 'Auto Test' to setup the schedule for an automated test over a period of time. Click 'Save Setting' to complete the schedule."
        ElseIf tvHelp.SelectedNode.Name = "CentralTest" Then
            txtInfo.Text = "Centralised Testing" & vbCrLf & vbCrLf & "Please refer to Auto Testing."
        ElseIf tvHelp.SelectedNode.Name = "Access" Then
            txtInfo.Text = "Accessibility Options" & vbCrLf & vbCrLf & "Help file currently unavailable for Accessibility Options."
        ElseIf tvHelp.SelectedNode.Name = "Install" Then
            txtInfo.Text = "Installation Options" & vbCrLf & vbCrLf & "The MELVAVEL (tm) software can be installed by individuals with reasonable I.T. skills" & vbCrLf & vbCrLf & "The MELVAVEL (tm) software can be installed from either the CD, the Syraren Safety Systems website or direct from the Syraren Safety Systems IP address."

        ElseIf tvHelp.SelectedNode.Name = "Close" Then
            txtInfo.Text = "Closing the Program" & vbCrLf & vbCrLf & "On every screen / dialog, there will be a 'Close Application' button. Click on this and follow the on-screen instructions to terminate the application."
        End If

    End Sub

    ''' <summary>
    ''' Sets the initial text when the form loads, before any AfterSelect event, so the pane opens
    ''' on the welcome message rather than an empty box.
    ''' </summary>
    Private Sub Help_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtInfo.Text = "Congratulations on your aquisition of MELVAVEL Software (tm) from Syraren Safety Systems Ltd." & vbCrLf & vbCrLf & "This help file serves as a guide as well as a source of general information on the operation of this software program." & vbCrLf & "To find information, select the appropriate topic and click the + sign to expand further options."

    End Sub
End Class
