Imports Microsoft.Win32
Imports MzServicesManager

''' <summary>
''' The other version's screens, Main and Profiles, opened as a try would open them.
''' </summary>
Public Class MainTests
    Inherits UiTest

    ''' <summary>
    ''' Drives the Main form through its default instance as a user would, then checks what it shows
    ''' and what it writes: the per-user Settings key, which keeps the language, the theme and, in
    ''' its MzServicesManager subkey, one service description per display name; saved profile files;
    ''' and the service store under HKLM\SYSTEM\CurrentControlSet\Services that ServiceController
    ''' and sc read and write. Each test opens Main through Opened and works it through links, menu
    ''' items and the dialogs they open. The tests run one at a time because they share the default
    ''' forms and that one store.
    ''' </summary>
    Private Const Settings As String = "HKEY_CURRENT_USER\Software\Gartalin Ultimate Tools"

    ''' <summary>
    ''' Pump follows Show so that the form's load work has run before a test reads its list or
    ''' texts.
    ''' </summary>
    Private Shared Function Opened() As Main
        Dim form As Main = My.MyProject.Forms.Main
        form.Show()
        Pump()
        Return form
    End Function

    <Fact>
    Public Sub OpensWithTranslatedTextsAndCachedDescriptions()
        Dim form As Main = Opened()
        ' The store offers nine services to GetServices: subkeys with a DisplayName and a Win32
        ' Type bit. That is also why a saved profile has nine lines.
        Assert.Equal(9, form.ListView1.Items.Count)
        ' With no cache present, opening Main stores each service's description under its display
        ' name.
        Assert.Equal("Loads files to memory for later printing.", Registry.GetValue(Settings & "\MzServicesManager", "Print Spooler", Nothing))
        Assert.Equal("Load Profile", form.KryptonLinkLabel15.Text)
        Dim spooler As ListViewItem = Row(form.ListView1, "Print Spooler")
        Assert.Equal({"Running", "Automatic"}, {spooler.SubItems(1).Text, spooler.SubItems(2).Text})
        SelectRow(form.ListView1, "Print Spooler")
        ' The caption and the description are joined by a bare carriage return (vbCr), not by
        ' vbCrLf.
        Assert.Equal("Service description:" & vbCr & "Loads files to memory for later printing.", form.KryptonRichTextBox1.Text)
    End Sub

    <Fact>
    Public Sub AnExistingDescriptionCacheIsKept()
        ' Even one existing value counts as a cache. Main shows it in column 5 and writes nothing
        ' else, so Print Spooler stays absent from the key.
        Registry.SetValue(Settings & "\MzServicesManager", "Fax", "Cached before")
        Dim form As Main = Opened()
        Assert.Equal("Cached before", Row(form.ListView1, "Fax").SubItems(5).Text)
        Assert.Null(Registry.GetValue(Settings & "\MzServicesManager", "Print Spooler", Nothing))
    End Sub

    ''' <summary>
    ''' Start 2 is Automatic, or Automatic (Delayed) when DelayedAutoStart is 1. Start 3 is Manual
    ''' whatever the delay value, 4 is Disabled, and 1 maps to no text, so Check_StartUp_Type
    ''' returns Nothing.
    ''' </summary>
    <Theory>
    <InlineData(2, 1, "Automatic (Delayed)")>
    <InlineData(2, 0, "Automatic")>
    <InlineData(3, 1, "Manual")>
    <InlineData(4, 0, "Disabled")>
    <InlineData(1, 0, Nothing)>
    Public Sub StartupTypeFollowsStartAndDelayedAutoStart(ByVal start As Integer, ByVal delayed As Integer, ByVal type As String)
        Store("AcmeBackup", "Start", start)
        Store("AcmeBackup", "DelayedAutoStart", delayed)
        Assert.Equal(type, Opened().Check_StartUp_Type("AcmeBackup"))
    End Sub

    <Fact>
    Public Sub AMissingLanguageFallsBackToEnglish()
        ' A language with no file makes Main show exactly one message and fall back to English.
        ' The startup types in the list are English too.
        Registry.SetValue(Settings, "MzServicesManager_Language", "Klingon")
        Dim form As Main = Nothing
        Dim messages As List(Of String) = Answering(Sub() form = Opened())
        Assert.Equal({"An error has occurred, while loading the language file. The default language file (English) will be loaded."}, messages)
        Assert.Equal("Load Profile", form.KryptonLinkLabel15.Text)
        Assert.Equal("Automatic", Row(form.ListView1, "Print Spooler").SubItems(2).Text)
    End Sub

    <Fact>
    Public Sub LanguageMenuListsTheFileAndReloads()
        Dim form As Main = Opened()
        ' The context menu is opened before its language submenu is read; that submenu then holds
        ' exactly one item, English.
        form.ContextMenuStrip1.Show(form, Drawing.Point.Empty)
        Pump()
        Dim english As ToolStripItem = form.LanguageToolStripMenuItem.DropDownItems.Cast(Of ToolStripItem)().Single()
        Assert.Equal("English", english.Text)
        ' AcmeBackup is disabled in the store behind the form's back. Seeing Disabled after the
        ' click shows that choosing a language reloads the service list as well as the texts.
        Store("AcmeBackup", "Start", 4)
        english.PerformClick()
        Pump()
        Assert.Equal("English", Registry.GetValue(Settings, "MzServicesManager_Language", Nothing))
        Assert.Equal("Disabled", Row(form.ListView1, "Acme Backup Agent").SubItems(2).Text)
    End Sub

    <Fact>
    Public Sub ThemeIsStoredSetAndCheckedAgain()
        Dim form As Main = Opened()
        ' Choosing a theme stores its menu caption, sets the KryptonManager's palette mode, and
        ' moves the check mark when the menu opens again.
        form.Office2007BlackToolStripMenuItem.PerformClick()
        Pump()
        Assert.Equal("Office 2007 - Black", Registry.GetValue(Settings, "MzServicesManager_Theme", Nothing))
        Assert.Equal(ComponentFactory.Krypton.Toolkit.PaletteModeManager.Office2007Black, DirectCast(Member(form, "KryptonManager1"), ComponentFactory.Krypton.Toolkit.KryptonManager).GlobalPaletteMode)
        form.ContextMenuStrip1.Show(form, Drawing.Point.Empty)
        Pump()
        Assert.True(form.Office2007BlackToolStripMenuItem.Checked)
        Assert.False(form.Office2010BlueToolStripMenuItem.Checked)
    End Sub

    <Fact>
    Public Sub LinksStartStopAndSetTheStartupType()
        Dim form As Main = Opened()
        SelectRow(form.ListView1, "Application Experience")
        Click(form.KryptonLinkLabel2)
        Assert.Equal("Running", Row(form.ListView1, "Application Experience").SubItems(1).Text)
        SelectRow(form.ListView1, "Application Experience")
        Click(form.KryptonLinkLabel3)
        Assert.Equal("Stopped", Row(form.ListView1, "Application Experience").SubItems(1).Text)
        Click(form.KryptonLinkLabel7)
        Assert.Equal("Disabled", Row(form.ListView1, "Application Experience").SubItems(2).Text)
        ' After Start, Stop and Disabled the store holds Status 1, which is
        ' ServiceControllerStatus.Stopped, and Start 4, the number sc writes for disabled.
        Assert.Equal({1, 4}, {Stored("AeLookupSvc", "Status"), Stored("AeLookupSvc", "Start")})
    End Sub

    ''' <summary>
    ''' Profile numbers: Disabled 0, Manual 1, Automatic 2, Automatic (Delayed) 3.
    ''' </summary>
    <Fact>
    Public Sub ProfilesSaveAndLoadTheirNumbers()
        Dim form As Main = Opened()
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".mzp")
        Dim saved As List(Of String) = Answering(Sub() Click(form.KryptonLinkLabel16), DirectCast(Member(form, "SaveFileDialog1"), FileDialog), path)
        Assert.Equal({"Profile '" & IO.Path.GetFileName(path) & "' created successfully!"}, saved)
        ' The lines are compared in lower case, so the check holds whatever case the saved service
        ' names carry. Each line is a service name, an arrow and a profile number.
        Dim lines As String() = IO.File.ReadAllLines(path).Select(Function(l) l.ToLowerInvariant()).ToArray()
        Assert.Equal(9, lines.Length)
        Assert.Contains("fax-->0", lines)
        Assert.Contains("aelookupsvc-->1", lines)
        Assert.Contains("spooler-->2", lines)
        Assert.Contains("wuauserv-->3", lines)

        Dim name As Func(Of String, String) = Function(text) Row(form.ListView1, text).SubItems(4).Text
        ' The file is rewritten with service names taken from column 4 of the list and the numbers
        ' 3, 0, 2 and 1. Loading it must show display names with type texts, ordered by display
        ' name rather than by file order.
        IO.File.WriteAllLines(path, {name("Fax") & "-->3", name("Print Spooler") & "-->0", name("Application Experience") & "-->2", name("Windows Update") & "-->1"})
        Answering(Sub() Click(form.KryptonLinkLabel15), DirectCast(Member(form, "OpenFileDialog1"), FileDialog), path)
        Dim profiles As Profiles = My.MyProject.Forms.Profiles
        ' Load Profile opens the Profiles form with its apply button visible.
        Assert.True(profiles.KryptonButton1.Visible)
        Dim shown As String() = profiles.ListView1.Items.Cast(Of ListViewItem)().Select(Function(r) r.Text & "|" & r.SubItems(1).Text).ToArray()
        Assert.Equal({"Application Experience|Automatic", "Fax|Automatic (Delayed)", "Print Spooler|Disabled", "Windows Update|Manual"}, shown)
    End Sub

    <Fact>
    Public Sub ProfilesAppliesTheProfileAndRefreshesMain()
        Dim form As Main = Opened()
        Dim profiles As Profiles = My.MyProject.Forms.Profiles
        profiles.Show()
        Pump()
        ' Rows are added by hand so that only applying is tested. With the checkbox cleared, the
        ' Manual Acme Backup Agent ends Stopped.
        profiles.ListView1.Items.Add("Application Experience").SubItems.Add("Automatic")
        profiles.ListView1.Items.Add("Print Spooler").SubItems.Add("Disabled")
        profiles.ListView1.Items.Add("Acme Backup Agent").SubItems.Add("Manual")
        profiles.KryptonCheckBox1.Checked = False
        Dim messages As List(Of String) = Answering(Sub() Click(profiles.KryptonButton1))
        Assert.Equal({"Profile applied successfully!"}, messages)
        ' Applying steps the progress bar all the way to its maximum.
        Assert.Equal(profiles.ProgressBar1.Maximum, profiles.ProgressBar1.Value)
        Assert.Equal({"Running", "Automatic"}, StatusAndType(form.ListView1, "Application Experience"))
        Assert.Equal({"Stopped", "Disabled"}, StatusAndType(form.ListView1, "Print Spooler"))
        Assert.Equal({"Stopped", "Manual"}, StatusAndType(form.ListView1, "Acme Backup Agent"))
    End Sub

    <Fact>
    Public Sub AboutOptimizeUpdatesAndExit()
        Dim form As Main = Opened()
        ' About reads My.Application.Info, which here describes the test runner.
        Dim about As String = ""
        Answering(Sub() Click(form.KryptonLinkLabel9), onForm:=Sub(f) about = DirectCast(f, About).KryptonLabel2.Text)
        Assert.StartsWith("Version ", about)

        ' The optimize dialog's first button opens the Top Performance profile in Dialog1.
        Answering(Sub() Click(form.KryptonLinkLabel8), onForm:=Sub(f) Click(DirectCast(f, WindowsApplication1.Optimize_Dlg).KryptonButton1))
        Assert.Equal("Profile Name: Top Performance.mzs", My.MyProject.Forms.Dialog1.KryptonLabel1.Text)

        ' The log is deleted first so that the read sees only this click's arguments: product,
        ' version and language, each after a dash.
        Dim log As String = IO.Path.Combine(Application.StartupPath, "MzUltimateToolsUpdater.log")
        IO.File.Delete(log)
        form.CheckForUpdatesToolStripMenuItem.PerformClick()
        ' Product name and version are the running program's: here, the test runner's.
        Assert.Equal("-" & Application.ProductName & " -" & Application.ProductVersion & " -English" & Environment.NewLine, IO.File.ReadAllText(log))

        ' Exit closes Main and disposes it.
        form.ExitToolStripMenuItem.PerformClick()
        Pump()
        Assert.True(form.IsDisposed)
    End Sub
End Class
