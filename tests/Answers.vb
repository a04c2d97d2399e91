''' <summary>
''' Answers the next message box as a user would: a timer finds the open box, keeps its caption in
''' Caption and presses the button whose text is given.
''' </summary>
Friend Module Answers
    Public Caption As String

    Public Sub Answer(ByVal Button As String)
        Caption = Nothing
        Dim Clicker As New Timer()
        Clicker.Interval = 100
        AddHandler Clicker.Tick,
            Sub()
                For Each Open As Form In Application.OpenForms
                    If Open.Visible AndAlso Open.GetType().Name.Contains("MessageBox") Then
                        Clicker.Stop()
                        Caption = Open.Text
                        For Each Item As Control In Open.Controls
                            If TypeOf Item Is Button AndAlso Item.Text.Replace("&", "") = Button Then
                                CType(Item, Button).PerformClick()
                            End If
                        Next
                        Exit Sub
                    End If
                Next
            End Sub
        Clicker.Start()
    End Sub

    ''' <summary>
    ''' Runs Act once Dialog is on screen, as a user acting in a modal dialog.
    ''' </summary>
    Public Sub WhenShown(ByVal Dialog As Form, ByVal Act As Action)
        Dim Waiter As New Timer()
        Waiter.Interval = 100
        AddHandler Waiter.Tick,
            Sub()
                If Dialog.Visible Then
                    Waiter.Stop()
                    Act()
                End If
            End Sub
        Waiter.Start()
    End Sub

    Public Sub NewLog()
        IO.Directory.CreateDirectory(Application.StartupPath & "\Logs")
        IO.File.WriteAllText(Application.StartupPath & "\Logs\Log.txt", "")
    End Sub

    Public Function LogText() As String
        Return IO.File.ReadAllText(Application.StartupPath & "\Logs\Log.txt")
    End Function
End Module
