' Applies a profile of service startup modes, listed in KryptonListBox1 as display name plus mode,
' to the machine's Windows services. The button handler disables Form1 and this dialog, shows
' Dialog2 as a progress window and runs LoadServices. LoadServices sets each matching service's
' start type with sc config and starts or stops it. Form1's service list is then re-sorted and
' reread.
Imports System.ServiceProcess

Namespace WindowsApplication1
Public Class Dialog1

    Private Sub KryptonButton1_Click() Handles KryptonButton1.Click
        ' The same button only closes the dialog when its text is "Close".
        If KryptonButton1.Text = "Close" Then
            Me.Close()
            Exit Sub
        End If

        Form1.Enabled = False
        Me.Enabled = False

        ' LoadServices advances this bar one step per list item.
        Dialog2.ProgressBar1.Maximum = KryptonListBox1.Items.Count + 2
        Dialog2.ProgressBar1.Minimum = 0
        Dialog2.ProgressBar1.Step = 1
        Dialog2.Show()
        ' Lets Dialog2 paint before the blocking loop runs.
        Windows.Forms.Application.DoEvents()
        Dialog2.Refresh()

        LoadServices()

        Form1.Enabled = True
        Me.Enabled = True

        Dialog2.Close()
        ' ReadSvcs replaces this sorter with one on Form1's sort column.
        Form1.ListView1.ListViewItemSorter = New Form1.ListViewSorter(0, Form1.ListViewSorter.EnumSortOrder.Ascending)
        Form1.ReadSvcs()
    End Sub

    Private Sub LoadServices()
        Dim services() As ServiceController

        'Go through all services
        services = ServiceController.GetServices()

        ' Each item is compared against every service by display name, so an item matching no
        ' service changes nothing.
        For Each item As ComponentFactory.Krypton.Toolkit.KryptonListItem In KryptonListBox1.Items
            For Each svc As ServiceController In services
                ' Errors from sc, Start or Stop, such as starting a service that is already
                ' running, are ignored so the remaining items still apply.
                Try
                    If svc.DisplayName = item.ShortText Then
                        If item.LongText = "Automatic" Then
                            ' Waiting for sc to finish sets the start type before Start is called.
                            Shell("sc config """ & svc.ServiceName & """ start= auto", AppWinStyle.Hide, True)
                            svc.Start()
                        ElseIf item.LongText = "Manual" Then
                            Shell("sc config """ & svc.ServiceName & """ start= demand", AppWinStyle.Hide, True)
                            ' For Manual, the check box decides between starting and stopping the
                            ' service.
                            If KryptonCheckBox1.Checked = True Then
                                svc.Start()
                            Else
                                svc.Stop()
                            End If
                        ElseIf item.LongText = "Disabled" Then
                            Shell("sc config """ & svc.ServiceName & """ start= disabled", AppWinStyle.Hide, True)
                            svc.Stop()

                        ElseIf item.LongText = "Automatic (Delayed)" Then
                            Shell("sc config """ & svc.ServiceName & """ start= delayed-auto", AppWinStyle.Hide, True)
                            svc.Start()
                        End If
                    End If
                Catch
                End Try
            Next
            Dialog2.ProgressBar1.PerformStep()
        Next
        MsgBox("Profile '" & KryptonLabel1.Text.Remove(0, 13) & "' applied successfully!", MsgBoxStyle.Information, "Gartalin Services Manager")
        Me.Close()
    End Sub
End Class


End Namespace
