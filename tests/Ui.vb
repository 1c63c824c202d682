Imports System.Collections.Concurrent
Imports System.Threading

''' <summary>
''' Runs test bodies on one thread, where the program's My.Forms default instances live, with the
''' menu shown and logged in as the shipped Admin.
''' </summary>
Module Ui
    Private ReadOnly work As New BlockingCollection(Of Action)
    Private ReadOnly uiThread As Thread = startThread()

    Private Function startThread() As Thread
        Dim t As New Thread(Sub()
                                For Each a As Action In work.GetConsumingEnumerable()
                                    a()
                                Next
                            End Sub)
        t.IsBackground = True
        t.Start()
        Return t
    End Function

    Public ReadOnly Property Menu As frmmenu
        Get
            Return WelteZo.My.MyProject.Forms.frmmenu
        End Get
    End Property

    Public Sub Run(ByVal body As Action)
        Dim failure As Exception = Nothing
        Dim done As New ManualResetEventSlim()
        work.Add(Sub()
                     Try
                         If Not Menu.Visible Then
                             Menu.Show()
                             Menu.PanLogin1.txtusername.Text = "admin"
                             Menu.PanLogin1.txtpassword.Text = "admin"
                             Menu.PanLogin1.logIn()
                         End If
                         body()
                         Application.DoEvents()
                     Catch ex As Exception
                         failure = ex
                     End Try
                     done.Set()
                 End Sub)
        done.Wait()
        If failure IsNot Nothing Then Throw New Exception(failure.Message, failure)
    End Sub
End Module
