Imports WindowsApplication1

''' <summary>
''' Form1's profile tasks: save, view, load and apply (.mzs), and Optimize Services, through the
''' program's own dialogs.
''' </summary>
Public Class ProfileTests
    Inherits UiTest

    ''' <summary>
    ''' Drives Form1's profile links, its open and save dialogs, Dialog1 and Optimize_Dlg, then
    ''' checks the .mzs files, Dialog1's list and the service store. Each test instance gets its own
    ''' temporary folder, created in the constructor, so profile files from different tests never
    ''' meet. A .mzs line is a display name, an arrow "--&gt;" and a startup-type text. Applying a
    ''' profile sets each type through sc, starts or stops the service, and rebuilds Form1's list.
    ''' </summary>
    Private ReadOnly folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "profiles-" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        IO.Directory.CreateDirectory(folder)
    End Sub

    ''' <summary>
    ''' Always writes Mine.mzs in the test's folder, replacing any earlier one, and returns its path
    ''' for OpenProfile or the open dialog.
    ''' </summary>
    Private Function Profile(ByVal ParamArray lines As String()) As String
        Dim path As String = IO.Path.Combine(folder, "Mine.mzs")
        IO.File.WriteAllLines(path, lines)
        Return path
    End Function

    ''' <summary>
    ''' Renders Dialog1's list as short|long pairs: the display name and the type text that a line
    ''' was split into.
    ''' </summary>
    Private Shared Function Items(ByVal dialog As Dialog1) As String()
        Return dialog.KryptonListBox1.Items.Cast(Of ComponentFactory.Krypton.Toolkit.KryptonListItem)().Select(Function(i) i.ShortText & "|" & i.LongText).ToArray()
    End Function

    ''' <summary>
    ''' Opens a profile with a link (Load or View) and the open dialog, as a user picks a file.
    ''' </summary>
    Private Shared Function Open(ByVal form As Form1, ByVal link As String, ByVal path As String) As List(Of String)
        ' The returned list holds the messages shown, so an empty list means the profile opened
        ' without error.
        Return Answering(Sub() Click(DirectCast(Member(form, link), Control)), DirectCast(Member(form, "OpenFileDialog1"), FileDialog), path)
    End Function

    <Fact>
    Public Sub SaveWritesEveryRowWithItsStartupType()
        Dim form As Form1 = Shown()
        Dim path As String = IO.Path.Combine(folder, "Saved.mzs")
        ' Saving writes one line per row, made of the display name, an arrow and the type text as
        ' the list shows it.
        Dim messages As List(Of String) = Answering(Sub() Click(form.KryptonLinkLabel13), DirectCast(Member(form, "SaveFileDialog1"), FileDialog), path)
        Assert.Equal({"Profile 'Saved.mzs' created successfully!"}, messages)
        Dim lines As String() = IO.File.ReadAllLines(path)
        Assert.Equal(9, lines.Length)
        Assert.Contains("Windows Update-->Automatic (Delayed)", lines)
        Assert.Contains("Fax-->Disabled", lines)
    End Sub

    <Fact>
    Public Sub ViewShowsTheProfileWithClose()
        Dim form As Form1 = Shown()
        ' View opens Dialog1 read-only: its button reads Close, and the force-start checkbox is
        ' hidden.
        Assert.Empty(Open(form, "KryptonLinkLabel9", Profile("Fax-->Manual", "Print Spooler-->Disabled")))
        Dim dialog As Dialog1 = My.MyProject.Forms.Dialog1
        Assert.True(dialog.Visible)
        Assert.Equal({"Fax|Manual", "Print Spooler|Disabled"}, Items(dialog))
        Assert.Equal("Profile Name: Mine.mzs", dialog.KryptonLabel1.Text)
        Assert.Equal("Location: " & folder, dialog.KryptonLabel2.Text)
        Assert.Equal("Close", dialog.KryptonButton1.Text)
        Assert.False(dialog.KryptonCheckBox1.Visible)
        Click(dialog.KryptonButton1)
        Assert.True(dialog.IsDisposed)
    End Sub

    ''' <summary>
    ''' Load Now! disables both forms, steps Dialog2's bar once per item, sets each type through sc,
    ''' starts or stops the service, and rebuilds Form1's list.
    ''' </summary>
    <Fact>
    Public Sub LoadAppliesTheProfileAndRebuildsTheList()
        Dim form As Form1 = Shown()
        Open(form, "KryptonLinkLabel14", Profile("Application Experience-->Automatic", "Print Spooler-->Disabled", "Acme Backup Agent-->Manual"))
        Dim dialog As Dialog1 = My.MyProject.Forms.Dialog1
        Assert.Equal("Load Now!", dialog.KryptonButton1.Text)
        Assert.True(dialog.KryptonCheckBox1.Visible)
        Dim during As String = ""
        ' The callback runs while the success box is up, before Dialog1 closes. It sees both forms
        ' disabled and the bar stepped once for each of the three items.
        Dim messages As List(Of String) = Answering(Sub() Click(dialog.KryptonButton1), onMessage:=
            Sub() during = form.Enabled & " " & dialog.Enabled & " " & My.MyProject.Forms.Dialog2.ProgressBar1.Value & "/" & My.MyProject.Forms.Dialog2.ProgressBar1.Maximum)
        ' The success text has a space before the file name, and it is matched exactly as shown.
        Assert.Equal({"Profile ' Mine.mzs' applied successfully!"}, messages)
        Assert.Equal("False False 3/5", during)
        Assert.True(dialog.IsDisposed)
        Assert.True(form.Enabled)
        Assert.Equal({"Running", "Automatic"}, StatusAndType(form.ListView1, "Application Experience"))
        Assert.Equal({"Stopped", "Disabled"}, StatusAndType(form.ListView1, "Print Spooler"))
        ' Acme Backup Agent is Manual yet ends Running even though the test never touched the
        ' checkbox, so Dialog1 opens with it ticked.
        Assert.Equal({"Running", "Manual"}, StatusAndType(form.ListView1, "Acme Backup Agent"))
        ' Start 4 is the value sc writes for disabled.
        Assert.Equal(4, Stored("Spooler", "Start"))
    End Sub

    <Fact>
    Public Sub ApplyingAfterSortingByAColumnListsEveryRowInThatOrder()
        Dim form As Form1 = Shown()
        Dim count As Integer = form.ListView1.Items.Count
        ' Sorting by the type column first checks that the list rebuilt after applying keeps every
        ' row and stays in ordinal order of that column.
        ClickColumn(form.ListView1, 2)
        Open(form, "KryptonLinkLabel14", Profile("Fax-->Manual"))
        Dim messages As List(Of String) = Answering(Sub() Click(My.MyProject.Forms.Dialog1.KryptonButton1))
        Assert.Equal({"Profile ' Mine.mzs' applied successfully!"}, messages)
        Dim types As String() = form.ListView1.Items.Cast(Of ListViewItem)().Select(Function(r) r.SubItems(2).Text).ToArray()
        Assert.Equal(count, types.Length)
        Assert.Equal(types.OrderBy(Function(t) t, StringComparer.Ordinal), types)
    End Sub

    <Fact>
    Public Sub OptimizeOffersTopPerformanceReadyToApply()
        Dim form As Form1 = Shown()
        Click(form.KryptonLinkLabel7)
        Dim optimize As Optimize_Dlg = My.MyProject.Forms.Optimize_Dlg
        Assert.True(optimize.Visible)
        ' The optimize button opens Profiles\Top Performance.mzs from beside the program in
        ' Dialog1, ready to apply, and closes itself.
        Click(optimize.KryptonButton1)
        Assert.True(optimize.IsDisposed)
        Dim dialog As Dialog1 = My.MyProject.Forms.Dialog1
        Assert.Equal("Profile Name: Top Performance.mzs", dialog.KryptonLabel1.Text)
        Assert.Contains("Tablet PC Input Service|Disabled", Items(dialog))
        Assert.Equal("Load Now!", dialog.KryptonButton1.Text)
        Assert.True(dialog.KryptonCheckBox1.Visible)
        Answering(Sub() Click(dialog.KryptonButton1))
        ' TabletInputService ends with Start 4, disabled through sc, and Status 1, stopped.
        Assert.Equal({4, 1}, {Stored("TabletInputService", "Start"), Stored("TabletInputService", "Status")})
        Assert.Equal("Disabled", Row(form.ListView1, "Certificate Propagation").SubItems(2).Text)
    End Sub

    <Fact>
    Public Sub ALineSplitsAtItsFirstArrow()
        Dim form As Form1 = Shown()
        ' A line splits at its first arrow only, so everything after that arrow, later arrows
        ' included, becomes the type text.
        form.OpenProfile(Profile("Odd-->Name-->Manual"))
        Assert.Equal({"Odd|Name-->Manual"}, Items(My.MyProject.Forms.Dialog1))
    End Sub

    <Fact>
    Public Sub ACorruptProfileSaysSoAndKeepsTheLinesReadBeforeIt()
        Dim form As Form1 = Shown()
        ' Parsing stops at the first line without an arrow. One message is shown, the lines read
        ' before it stay in the list, and Dialog1 is not shown.
        Dim messages As List(Of String) = Answering(Sub() form.OpenProfile(Profile("Fax-->Manual", "broken", "Print Spooler-->Disabled")))
        Assert.Equal({"Error, loading profile. Maybe the profile is corrupted"}, messages)
        Dim dialog As Dialog1 = My.MyProject.Forms.Dialog1
        Assert.Equal({"Fax|Manual"}, Items(dialog))
        Assert.False(dialog.Visible)
    End Sub

    ''' <summary>
    ''' A Manual service is started when the checkbox is ticked and stopped when it is not.
    ''' </summary>
    <Theory>
    <InlineData(True, 4)>
    <InlineData(False, 1)>
    Public Sub ManualServicesFollowTheCheckbox(ByVal forceStart As Boolean, ByVal status As Integer)
        ' One service is stopped and the other started before loading, so both starting states are
        ' covered. Ticked starts both (Status 4), and cleared stops both (Status 1).
        Call New System.ServiceProcess.ServiceController("TabletInputService").Stop()
        Call New System.ServiceProcess.ServiceController("AcmeBackup").Start()
        Dim form As Form1 = Shown()
        form.OpenProfile(Profile("Tablet PC Input Service-->Manual", "Acme Backup Agent-->Manual"))
        Dim dialog As Dialog1 = My.MyProject.Forms.Dialog1
        dialog.KryptonCheckBox1.Checked = forceStart
        Answering(Sub() Click(dialog.KryptonButton1))
        Assert.Equal({status, status}, {Stored("TabletInputService", "Status"), Stored("AcmeBackup", "Status")})
    End Sub

    <Fact>
    Public Sub AnUnknownDisplayNameIsLeftAlone()
        Dim form As Form1 = Shown()
        ' An unknown display name and an unknown type text change nothing: the list and Fax's
        ' Start 4 stay as they were, yet applying still reports success.
        form.OpenProfile(Profile("No Such Service-->Disabled", "Fax-->Sometimes"))
        Dim before As String = String.Join(",", form.ListView1.Items.Cast(Of ListViewItem)().Select(Function(r) r.Text & r.SubItems(1).Text & r.SubItems(2).Text))
        Dim messages As List(Of String) = Answering(Sub() Click(My.MyProject.Forms.Dialog1.KryptonButton1))
        Assert.Equal({"Profile ' Mine.mzs' applied successfully!"}, messages)
        Assert.Equal(before, String.Join(",", form.ListView1.Items.Cast(Of ListViewItem)().Select(Function(r) r.Text & r.SubItems(1).Text & r.SubItems(2).Text)))
        Assert.Equal(4, Stored("Fax", "Start"))
    End Sub
End Class
