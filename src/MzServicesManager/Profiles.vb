' Applies a saved list of startup types to Windows services. Each list row holds a service display
' name and a status text that is matched against the Main.status entries. The apply button runs sc
' config for each matching service and then starts or stops it. On load, the form takes Main's
' image list and fills its captions from a language XML file, which also supplies the completion
' message.
Imports System.ServiceProcess
Namespace MzServicesManager
Public Class Profiles
    Dim xmlDoc As New System.Xml.XmlDocument
    ''' <summary>
    ''' Completion message text, set by translate; it stays empty if the language file fails to
    ''' load.
    ''' </summary>
    Dim ok As String
    Private Sub KryptonButton2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton2.Click
        Me.Close()
    End Sub

    Private Sub KryptonButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton1.Click
        ' Maximum equals the row count, so one PerformStep per row fills the bar exactly.
        ProgressBar1.Maximum = ListView1.Items.Count
        ProgressBar1.Minimum = 0
        ProgressBar1.Step = 1
        KryptonPanel1.BringToFront()
        KryptonPanel1.Visible = True
        ' Lets the progress panel paint before the loop blocks the UI thread.
        Application.DoEvents()
        For Each item As ListViewItem In ListView1.Items
            For Each s As System.ServiceProcess.ServiceController In System.ServiceProcess.ServiceController.GetServices
                ' Any exception, such as starting a service that is already running, is discarded,
                ' and the inner loop keeps scanning the remaining services.
                Try
                    If s.DisplayName = item.Text Then
                        ' status(1) to (4) map to auto, delayed-auto, demand and disabled; a text
                        ' matching none leaves the service unchanged.
                        If item.SubItems(1).Text = Main.status(1) Then
                            ' Waiting for sc to exit ensures the start type is changed before
                            ' Start runs.
                            Shell("sc config """ & s.ServiceName & """ start= auto", vbHide, True)
                            s.Start()
                            Exit For
                        ElseIf item.SubItems(1).Text = Main.status(2) Then
                            Shell("sc config """ & s.ServiceName & """ start= delayed-auto", vbHide, True)
                            s.Start()
                            Exit For
                        ElseIf item.SubItems(1).Text = Main.status(3) Then
                            Shell("sc config """ & s.ServiceName & """ start= demand", vbHide, True)
                            ' Manual services are started only when this checkbox is ticked.
                            If KryptonCheckBox1.Checked Then
                                s.Start()
                            End If
                            Exit For
                        ElseIf item.SubItems(1).Text = Main.status(4) Then
                            Shell("sc config """ & s.ServiceName & """ start= disabled", vbHide, True)
                            s.Stop()
                            Exit For
                        End If
                    End If
                Catch
                End Try
            Next
            ProgressBar1.PerformStep()
        Next
        MsgBox(ok, MsgBoxStyle.Information, Main.Text)
        Main.Refresh_List()
        Me.Close()
    End Sub

    Private Sub Profiles_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        KryptonPanel1.Visible = False
        Me.ListView1.SmallImageList = Main.ImageList1
        translate(Main._Languuage_)
    End Sub
    Private Sub ListView1_ColumnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick
        ' Each click builds a new ascending sorter, so clicking the same column again does not
        ' reverse the order.
        Dim sorter As New ListViewSorter(e.Column, ListViewSorter.EnumSortOrder.Ascending)
        Me.ListView1.ListViewItemSorter = sorter
    End Sub
    Private Sub translate(ByVal language)
        Try
            Dim openPath As String = Application.StartupPath & "\Languages\" & language & ".xml"
            xmlDoc.Load(openPath)
            ' A missing element throws inside the loop, so translation stops there and keeps the
            ' captions already set.
            For Each node As Xml.XmlNode In xmlDoc.SelectNodes("MzUltimateTools/MzServicesManager")
                Me.KryptonLabel2.Text = node("ldname").InnerText
                Me.KryptonLabel1.Text = node("ldpath").InnerText
                Me.KryptonButton1.Text = node("ldbut").InnerText
                Me.KryptonButton2.Text = node("ldclose").InnerText
                Me.Text = node("loadtop").InnerText
                Me.KryptonCheckBox1.Text = node("ldman").InnerText
                Me.ListView1.Columns(0).Text = node("col1").InnerText
                Me.ListView1.Columns(1).Text = node("col3").InnerText
                ok = node("ldok").InnerText
            Next
        Catch
        End Try
    End Sub
End Class
End Namespace
