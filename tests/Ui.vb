Imports System.Collections.Concurrent
Imports System.Threading

''' <summary>
''' Runs test bodies on one thread, where the program's My.Forms default instances live, with the
''' menu shown and logged in as the shipped Admin. Message boxes are answered there: those that a
''' test expects through Answering, and any other fails the test.
''' </summary>
Module Ui
    ''' <summary>
    ''' Test bodies are queued here and consumed in order by the one UI thread, so tests never touch
    ''' the forms concurrently.
    ''' </summary>
    Private ReadOnly work As New BlockingCollection(Of Action)
    Private ReadOnly uiThread As Thread = startThread()
    ''' <summary>
    ''' Holds a list only while Answering runs; message boxes answered then are recorded here.
    ''' </summary>
    Private expected As List(Of String)
    Private answer As String
    ''' <summary>
    ''' Holds texts of boxes that appear outside Answering. Run clears it at the start of each body
    ''' and checks it at the end.
    ''' </summary>
    Private ReadOnly unexpected As New List(Of String)

    Private Function startThread() As Thread
        Dim t As New Thread(Sub()
                                ' A Windows Forms timer ticks only while this thread pumps
                                ' messages, such as inside a modal message box's loop, which is
                                ' exactly when a box needs answering.
                                Dim timer As New System.Windows.Forms.Timer() With {.Interval = 50}
                                AddHandler timer.Tick, AddressOf answerMessageBoxes
                                timer.Start()
                                For Each a As Action In work.GetConsumingEnumerable()
                                    a()
                                Next
                            End Sub)
        t.IsBackground = True
        t.Start()
        Return t
    End Function

    Private Sub answerMessageBoxes(ByVal sender As Object, ByVal e As EventArgs)
        ' ToArray takes a snapshot because clicking a button closes the box and changes OpenForms
        ' during the loop.
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToArray()
            If f.GetType().Name = "MessageBoxForm" AndAlso f.Visible Then
                Dim text As String = CStr(f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(f))
                Dim buttons As Button() = f.Controls.OfType(Of Button)().ToArray()
                If expected IsNot Nothing Then
                    expected.Add(text)
                    ' "&" is stripped so a mnemonic caption like "&Yes" matches "Yes". First
                    ' throws if no button matches, which fails the action.
                    buttons.First(Function(b) b.Text.Replace("&", "") = answer).PerformClick()
                Else
                    unexpected.Add(text)
                    ' Unexpected boxes are closed with the last button so the body can continue;
                    ' Run reports them afterwards.
                    buttons.Last().PerformClick()
                End If
            End If
        Next
    End Sub

    Public ReadOnly Property Menu As frmmenu
        Get
            ' This is the program's default instance, so every test shares one menu form and its
            ' login.
            Return WelteZo.My.MyProject.Forms.frmmenu
        End Get
    End Property

    ''' <summary>
    ''' Does the action, pressing the button named answer on each message box it shows, and returns
    ''' the boxes' texts.
    ''' </summary>
    Public Function Answering(ByVal action As Action, Optional ByVal answerButton As String = "OK") As List(Of String)
        expected = New List(Of String)
        answer = answerButton
        Try
            action()
            Return expected
        Finally
            expected = Nothing
        End Try
    End Function

    Public Sub Click(ByVal c As Control)
        ' Calls the protected OnClick through reflection, which raises Click handlers on any
        ' Control.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, New Object() {EventArgs.Empty})
    End Sub

    Public Sub PressEnter(ByVal c As Control)
        ' ChrW(13) is the carriage return that Enter produces in KeyPress.
        GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(c, New Object() {New KeyPressEventArgs(ChrW(13))})
    End Sub

    Public Sub Run(ByVal body As Action)
        Dim failure As Exception = Nothing
        Dim done As New ManualResetEventSlim()
        ' Login and body run on the UI thread. Any failure is captured here and rethrown on the
        ' caller's thread after done is set.
        work.Add(Sub()
                     unexpected.Clear()
                     Try
                         ' The menu stays shown between runs, so only the first Run logs in and
                         ' later ones reuse that session.
                         If Not Menu.Visible Then
                             Menu.Show()
                             Menu.PanLogin1.txtusername.Text = "admin"
                             Menu.PanLogin1.txtpassword.Text = "admin"
                             Menu.PanLogin1.logIn()
                         End If
                         body()
                         ' Lets queued messages, including a pending timer tick, run before the
                         ' unexpected texts are checked.
                         Application.DoEvents()
                         If unexpected.Count > 0 Then failure = New Exception("Unexpected message: " & String.Join(" / ", unexpected))
                     Catch ex As Exception
                         failure = ex
                     End Try
                     done.Set()
                 End Sub)
        done.Wait()
        ' Rethrows on the test's thread, keeping the original exception as the inner exception.
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub
End Module
