Imports System.Reflection
Imports System.ServiceProcess
Imports Microsoft.Win32
Imports WindowsApplication1

''' <summary>
''' Form1's service tasks, through its own handlers, the service-manager stand-in and sc.
''' </summary>
Public Class ServiceTests
    Inherits UiTest

    ''' <summary>
    ''' Returns the row's text and then each sub-item's text in column order. In WinForms,
    ''' SubItems(0) is the item's own text, so index 0 is the name column and index 4 is the key
    ''' name used with Stored.
    ''' </summary>
    Private Shared Function Texts(ByVal item As ListViewItem) As String()
        Return item.SubItems.Cast(Of ListViewItem.ListViewSubItem)().Select(Function(s) s.Text).ToArray()
    End Function

    ''' <summary>
    ''' Lists the numbers of the enabled task links, space-separated, in the order the keys were
    ''' added. Link 1, the refresh, is not included, so "" means no task link is enabled.
    ''' </summary>
    Private Shared Function EnabledLinks(ByVal form As Form1) As String
        Dim links As New Dictionary(Of Integer, Control) From {
            {2, form.KryptonLinkLabel2}, {3, form.KryptonLinkLabel3}, {4, form.KryptonLinkLabel4},
            {5, form.KryptonLinkLabel5}, {6, form.KryptonLinkLabel6}, {10, form.KryptonLinkLabel10}}
        Return String.Join(" ", links.Where(Function(l) l.Value.Enabled).Select(Function(l) l.Key))
    End Function

    ''' <summary>
    ''' The Start/Stop toggle's caption and whether the toggle, Automatic, Delayed, Manual and Disable
    ''' items are enabled.
    ''' </summary>
    Private Shared Function MenuState(ByVal form As Form1) As String()
        ' Returns six strings: the toggle's caption, then five Enabled flags as "True" or "False".
        ' The arrays in ContextMenuMirrorsTheLinksWhenItOpens are compared against this layout.
        Return {form.ToolStripMenuItem2.Text, form.ToolStripMenuItem2.Enabled.ToString(), form.ToolStripMenuItem3.Enabled.ToString(),
                form.DelayedAutoStartToolStripMenuItem.Enabled.ToString(), form.ToolStripMenuItem4.Enabled.ToString(), form.ToolStripMenuItem5.Enabled.ToString()}
    End Function

    Private Shared Sub OpenMenu(ByVal form As Form1)
        ' Shows the menu at the list's top-left corner. Pump then processes the pending messages,
        ' so the items have been updated before MenuState reads them.
        form.ContextMenuStrip1.Show(form.ListView1, Drawing.Point.Empty)
        Pump()
    End Sub

    <Fact>
    Public Sub ListsEveryWin32ServiceWithItsColumns()
        Dim form As Form1 = Shown()
        ' Nine rows come from the seeded store, and the driver entry named TCP/IP Protocol Driver
        ' must not be among them.
        Assert.Equal(9, form.ListView1.Items.Count)
        Assert.DoesNotContain(form.ListView1.Items.Cast(Of ListViewItem)(), Function(r) r.Text = "TCP/IP Protocol Driver")
        Dim spooler As String() = Texts(Row(form.ListView1, "Print Spooler"))
        ' Columns 0–3 are name, status, startup type and path. The expected path is the Windows
        ' folder resolved at run time plus System32\spoolsv.exe.
        Assert.Equal({"Print Spooler", "Running", "Automatic", Environment.GetFolderPath(Environment.SpecialFolder.Windows) & "\System32\spoolsv.exe"}, spooler.Take(4))
        Assert.Equal("Spooler", spooler(4), ignoreCase:=True)
        ' Columns 5 and 6 are description and dependencies; a service with no dependencies shows
        ' "None".
        Assert.Equal({"Loads files to memory for later printing.", "Remote Procedure Call (RPC)"}, spooler.Skip(5))
        Dim acme As String() = Texts(Row(form.ListView1, "Acme Backup Agent"))
        Assert.Equal({"Stopped", "Manual", "C:\Program Files\Acme Backup\agent.exe"}, acme.Skip(1).Take(3))
        Assert.Equal({"Backs up the Documents folder every night.", "None"}, acme.Skip(5))
    End Sub

    <Fact>
    Public Sub SelectingARowByClickOrArrowKeyShowsItsDetailsAndAllowedTasks()
        Dim form As Form1 = Shown()
        SelectRow(form.ListView1, "Fax")
        Assert.StartsWith("Enables you to send and receive faxes", form.kryptonrichtextbox1.Text)
        Assert.Contains("Print Spooler", form.kryptonrichtextbox2.Text)
        ' Fax gives "4 5 10", the same set as the Disabled/Stopped case of
        ' TaskLinksFollowTheRowsTypeAndStatus.
        Assert.Equal("4 5 10", EnabledLinks(form))

        form.ListView1.SelectedItems.Clear()
        Row(form.ListView1, "Print Spooler").Selected = True
        ' No real keystroke reaches the list, so the protected OnKeyUp is invoked directly. The
        ' selection is set first so the handler reads Print Spooler, giving the Automatic/Running
        ' set "3 5 6 10".
        GetType(Control).GetMethod("OnKeyUp", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(form.ListView1, {New KeyEventArgs(Keys.Down)})
        Assert.Equal("Loads files to memory for later printing.", form.kryptonrichtextbox1.Text)
        Assert.Equal("3 5 6 10", EnabledLinks(form))
    End Sub

    <Fact>
    Public Sub RefreshRebuildsTheListFromTheStore()
        Dim form As Form1 = Shown()
        ' Starts the service outside the form, so the row keeps its old status until link 1
        ' rebuilds the list. After that rebuild, no task link is expected to be enabled.
        Call New ServiceController("AcmeBackup").Start()
        Click(form.KryptonLinkLabel1)
        Assert.Equal("Running", Row(form.ListView1, "Acme Backup Agent").SubItems(1).Text)
        Assert.Equal("", EnabledLinks(form))

        Call New ServiceController("AcmeBackup").Stop()
        ' ToolStripMenuItem1 is a second route to the same refresh; PerformClick raises Click even
        ' while the menu is closed.
        form.ToolStripMenuItem1.PerformClick()
        Pump()
        Assert.Equal("Stopped", Row(form.ListView1, "Acme Backup Agent").SubItems(1).Text)
    End Sub

    <Fact>
    Public Sub StartLinkStartsTheSelectedService()
        Dim form As Form1 = Shown()
        SelectRow(form.ListView1, "Application Experience")
        Click(form.KryptonLinkLabel2)
        Assert.Equal("Running", Row(form.ListView1, "Application Experience").SubItems(1).Text)
        ' The store holds Status 4 for a running service and 1 for a stopped one, the Win32
        ' service-state values.
        Assert.Equal(4, Stored("AeLookupSvc", "Status"))
        ' The set "3 4 6 10" is the Manual/Running case, so Application Experience is a Manual
        ' service.
        Assert.Equal("3 4 6 10", EnabledLinks(form))
    End Sub

    ''' <summary>
    ''' Stop through the context menu's Start/Stop toggle; the running services that depend on the
    ''' stopped one stop with it.
    ''' </summary>
    <Fact>
    Public Sub MenuToggleStopsTheServiceAndItsRunningDependents()
        Dim form As Form1 = Shown()
        SelectRow(form.ListView1, "Remote Procedure Call (RPC)")
        ' The toggle's caption is checked after the menu opens, and it reads "Stop" because RPC is
        ' running.
        OpenMenu(form)
        Assert.Equal("Stop", form.ToolStripMenuItem2.Text)
        form.ToolStripMenuItem2.PerformClick()
        Pump()
        Assert.Equal("Stopped", Row(form.ListView1, "Remote Procedure Call (RPC)").SubItems(1).Text)
        ' Each listed service, RPC itself and every running dependent, must read Status 1 in the
        ' store.
        For Each service As String In {"RpcSs", "Spooler", "wuauserv", "winmgmt", "TabletInputService"}
            Assert.Equal(1, Stored(service, "Status"))
        Next
        ' The refresh shows that the dependents' new state also reaches the list, not only the
        ' store.
        Click(form.KryptonLinkLabel1)
        Assert.Equal("Stopped", Row(form.ListView1, "Print Spooler").SubItems(1).Text)
    End Sub

    <Theory>
    <InlineData("Windows Update", "KryptonLinkLabel4", 2, 0, "Automatic")>
    <InlineData("Fax", "KryptonLinkLabel5", 3, 0, "Manual")>
    <InlineData("Application Experience", "KryptonLinkLabel6", 4, 0, "Disabled")>
    <InlineData("Print Spooler", "KryptonLinkLabel10", 2, 1, "Automatic (Delayed)")>
    Public Sub StartupTypeLinksSetTheTypeThroughSc(ByVal service As String, ByVal link As String, ByVal start As Integer, ByVal delayed As Integer, ByVal shown As String)
        ' Ui.Shown is qualified because the parameter named shown hides the module's function.
        Dim form As Form1 = Ui.Shown()
        SelectRow(form.ListView1, service)
        ' The key name is read from column 4 before the click, since the store is addressed by key
        ' and not by display name.
        Dim key As String = Row(form.ListView1, service).SubItems(4).Text
        Click(DirectCast(Member(form, link), Control))
        Assert.Equal(shown, Row(form.ListView1, service).SubItems(2).Text)
        ' For example, Print Spooler with link 10 stores Start 2 and DelayedAutoStart 1 and shows
        ' "Automatic (Delayed)", while links 4–6 store Start 2, 3 or 4 with DelayedAutoStart 0.
        Assert.Equal(start, Stored(key, "Start"))
        Assert.Equal(delayed, Stored(key, "DelayedAutoStart"))
        ' After the refresh, the type column is rebuilt from the store, so it must still match.
        Click(form.KryptonLinkLabel1)
        Assert.Equal(shown, Row(form.ListView1, service).SubItems(2).Text)
    End Sub

    <Fact>
    Public Sub SortColumnIsKeptAfterRefresh()
        Dim form As Form1 = Shown()
        ' Sorts by the status column; the refresh must keep that sort.
        ClickColumn(form.ListView1, 1)
        Click(form.KryptonLinkLabel1)
        Dim statuses As String() = form.ListView1.Items.Cast(Of ListViewItem)().Select(Function(r) r.SubItems(1).Text).ToArray()
        ' Ordinal order puts "Running" before "Stopped", so the array must equal its own sorted
        ' copy and start with Running.
        Assert.Equal(statuses.OrderBy(Function(s) s, StringComparer.Ordinal), statuses)
        Assert.Equal("Running", statuses(0))
    End Sub

    <Fact>
    Public Sub ContextMenuMirrorsTheLinksWhenItOpens()
        Dim form As Form1 = Shown()
        SelectRow(form.ListView1, "Print Spooler")
        OpenMenu(form)
        ' Print Spooler is Automatic and running, so the toggle reads Stop and the Automatic item
        ' is off.
        Assert.Equal({"Stop", "True", "False", "True", "True", "True"}, MenuState(form))
        form.ContextMenuStrip1.Close()

        SelectRow(form.ListView1, "Fax")
        OpenMenu(form)
        ' Fax is disabled and stopped, so both Start and Disable are off.
        Assert.Equal({"Start", "False", "True", "True", "True", "False"}, MenuState(form))
        form.ToolStripMenuItem4.PerformClick()
        Pump()
        Assert.Equal(3, Stored("Fax", "Start"))
    End Sub

    <Theory>
    <InlineData("""C:\Program Files\App\svc.exe"" -run", "C:\Program Files\App\svc.exe")>
    <InlineData("C:\x\svc.exe /run", "C:\x\svc.exe ")>
    <InlineData("C:\Windows\system32\svchost.exe -k netsvcs", "C:\Windows\system32\svchost.exe ")>
    <InlineData("C:\my-tools\app.exe", "C:\my-tools\app.exe")>
    <InlineData("%ProgramFiles%\App\a.exe", "C:\Program Files\App\a.exe")>
    <InlineData("""only-leading-quote", "")>
    Public Sub PathCleaningCutsArgumentsAndExpandsFolders(ByVal imagePath As String, ByVal cleaned As String)
        ' Tropopoiisi is private, so it is fetched by reflection and invoked on a new Form1.
        ' Expected results: a quoted path loses its quotes and arguments; an unquoted path is cut
        ' before a " /" or " -" argument but keeps the space; a hyphen inside a folder name
        ' survives; a lone leading quote gives "".
        Dim clean As MethodInfo = GetType(Form1).GetMethod("Tropopoiisi", BindingFlags.NonPublic Or BindingFlags.Instance)
        Assert.Equal(cleaned, clean.Invoke(New Form1(), {imagePath}))
    End Sub

    <Fact>
    Public Sub PathCleaningExpandsSystemRootAndThrowsOnAMissingPath()
        Dim clean As MethodInfo = GetType(Form1).GetMethod("Tropopoiisi", BindingFlags.NonPublic Or BindingFlags.Instance)
        ' The lowercase %systemroot% still expands to the Windows folder.
        Assert.Equal(Environment.GetFolderPath(Environment.SpecialFolder.Windows) & "\drivers\a.sys", clean.Invoke(New Form1(), {"%systemroot%\drivers\a.sys"}))
        ' Invoke wraps any exception in TargetInvocationException, so the NullReferenceException
        ' from a Nothing path is read from InnerException.
        Dim thrown As TargetInvocationException = Assert.Throws(Of TargetInvocationException)(Function() clean.Invoke(New Form1(), {Nothing}))
        Assert.IsType(Of NullReferenceException)(thrown.InnerException)
    End Sub

    ''' <summary>
    ''' Start 1 matches no type, so the row gets no type column and its path moves into column 2.
    ''' </summary>
    <Theory>
    <InlineData(2, 0, "Automatic")>
    <InlineData(2, 1, "Automatic (Delayed)")>
    <InlineData(3, 1, "Manual")>
    <InlineData(4, 0, "Disabled")>
    <InlineData(1, 0, "C:\Program Files\Acme Backup\agent.exe")>
    Public Sub StartupTypeColumnFollowsStartAndDelayedAutoStart(ByVal start As Integer, ByVal delayed As Integer, ByVal column As String)
        ' Both values are written before Shown, so the first fill reads them. DelayedAutoStart
        ' changes the type only with Start 2: for example, Start 3 with 1 still shows Manual.
        Store("AcmeBackup", "Start", start)
        Store("AcmeBackup", "DelayedAutoStart", delayed)
        Assert.Equal(column, Row(Shown().ListView1, "Acme Backup Agent").SubItems(2).Text)
    End Sub

    <Theory>
    <InlineData("Automatic", "Running", "3 5 6 10")>
    <InlineData("Automatic", "Stopped", "2 5 6 10")>
    <InlineData("Manual", "Running", "3 4 6 10")>
    <InlineData("Manual", "Stopped", "2 4 6 10")>
    <InlineData("Disabled", "Running", "3 4 5 10")>
    <InlineData("Disabled", "Stopped", "4 5 10")>
    <InlineData("Automatic (Delayed)", "Running", "3 4 5 6")>
    <InlineData("Automatic (Delayed)", "Stopped", "2 4 5 6")>
    Public Sub TaskLinksFollowTheRowsTypeAndStatus(ByVal type As String, ByVal status As String, ByVal enabled As String)
        Dim form As Form1 = Shown()
        Dim item As ListViewItem = Row(form.ListView1, "Acme Backup Agent")
        ' The row's texts are overwritten in place, so the links follow the row's text and not the
        ' store. The rules the cases trace: 2 when stopped and not Disabled, 3 when running, and
        ' the link of the current type is off (4 Automatic, 5 Manual, 6 Disabled, 10 Delayed).
        item.SubItems(1).Text = status
        item.SubItems(2).Text = type
        SelectRow(form.ListView1, "Acme Backup Agent")
        Assert.Equal(enabled, EnabledLinks(form))
    End Sub

    ''' <summary>
    ''' The service was disabled behind the list's back: the start fails and the row keeps its status.
    ''' </summary>
    <Fact>
    Public Sub StartingADisabledServiceSaysError()
        Dim form As Form1 = Shown()
        SelectRow(form.ListView1, "Application Experience")
        ' The store is changed after selection, so the row still shows a startable Manual service
        ' with link 2 enabled. Answering reads and closes the resulting message box.
        Store("AeLookupSvc", "Start", 4)
        Assert.Equal({"Error."}, Answering(Sub() Click(form.KryptonLinkLabel2)))
        Assert.Equal("Stopped", Row(form.ListView1, "Application Experience").SubItems(1).Text)
        ' The failed start must leave Status 1 in the store as well as in the row.
        Assert.Equal(1, Stored("AeLookupSvc", "Status"))
    End Sub
End Class
