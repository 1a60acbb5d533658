' Lists every Windows service the ServiceController class reports on this machine, with its
' status, startup type, image path, service name and a cached description, and lets the user start
' or stop the selected service or change its startup type. When the form is shown, descriptions
' are first cached from WMI into the current user's registry. The list is then built from
' ServiceController and the services registry keys, and only after that is load_ok set, so click
' and key handlers start enabling the commands that fit the selection. Startup-type changes run sc
' config and then reread the registry to refresh the row. Translated strings come from an XML
' language file and are shared with the profile code, which writes and reads text files of service
' name and a 0 to 3 startup number.
Imports System.ServiceProcess
Imports Microsoft.Win32
Imports System.Xml
Imports ComponentFactory.Krypton.Toolkit


Namespace MzServicesManager
''' <summary>
''' The fields below are shared state: the sort column, the translated strings, the load flag and
''' one XML document, all read by the event handlers in this form.
''' </summary>
Public Class Main
    Dim sorteg As Integer = 0 'Column number to sort list by
    ''' <summary>
    ''' Name of the active language file without ".xml". It is compared with the language menu texts
    ''' to place the check mark and is passed to the updater.
    ''' </summary>
    Public _Languuage_ As String
    ''' <summary>
    ''' Load_Translation fills indices 1 to 5 of Lang_Major and Lang_Error and 1 to 4 of status. The
    ''' status texts are written into column 2 and are also compared with column 2 when a profile is
    ''' saved, so they must change together with the list.
    ''' </summary>
    Dim Lang_Major(7) As String: Dim Lang_Error(6) As String: Public status(4) As String
    ''' <summary>
    ''' Stays False until the first list load finishes and again while Refresh_List rebuilds, so
    ''' List_Clicked and the key handlers do nothing against a half-built list.
    ''' </summary>
    Dim load_ok As Boolean = False 
    ''' <summary>
    ''' One document is reused by Load_Translation and by the language menu scan, so after the menu
    ''' opens it holds whichever file was loaded last. With XmlResolver set to Nothing, external
    ''' references in the XML are not fetched.
    ''' </summary>
    Dim xmlDoc As New XmlDocument With {.XmlResolver = Nothing}
    

#Region "Main Form"
    ''' <summary>
    ''' Runs before the form is first shown. The translation is loaded before the theme, and both
    ''' before main_shows builds the list.
    ''' </summary>
    Private Sub Load_Form() Handles MyBase.Load
        System.Diagnostics.Process.GetCurrentProcess.PriorityBoostEnabled = True
        ' GetProcessesByName counts this process too, so a length above one means another copy
        ' with the same executable name is running. Closing here ends this copy before any service
        ' work starts.
        If Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName).Length > 1 Then
            Me.Close()  'If another instance of this program is already running (in background), then close this one.
        Else
            ' GetValue returns "English" when the value is missing and Nothing when the key itself
            ' is missing. Load_Translation turns Nothing into English as well.
            _Languuage_ = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Gartalin Ultimate Tools", "MzServicesManager_Language", "English")
            Load_Translation(_Languuage_)
            Load_Theme()
        End If
    End Sub
    ''' <summary>
    ''' Maps the stored theme text to a Krypton palette. The texts must match the theme menu item
    ''' texts exactly, because Change_Theme stores the clicked text as is. Any text that matches no
    ''' branch, including Nothing from a missing key, gives Office 2010 Blue.
    ''' </summary>
    Private Sub Load_Theme()
        Dim thm As String = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Gartalin Ultimate Tools", "MzServicesManager_Theme", "Office 2010 - Blue")
        If thm = "Office 2007 - Blue" Then
            Me.KryptonManager1.GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Office2007Blue
        ElseIf thm = "Office 2007 - Silver" Then
            Me.KryptonManager1.GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Office2007Silver
        ElseIf thm = "Office 2007 - Black" Then
            Me.KryptonManager1.GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Office2007Black
        ElseIf thm = "Office 2010 - Blue" Then
            Me.KryptonManager1.GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Office2010Blue
        ElseIf thm = "Office 2010 - Silver" Then
            Me.KryptonManager1.GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Office2010Silver
        ElseIf thm = "Office 2010 - Black" Then
            Me.KryptonManager1.GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Office2010Black
        ElseIf thm = "Sparkle - Blue" Then
            Me.KryptonManager1.GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.SparkleBlue
        ElseIf thm = "Sparkle - Orange" Then
            Me.KryptonManager1.GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.SparkleOrange
        ElseIf thm = "Sparkle - Purple" Then
            Me.KryptonManager1.GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.SparklePurple
        ElseIf thm = "Professional - Office 2003" Then
            Me.KryptonManager1.GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.ProfessionalOffice2003
        ElseIf thm = "Professional - System" Then
            Me.KryptonManager1.GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.ProfessionalSystem
        Else
            Me.KryptonManager1.GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Office2010Blue
        End If
    End Sub

    ''' <summary>
    ''' The cache is keyed by display name, the same key Get_Description later searches for. Once
    ''' the key holds any value, later runs skip WMI entirely.
    ''' </summary>
    Private Sub FirstLoad_GetServicesInfo()
        'This function is executed just once, when the program is being run for the first time. 
        'It checks if the registry holds any information. If not, it reads the services descriptions and stores them.
        Try
            ' When the key does not exist, OpenSubKey returns Nothing and reading ValueCount
            ' throws. The empty Catch then lets the method go on and build the cache. With one or
            ' more values present, the method returns here.
            Using sExist As RegistryKey = My.Computer.Registry.CurrentUser.OpenSubKey("Software\Gartalin Ultimate Tools\MzServicesManager", True)
                If Not sExist.ValueCount > 0 Then
                Else
                    Exit Sub
                End If
            End Using
        Catch
        End Try
        Try
            ' WMI is queried below, so the WMI service is started first. If it already runs, Start
            ' throws and the error is ignored. WaitForStatus gives up after 30 seconds.
            Dim sc As New ServiceController("winmgmt")
            sc.Start()
            sc.WaitForStatus(ServiceControllerStatus.Running, TimeSpan.FromSeconds(30))
        Catch
        End Try
        Dim objWMIService As WbemScripting.SWbemObject
        Dim colItem As WbemScripting.SWbemObjectSet
        ' The winmgmts moniker binds to the local WMI namespace. Win32_BaseService instances cover
        ' both services and system drivers, so the cache can hold entries the list never shows.
        Dim objWMI = GetObject("winmgmts:{impersonationLevel=impersonate}")
        colItem = objWMI.InstancesOf("Win32_BaseService")
        For Each objWMIService In colItem
            ' SetValue creates the key on its first write. Because each entry is named by display
            ' name, two services with the same display name share one entry, and the later one
            ' wins.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Gartalin Ultimate Tools\MzServicesManager", objWMIService.DisplayName, objWMIService.Description)
        Next
    End Sub
    ''' <summary>
    ''' Shown fires after the window is first painted, so the window is already visible while WMI
    ''' and the service enumeration run. The commands are disabled first, so nothing can act on a
    ''' list that is still empty.
    ''' </summary>
    Private Sub main_shows() Handles MyBase.Shown
        System.Diagnostics.Process.GetCurrentProcess.PriorityBoostEnabled = True
        Me.KryptonLinkLabel2.Enabled = False '"Start" is disabled
        Me.KryptonLinkLabel3.Enabled = False '"Stop" is disabled
        Me.KryptonLinkLabel4.Enabled = False '"Automatic" is disabled
        Me.KryptonLinkLabel5.Enabled = False '"Delayed Auto Start" is disabled
        Me.KryptonLinkLabel6.Enabled = False '"Manual" is disabled
        Me.KryptonLinkLabel7.Enabled = False '"Disable is disabled"
        FirstLoad_GetServicesInfo() 'See FirstLoad_GetServicesInfo() function.
        Load_Services() 'See Load_Services() function.
        List_Clicked() 'See List_Clicked() function.
        ' From here on, clicks and key presses on the list update the command labels.
        load_ok = True 
    End Sub
#End Region

#Region "Functions"
    ''' <summary>
    ''' The column order set here is a contract. Other code reads sub item 1 as status, 2 as startup
    ''' text, 4 as the service key name and 5 as the description, all by index.
    ''' </summary>
    Private Sub Load_Services()
        'This function loads services. A maximum of 5 columns. Remember when adding service information to a new column, 
        'that when "Column Click" (see ListView1_ColumnClick sub) is executed, make sure to increase the number by one
        Me.ListView1.Items.Clear()
        ' GetServices returns Win32 services, not device drivers. Each one costs three registry
        ' reads plus a scan of the description cache.
        For Each program In ServiceController.GetServices
            'Get some information --------------------------------------------------------------------------------
            Dim objImagePath As String = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Services\" & program.ServiceName, "ImagePath", "Unknown")
            '-----------------------------------------------------------------------------------------------------

            Dim item As ListViewItem = Me.ListView1.Items.Add(program.DisplayName, 0) 'add an item to ListView1
            '---WARNING!--- 
            '                           DO NOT CHANGE THE ORDER OF THE ITEMS UNLESS YOU KNOW WHAT YOU ARE DOING
            '---WARNING!---
            item.SubItems.Add(program.Status.ToString) ' Sub Item 1
            item.SubItems.Add(Check_StartUp_Type(program.ServiceName)) ' Sub Item 2
            item.SubItems.Add(objImagePath) ' Sub Item 3
            item.SubItems.Add(program.ServiceName) ' Sub Item 4
            item.SubItems.Add(Get_Description(program.DisplayName)) ' Sub Item 5
            '----------------------------
        Next
        ' The sorter is rebuilt on the stored column, so a reload keeps the order the user last
        ' chose with a column click.
        Dim lvwColumnSorter As New ListViewSorter(sorteg, ListViewSorter.EnumSortOrder.Ascending) 'sort collums
        Me.ListView1.ListViewItemSorter = lvwColumnSorter
    End Sub
    ''' <summary>
    ''' Derives the startup type from the service's Start and DelayedAutoStart registry values and
    ''' returns the matching translated status text.
    ''' </summary>
    Public Function Check_StartUp_Type(ByVal serviceName) As String
        'This function receives a servicename and checks the startup type of the service. It assigns a specific setting based on the servicename, in service registry.
        Dim startg As Integer = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Services\" & serviceName, "Start", "0")
        Dim startd As Integer = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Services\" & serviceName, "DelayedAutoStart", "0")
        ' For example, Start 2 with DelayedAutoStart 1 gives status(2), Start 2 alone gives
        ' status(1), 3 gives status(3) and 4 gives status(4). Start 0 or 1 matches no line, so the
        ' function returns Nothing and column 2 stays blank.
        If startg = 2 And startd = 1 Then Return status(2)
        If startg = 2 And startd = 0 Then Return status(1)
        If startg = 3 Then Return status(3)
        If startg = 4 Then Return status(4)
    End Function
    ''' <summary>
    ''' Looks up the cached description by display name, which is the name FirstLoad_GetServicesInfo
    ''' stored it under. When no value name matches, the function returns Nothing and sub item 5
    ''' shows empty.
    ''' </summary>
    Private Function Get_Description(ByVal servname) As String
        ' This function gets the description of a service from the registry and returns it. (Please see Main.FirstLoad_GetServicesInfo() function).
        Using descriptionsKey As Microsoft.Win32.RegistryKey = My.Computer.Registry.CurrentUser.OpenSubKey("Software\Gartalin Ultimate Tools\MzServicesManager", False)
            ' The loop compares each value name with servname using VB's default binary string
            ' comparison. The matching name is then read back through a second, path-based
            ' GetValue call.
            Dim ValueNames As String() = descriptionsKey.GetValueNames()
            For Each ValueName As String In ValueNames
                If ValueName = servname Then
                    Return My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Gartalin Ultimate Tools\MzServicesManager", ValueName, "")
                End If
            Next
        End Using
    End Function
#End Region

#Region "Lists"
    ''' <summary>
    ''' Each click builds a new ascending sorter, so clicking the same column again does not reverse
    ''' the order.
    ''' </summary>
    Private Sub ListView1_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick
        'Define ListView1 column click functions (sort columns)
        Dim lvwColumnSorter As New ListViewSorter(e.Column, ListViewSorter.EnumSortOrder.Ascending)
        Me.ListView1.ListViewItemSorter = lvwColumnSorter
        ' Keeps the column so that Load_Services reapplies it after the list is rebuilt.
        sorteg = e.Column
    End Sub
    ''' <summary>
    ''' Enables only the commands that make sense for the selected service. The rule is that the
    ''' startup type the service already has is disabled, and Start or Stop follows the live status.
    ''' </summary>
    Private Sub List_Clicked() Handles ListView1.Click
        'Enables the commands that apply to the selected service:
        Try
            If load_ok = False Then Exit Sub
            ' With nothing selected, Item(0) throws, and the Catch disables all six commands. This
            ' is how an empty selection ends up with every command off.
            If String.IsNullOrEmpty(ListView1.SelectedItems.Item(0).Text) Then
                Me.KryptonLinkLabel2.Enabled = False
                Me.KryptonLinkLabel3.Enabled = False
                Me.KryptonLinkLabel4.Enabled = False
                Me.KryptonLinkLabel5.Enabled = False
                Me.KryptonLinkLabel6.Enabled = False
                Me.KryptonLinkLabel7.Enabled = False
                Exit Sub
            End If
            ' Sub item 4 is the service key name, which ServiceController needs. The display name
            ' in column 0 would not do here.
            Dim scx As New ServiceController(Me.ListView1.SelectedItems.Item(0).SubItems(4).Text)
            If scx.Status = ServiceProcess.ServiceControllerStatus.Running Then
                Me.KryptonLinkLabel2.Enabled = False '"Start" is disabled when the service is running
                Me.KryptonLinkLabel3.Enabled = True    '"Stop" is enabled when the service is running
            Else
                Me.KryptonLinkLabel2.Enabled = True '"Start" is enabled when the service is NOT running
                Me.KryptonLinkLabel3.Enabled = False   '"Stop" is disabled when the service is NOT running
            End If
            ' Both values are read again here instead of parsing column 2, so a change made
            ' outside this program since the last refresh is still reflected.
            Dim startValue As Integer = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Services\" & scx.ServiceName, "Start", "0")
            Dim auto As Integer = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Services\" & scx.ServiceName, "DelayedAutoStart", "0")
            ' Example: Start 2 and DelayedAutoStart 1 means delayed start, so only the Delayed
            ' label is disabled. Start 0 or 1 matches none of these blocks, and the four startup
            ' labels keep their previous state.
            If startValue = 2 And auto = 1 Then
                Me.KryptonLinkLabel4.Enabled = True  'Enables Automatic 
                Me.KryptonLinkLabel5.Enabled = False  'Disables Auto Delayed 
                Me.KryptonLinkLabel6.Enabled = True  'Enables Manual
                Me.KryptonLinkLabel7.Enabled = True  'Enables Disable
            End If

            If startValue = 2 And auto = 0 Then
                Me.KryptonLinkLabel4.Enabled = False  'Disables Automatic 
                Me.KryptonLinkLabel5.Enabled = True  'Enables Auto Delayed 
                Me.KryptonLinkLabel6.Enabled = True  'Enables Manual
                Me.KryptonLinkLabel7.Enabled = True  'Enables Disable 
            End If

            If startValue = 3 Then
                Me.KryptonLinkLabel4.Enabled = True      'Enables Automatic 
                Me.KryptonLinkLabel5.Enabled = True     'Enables Automatic (Delayed) 
                Me.KryptonLinkLabel6.Enabled = False     'Disables Manual
                Me.KryptonLinkLabel7.Enabled = True     'Enables Disable
            End If

            ' A disabled service cannot be started, so both Start and Stop are turned off here,
            ' overriding what the status check set above.
            If startValue = 4 Then 'Disables Disable, Start and Stop when the service is disabled.
                Me.KryptonLinkLabel4.Enabled = True 'Automatic             
                Me.KryptonLinkLabel5.Enabled = True  ' Delayed
                Me.KryptonLinkLabel6.Enabled = True  'Manual
                Me.KryptonLinkLabel7.Enabled = False 'Disable          
                Me.KryptonLinkLabel2.Enabled = False ' Start is disabled 
                Me.KryptonLinkLabel3.Enabled = False ' Stops is disabled 
            End If
            ' vbCr puts the description on its own line. Sub item 5 is the cached description,
            ' empty when none was stored.
            Me.KryptonRichTextBox1.Text = "Service description:" & vbCr & Me.ListView1.SelectedItems.Item(0).SubItems(5).Text 'Show service description on richtext
            ' Dispose is skipped when an exception jumps to the Catch. scx is only released here
            ' on the normal path.
            scx.Dispose()
        Catch
            ' Any failure, such as no selection or a service that vanished since the last refresh,
            ' leaves every command disabled, not half updated.
            Me.KryptonLinkLabel2.Enabled = False '"Start" is disabled
            Me.KryptonLinkLabel3.Enabled = False '"Stop" is disabled
            Me.KryptonLinkLabel4.Enabled = False '"Automatic" is disabled
            Me.KryptonLinkLabel5.Enabled = False '"Delayed Auto Start" is disabled
            Me.KryptonLinkLabel6.Enabled = False '"Manual" is disabled
            Me.KryptonLinkLabel7.Enabled = False '"Disable is disabled"
        End Try
    End Sub
    ''' <summary>
    ''' KeyDown and KeyUp both rerun List_Clicked, so moving with the arrow keys updates the
    ''' commands. KeyUp runs after the selection has already moved.
    ''' </summary>
    Private Sub Down_(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListView1.KeyDown
        If load_ok = True Then
            List_Clicked()
        End If
    End Sub
    Private Sub Up_(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListView1.KeyUp
        If load_ok = True Then
            List_Clicked()
        End If
    End Sub
#End Region

#Region "Buttons"
    Private Sub KryptonLinkLabel15_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonLinkLabel15.LinkClicked
        'Loads profile
        Load_Profile()
    End Sub
    Private Sub KryptonLinkLabel16_Save(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonLinkLabel16.LinkClicked
        'Saves profile
        Save_Profile()
    End Sub
    Private Sub KryptonLinkLabel14_View(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonLinkLabel14.LinkClicked
        ViewProfile()
    End Sub
    Private Sub KryptonLinkLabel1_Refresh(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonLinkLabel1.LinkClicked
        Refresh_List()
    End Sub
    ''' <summary>
    ''' Each command label only forwards to a routine under Application Switchs. The context menu
    ''' items call the same routines, so both paths behave alike.
    ''' </summary>
    Private Sub KryptonLinkLabel2_StartService(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonLinkLabel2.LinkClicked
        Start_Service()
    End Sub
    Private Sub KryptonLinkLabel3_StopService(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonLinkLabel3.LinkClicked
        Stop_Service()
    End Sub
    Private Sub KryptonLinkLabel4_Automatic(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonLinkLabel4.LinkClicked
        Automatic_Start()
    End Sub
    Private Sub KryptonLinkLabel5_Delayed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonLinkLabel5.LinkClicked
        Automatic_Delayed_Start()
    End Sub
    Private Sub KryptonLinkLabel6_Manual(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonLinkLabel6.LinkClicked
        Manual_Start()
    End Sub
    Private Sub KryptonLinkLabel7_Disable(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonLinkLabel7.LinkClicked
        Disable_Start()
    End Sub
    Private Sub KryptonLinkLabel8_Optimize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonLinkLabel8.LinkClicked
        ' Keeps the version text up to its first dot, e.g. "6.1.7601" gives 6 and "10.0.19045"
        ' gives 10. Optimize needs 6 or later; older systems get Lang_Error(5).
        Dim WinVers As Integer = My.Computer.Info.OSVersion.Split("."c)(0)
        If WinVers < 6 Then
            KryptonMessageBox.Show(Lang_Error(5), "Gartalin Services Manager", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Optimize_Dlg.ShowDialog()
    End Sub
    Private Sub KryptonButton1_Options(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonButton1.Click
        ' Opens the button's own context menu at offset 0,0 relative to the button, which is its
        ' top-left corner.
        Me.KryptonButton1.ContextMenuStrip.Show(Me.KryptonButton1, 0, 0)
    End Sub
    Private Sub KryptonLinkLabel9_About(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonLinkLabel9.LinkClicked
        About.ShowDialog()
    End Sub
#End Region

#Region "Application Switchs"
    ''' <summary>
    ''' Clearing load_ok stops the click and key handlers while the items are cleared and added
    ''' again. The column-0 sorter set here is replaced at the end of Load_Services by one on
    ''' sorteg, so the last clicked column still decides the final order.
    ''' </summary>
    Public Sub Refresh_List()
        load_ok = False
        Dim lvwColumnSorter As New ListViewSorter(0, ListViewSorter.EnumSortOrder.Ascending)
        Me.ListView1.ListViewItemSorter = lvwColumnSorter
        Load_Services()
        List_Clicked()
        load_ok = True
    End Sub
    ''' <summary>
    ''' Starts the selected service by its key name and writes the new status into column 1 of the
    ''' same row, without reloading the whole list.
    ''' </summary>
    Private Sub Start_Service()
        Try
            ' With nothing selected, Item(0) throws and the Catch shows Lang_Error(2), the same
            ' message as a failed start.
            If Not String.IsNullOrEmpty(ListView1.SelectedItems.Item(0).Text) Then
                Using scx As New ServiceController(Me.ListView1.SelectedItems.Item(0).SubItems(4).Text)
                    scx.Start()
                    ' The window is blocked for at most 30 seconds while the service starts. Start
                    ' throws into the catch when the service cannot be started, and WaitForStatus
                    ' when it has not reported Running by then.
                    scx.WaitForStatus(ServiceProcess.ServiceControllerStatus.Running, TimeSpan.FromSeconds(30))
                    ' The status is read back from scx, not assumed, so the column shows what the
                    ' service reported after the wait.
                    Me.ListView1.SelectedItems.Item(0).SubItems(1).Text = scx.Status.ToString
                End Using
            End If
        Catch
            KryptonMessageBox.Show(Lang_Error(2), "Gartalin Services Manager", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Mirrors Start_Service, but it checks CanStop first so that a service that will not accept a
    ''' stop gets Lang_Error(3) before Stop is tried.
    ''' </summary>
    Private Sub Stop_Service()
        Try
            If Not String.IsNullOrEmpty(ListView1.SelectedItems.Item(0).Text) Then
                Using scx As New ServiceController(Me.ListView1.SelectedItems.Item(0).SubItems(4).Text)
                    ' CanStop is also False for a service that is not running. Exit Sub inside the
                    ' Using block still disposes scx.
                    If scx.CanStop = False Then
                        KryptonMessageBox.Show(Lang_Error(3), "Gartalin Services Manager", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                    scx.Stop()
                    ' Blocks for at most 30 seconds until the service reports Stopped.
                    scx.WaitForStatus(ServiceProcess.ServiceControllerStatus.Stopped, TimeSpan.FromSeconds(30))
                    Me.ListView1.SelectedItems.Item(0).SubItems(1).Text = scx.Status.ToString
                End Using
            End If
        Catch
            KryptonMessageBox.Show(Lang_Error(3), "Gartalin Services Manager", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    ''' <summary>
    ''' Runs sc config on the service key name, which is quoted so names with spaces stay one
    ''' argument. The space after "start=" is part of sc's syntax. The wait flag lets sc finish
    ''' before Check_StartUp_Type rereads the registry for column 2.
    ''' </summary>
    Private Sub Automatic_Start()
        Try
            If Not String.IsNullOrEmpty(ListView1.SelectedItems.Item(0).Text) Then
                ' Shell does not raise an error when sc itself fails, for example without
                ' administrator rights. In that case column 2 simply shows the unchanged registry
                ' value.
                Shell("sc config """ & Me.ListView1.SelectedItems.Item(0).SubItems(4).Text & """ start= auto", vbHide, True)
                Me.ListView1.SelectedItems.Item(0).SubItems(2).Text = Check_StartUp_Type(Me.ListView1.SelectedItems.Item(0).SubItems(4).Text)
            End If
        Catch
            KryptonMessageBox.Show(Lang_Error(4), "Gartalin Services Manager", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub Automatic_Delayed_Start()
        Try
            If Not String.IsNullOrEmpty(ListView1.SelectedItems.Item(0).Text) Then
                ' delayed-auto is sc's name for the delayed automatic startup type. The reread
                ' returns status(2) once Start is 2 and DelayedAutoStart is 1.
                Shell("sc config """ & Me.ListView1.SelectedItems.Item(0).SubItems(4).Text & """ start= delayed-auto", vbHide, True)
                Me.ListView1.SelectedItems.Item(0).SubItems(2).Text = Check_StartUp_Type(Me.ListView1.SelectedItems.Item(0).SubItems(4).Text)
            End If
        Catch
            KryptonMessageBox.Show(Lang_Error(4), "Gartalin Services Manager", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub Manual_Start()
        Try
            If Not String.IsNullOrEmpty(ListView1.SelectedItems.Item(0).Text) Then
                ' demand is sc's word for manual start, Start value 3, which Check_StartUp_Type
                ' maps to status(3).
                Shell("sc config """ & Me.ListView1.SelectedItems.Item(0).SubItems(4).Text & """ start= demand", vbHide, True)
                Me.ListView1.SelectedItems.Item(0).SubItems(2).Text = Check_StartUp_Type(Me.ListView1.SelectedItems.Item(0).SubItems(4).Text)
            End If
        Catch
            KryptonMessageBox.Show(Lang_Error(4), "Gartalin Services Manager", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
    Private Sub Disable_Start()
        Try
            If Not String.IsNullOrEmpty(ListView1.SelectedItems.Item(0).Text) Then
                ' disabled sets Start to 4, which Check_StartUp_Type maps to status(4). The
                ' service keeps running until it is stopped.
                Shell("sc config """ & Me.ListView1.SelectedItems.Item(0).SubItems(4).Text & """ start= disabled", vbHide, True)
                Me.ListView1.SelectedItems.Item(0).SubItems(2).Text = Check_StartUp_Type(Me.ListView1.SelectedItems.Item(0).SubItems(4).Text)
            End If
        Catch
            KryptonMessageBox.Show(Lang_Error(4), "Gartalin Services Manager", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub
#End Region

#Region "Menu Strip"
    '--ToolStrip Sub Click Events--'
    Private Sub AboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        About.ShowDialog()
    End Sub
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
    End Sub
    Private Sub CheckForUpdatesToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckForUpdatesToolStripMenuItem.Click
        ' The updater gets the product name, version and current language as arguments, each
        ' prefixed by "-". Shell waits, so this window is blocked until the updater exits. The path is
        ' quoted, so a folder name with a space is not cut at that space.
        Shell("""" & System.Windows.Forms.Application.StartupPath & "\MzUltimateToolsUpdater.exe"" -" & Application.ProductName & " -" & Application.ProductVersion & " -" & _Languuage_, vbHide, True)
    End Sub

    '--Themes--'
    Private Sub Change_Theme(ByVal sender As System.Windows.Forms.ToolStripMenuItem, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ThemeToolStripMenuItem.DropDownItemClicked
        ' The clicked item's text is stored and then mapped by Load_Theme, so a theme item whose
        ' text matches no branch there falls back to Office 2010 Blue.
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Gartalin Ultimate Tools", "MzServicesManager_Theme", e.ClickedItem.Text)
        Load_Theme()
    End Sub
    ''' <summary>
    ''' All check marks are cleared first, so exactly one item is checked when the palette matches a
    ''' menu entry, and none when it does not.
    ''' </summary>
    Private Sub Check_Theme()
        Me.Office2010BlueToolStripMenuItem.Checked = False
        Me.Office2010BlackToolStripMenuItem.Checked = False
        Me.Office2010SilverToolStripMenuItem.Checked = False
        Me.Office2007BlueToolStripMenuItem.Checked = False
        Me.Office2007BlackToolStripMenuItem.Checked = False
        Me.Office2007SilverToolStripMenuItem.Checked = False
        Me.SparkleToolStripMenuItem.Checked = False
        Me.SparkleOrangeToolStripMenuItem.Checked = False
        Me.SparklePurpleToolStripMenuItem.Checked = False
        Me.Office2003ToolStripMenuItem.Checked = False
        Me.ProfessionalSystemToolStripMenuItem.Checked = False
        If KryptonManager1.GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Office2010Blue Then
            Me.Office2010BlueToolStripMenuItem.Checked = True
        ElseIf KryptonManager1.GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Office2010Black Then
            Me.Office2010BlackToolStripMenuItem.Checked = True
        ElseIf KryptonManager1.GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Office2010Silver Then
            Me.Office2010SilverToolStripMenuItem.Checked = True
        ElseIf KryptonManager1.GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Office2007Blue Then
            Me.Office2007BlueToolStripMenuItem.Checked = True
        ElseIf KryptonManager1.GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Office2007Black Then
            Me.Office2007BlackToolStripMenuItem.Checked = True
        ElseIf KryptonManager1.GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.Office2007Silver Then
            Me.Office2007SilverToolStripMenuItem.Checked = True
        ElseIf KryptonManager1.GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.SparkleBlue Then
            Me.SparkleToolStripMenuItem.Checked = True
        ElseIf KryptonManager1.GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.SparkleOrange Then
            Me.SparkleOrangeToolStripMenuItem.Checked = True
        ElseIf KryptonManager1.GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.SparklePurple Then
            Me.SparklePurpleToolStripMenuItem.Checked = True
        ElseIf KryptonManager1.GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.ProfessionalOffice2003 Then
            Me.Office2003ToolStripMenuItem.Checked = True
        ElseIf KryptonManager1.GlobalPaletteMode = ComponentFactory.Krypton.Toolkit.PaletteModeManager.ProfessionalSystem Then
            Me.ProfessionalSystemToolStripMenuItem.Checked = True
        End If
    End Sub

    '--Languages--'
    Private Sub ContextMenuStrip1_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip1.Opening
        Dim str As String

        ' The language list is rebuilt on every opening, so files added to the Languages folder
        ' appear without a restart. Clearing first keeps entries from doubling.
        Me.LanguageToolStripMenuItem.DropDownItems.Clear() 'Clears it first
        Try '--Languages--'
            For Each str In My.Computer.FileSystem.GetFiles(Application.StartupPath & "\Languages", FileIO.SearchOption.SearchTopLevelOnly, "*.xml")
                xmlDoc.Load(str)
                ' Only files holding exactly one MzUltimateTools/MzServicesManager node are
                ' listed. A file that fails to load ends the whole Try, so files enumerated after
                ' it are not listed on this opening.
                If xmlDoc.SelectNodes("MzUltimateTools/MzServicesManager").Count = 1 Then
                    ' For example, "English.xml" becomes "English". Load_Translation rebuilds the
                    ' path from this text, so the item text must stay the bare file name.
                    LanguageToolStripMenuItem.DropDownItems.Add(My.Computer.FileSystem.GetFileInfo(str).Name.Replace(".xml", ""))
                End If
            Next
        Catch
        End Try
        Try '--Theme--'
            Check_Theme() ' sets check mark for current theme
        Catch
        End Try
        Try '--Language--'
            ' Exit For stops at the first match, so only one language item is checked.
            For Each menuItem As ToolStripMenuItem In Me.LanguageToolStripMenuItem.DropDownItems
                If menuItem.Text = _Languuage_ Then
                    menuItem.Checked = True
                    Exit For
                End If
            Next
        Catch
        End Try
    End Sub
    ''' <summary>
    ''' Stores and loads the chosen language, then rebuilds the list. Column 2 holds status texts of
    ''' the old language, which profile saving would no longer match.
    ''' </summary>
    Private Sub LanguageToolStripMenuItem_Click(ByVal sender As System.Windows.Forms.ToolStripMenuItem, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles LanguageToolStripMenuItem.DropDownItemClicked
        '--Language--'
        _Languuage_ = e.ClickedItem.Text
        My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Gartalin Ultimate Tools", "MzServicesManager_Language", e.ClickedItem.Text)
        Load_Translation(e.ClickedItem.Text)
        Refresh_List()
    End Sub
#End Region

#Region "Context Menu"
#Region "Context Menu 1"
    Private Sub RefreshListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RefreshListToolStripMenuItem.Click
        Refresh_List()
        ' The call inside Refresh_List runs while load_ok is still False. This second call runs
        ' after it is True again and updates the labels for the selection.
        List_Clicked()
    End Sub
#Region "Functions"
    Private Sub StartServiceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartServiceToolStripMenuItem.Click
        Start_Service()
    End Sub
    Private Sub StopServiceToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StopServiceToolStripMenuItem.Click
        Stop_Service()
    End Sub
    Private Sub AutomaticStartToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutomaticStartToolStripMenuItem.Click
        Automatic_Start()
    End Sub
    Private Sub DelayedAutoStartToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DelayedAutoStartToolStripMenuItem.Click
        Automatic_Delayed_Start()
    End Sub
    Private Sub ManualStartToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ManualStartToolStripMenuItem.Click
        Manual_Start()
    End Sub
    Private Sub DisableStartToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisableStartToolStripMenuItem.Click
        Disable_Start()
    End Sub
#End Region
#End Region

#Region "Context Menu 2"
    ''' <summary>
    ''' Applies the same enable rules as List_Clicked, this time to the context menu items. They are
    ''' recomputed each time the menu opens, so they follow the live status, not the last click.
    ''' </summary>
    Private Sub ContextMenuStrip2_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles ContextMenuStrip2.Opening
        Try
            ' When no row is selected, Item(0) throws and every service item is disabled in the
            ' Catch.
            Dim scx As New ServiceController(Me.ListView1.SelectedItems.Item(0).SubItems(4).Text)
            If scx.Status = ServiceProcess.ServiceControllerStatus.Running Then
                Me.StartServiceToolStripMenuItem.Enabled = False '"Start" is disabled when the service is running
                Me.StopServiceToolStripMenuItem.Enabled = True    '"Stop" is enabled when the service is running
            Else
                Me.StartServiceToolStripMenuItem.Enabled = True '"Start" is enabled when the service is NOT running
                Me.StopServiceToolStripMenuItem.Enabled = False   '"Stop" is disabled when the service is NOT running
            End If
            Dim startValue As Integer = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Services\" & scx.ServiceName, "Start", "0")
            Dim auto As Integer = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Services\" & scx.ServiceName, "DelayedAutoStart", "0")
            If startValue = 2 And auto = 1 Then
                Me.AutomaticStartToolStripMenuItem.Enabled = True  'Enables Automatic 
                Me.DelayedAutoStartToolStripMenuItem.Enabled = False  'Disables Auto Delayed 
                Me.ManualStartToolStripMenuItem.Enabled = True  'Enables Manual
                Me.DisableStartToolStripMenuItem.Enabled = True  'Enables Disable
            End If

            If startValue = 2 And auto = 0 Then
                Me.AutomaticStartToolStripMenuItem.Enabled = False  'Disables Automatic 
                Me.DelayedAutoStartToolStripMenuItem.Enabled = True  'Enables Auto Delayed 
                Me.ManualStartToolStripMenuItem.Enabled = True  'Enables Manual
                Me.DisableStartToolStripMenuItem.Enabled = True  'Enables Disable 
            End If

            If startValue = 3 Then
                Me.AutomaticStartToolStripMenuItem.Enabled = True      'Enables Automatic 
                Me.DelayedAutoStartToolStripMenuItem.Enabled = True     'Enables Automatic (Delayed) 
                Me.ManualStartToolStripMenuItem.Enabled = False     'Disables Manual
                Me.DisableStartToolStripMenuItem.Enabled = True     'Enables Disable
            End If

            If startValue = 4 Then 'Disables Disable, Start and Stop when the service is disabled.
                Me.AutomaticStartToolStripMenuItem.Enabled = True 'Automatic             
                Me.DelayedAutoStartToolStripMenuItem.Enabled = True  ' Delayed
                Me.ManualStartToolStripMenuItem.Enabled = True  'Manual
                Me.DisableStartToolStripMenuItem.Enabled = False 'Disable          
                Me.StartServiceToolStripMenuItem.Enabled = False ' Start is disabled 
                Me.StopServiceToolStripMenuItem.Enabled = False ' Stops is disabled 
            End If
            scx.Dispose()
        Catch
            Me.StartServiceToolStripMenuItem.Enabled = False '"Start" is disabled
            Me.StopServiceToolStripMenuItem.Enabled = False '"Stop" is disabled
            Me.AutomaticStartToolStripMenuItem.Enabled = False '"Automatic" is disabled
            Me.DelayedAutoStartToolStripMenuItem.Enabled = False '"Delayed Auto Start" is disabled
            Me.ManualStartToolStripMenuItem.Enabled = False '"Manual" is disabled
            Me.DisableStartToolStripMenuItem.Enabled = False '"Disable is disabled"
        End Try
    End Sub
#End Region
#End Region

#Region "Profiles"
    ''' <summary>
    ''' Load_Profile and ViewProfile share OpenFileDialog1 and its FileOk handler. They differ only
    ''' in whether Profiles shows KryptonCheckBox1 and KryptonButton1.
    ''' </summary>
    Private Sub Load_Profile()
        '////////////////////////////////////////////////////////////////'
        '---Populates the lists with your profile configuration---'

        OpenFileDialog1.Title = Lang_Major(1)
        OpenFileDialog1.Multiselect = False
        OpenFileDialog1.FileName = "MzProfile.mzp"
        OpenFileDialog1.Filter = "Gartalin Services Manager Profile (*.mzp)|*.mzp"
        ' ShowDialog is modal. The FileOk handler, which shows Profiles, runs while it is open,
        ' and the two visibility settings below apply after it returns, whether or not a file was
        ' chosen.
        OpenFileDialog1.ShowDialog()
        Profiles.KryptonCheckBox1.Visible = True
        Profiles.KryptonButton1.Visible = True
    End Sub


    ''' <summary>
    ''' Reads a profile of lines "name--&gt;number" and lists each service that is also in the main
    ''' list, with its stored startup type.
    ''' </summary>
    Private Sub OpenFileDialog1_FileOk() Handles OpenFileDialog1.FileOk
        Try
            Profiles.ListView1.Items.Clear()
            ' For example, "C:\x\MzProfile.mzp" fills the name box with "MzProfile" and the folder
            ' box with "C:\x".
            Profiles.KryptonTextBox1.Text = My.Computer.FileSystem.GetFileInfo(OpenFileDialog1.FileName).Name.Replace(".mzp", "") 'Set profile name for saving
            Profiles.KryptonTextBox2.Text = My.Computer.FileSystem.GetFileInfo(OpenFileDialog1.FileName).Directory.FullName
            Dim profileLines() As String = System.IO.File.ReadAllLines(OpenFileDialog1.FileName)
            For Each line As String In profileLines
                ' For "MyService-->3", IndexOf gives 9, chain1 becomes "MyService" and chain2
                ' becomes "3". A line without "-->" gives -1, Remove throws, and the Catch stops
                ' reading the rest of the file.
                Dim indexString As Integer = line.IndexOf("-->")
                Dim chain1, chain2 As String
                chain1 = line.Remove(indexString)
                chain2 = line.Remove(0, indexString + 3)
                ' Matching is by service key name in sub item 4. A profile entry for a service
                ' that is not installed adds no row.
                For Each item As ListViewItem In ListView1.Items
                    If item.SubItems(4).Text = chain1 Then
                        Dim item3 As ListViewItem = Profiles.ListView1.Items.Add(item.Text, 1)
                        ' --------------------------------------------------------
                        ' status(2) = Automatic (Delayed Start)
                        ' status(1) = Automatic
                        ' status(3) = Manual
                        ' status(4) = Disabled
                        '---------------------------------------------------------
                        If chain2 = 3 Then item3.SubItems.Add(status(2))
                        ' chain2 is a string compared with numbers, so VB converts it. A
                        ' non-numeric value throws into the Catch, and a number outside 0 to 3
                        ' adds the row with no startup column.
                        If chain2 = 2 Then item3.SubItems.Add(status(1))
                        If chain2 = 1 Then item3.SubItems.Add(status(3))
                        If chain2 = 0 Then
                            item3.SubItems.Add(status(4))
                        End If
                        ' Stops at the first match, so each profile line adds at most one row.
                        Exit For
                    End If
                Next
            Next
        Catch
            ' Rows added before the failing line stay in Profiles.ListView1.
            KryptonMessageBox.Show(Lang_Error(1), "Gartalin Services Manager", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
        ' Profiles is shown even after an error, with whatever rows were read up to that point.
        Profiles.Show()
    End Sub

    ''' <summary>
    ''' Only sets up and opens the dialog. Writing happens in SaveDialogProfile when the user
    ''' confirms a file.
    ''' </summary>
    Private Sub Save_Profile()
        'Choose file name, path and save extension---
        SaveFileDialog1.Title = Lang_Major(2)
        SaveFileDialog1.FileName = "MzProfile.mzp"
        SaveFileDialog1.Filter = "Gartalin Services Manager Profile (*.mzp)|*.mzp"
        SaveFileDialog1.ShowDialog()
    End Sub

    Private Sub SaveDialogProfile() Handles SaveFileDialog1.FileOk
        ' CreateText overwrites an existing file. Every listed service is written, in the current
        ' list order. A file that can't be written gives the system's message, as the language
        ' file has none for it.
        Try
            Using writer As System.IO.StreamWriter = System.IO.File.CreateText(SaveFileDialog1.FileName)
                'PLACE IN ORDER
                '1- SERVICES REGISTRY NAME (Xsub.item(4))
                '2- NUMBER (MANUAL, AUTOMATIC, ETC...)
                For Each item As ListViewItem In ListView1.Items
                    ' A startup text that matches none of the four status strings keeps the
                    ' default 1. For example, a service with Start 0, whose column 2 is blank, is
                    ' saved as Manual.
                    Dim ItemNumber As Integer = 1 'Default: Manual
                    If item.SubItems(2).Text = status(4) Then ItemNumber = 0 'Sets Disabled
                    If item.SubItems(2).Text = status(3) Then ItemNumber = 1 'Sets Manual
                    If item.SubItems(2).Text = status(1) Then ItemNumber = 2 'Sets Automatic
                    If item.SubItems(2).Text = status(2) Then ItemNumber = 3 'Sets Automatic (Delayed Start)
                    ' This is the format OpenFileDialog1_FileOk parses: service key name, "-->",
                    ' then 0 disabled, 1 manual, 2 automatic or 3 delayed.
                    writer.WriteLine(item.SubItems(4).Text & "-->" & ItemNumber)
                Next
            End Using
        Catch ex As Exception
            KryptonMessageBox.Show(ex.Message, "Gartalin Services Manager", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        '---Show results'
        KryptonMessageBox.Show(Lang_Major(3) & My.Computer.FileSystem.GetFileInfo(SaveFileDialog1.FileName).Name & Lang_Major(4), "Gartalin Services Manager", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Opens the same dialog as Load_Profile. Its only difference is hiding
    ''' Profiles.KryptonCheckBox1 and KryptonButton1 after the dialog returns.
    ''' </summary>
    Private Sub ViewProfile()
        '////////////////////////////////////////////////////////////////'
        '---Just shows your profile configurations, without modifying it---'
        OpenFileDialog1.Title = Lang_Major(1)
        OpenFileDialog1.Multiselect = False
        OpenFileDialog1.FileName = "MzProfile.mzp"
        OpenFileDialog1.Filter = "Gartalin Services Manager Profile (*.mzp)|*.mzp"
        OpenFileDialog1.ShowDialog()
        Profiles.KryptonCheckBox1.Visible = False
        Profiles.KryptonButton1.Visible = False
    End Sub
#End Region

#Region "Languages"
    ''' <summary>
    ''' Loads every UI string from Languages\&lt;language&gt;.xml. A failed load falls back to
    ''' English once, and a second failure closes the form.
    ''' </summary>
    Private Sub Load_Translation(ByVal language) 'This function will load all the strings from the language file selected.
        Dim i As Integer = 0
        ' i counts failed attempts. The first failure shows a notice and switches to English, and
        ' the second makes i 2 so the next pass shows the fatal message and closes.
        While True 'try XML parse 2 times    
            Try
                If i = 2 Then
                    KryptonMessageBox.Show("Fatal error while loading language file (" & language & ")", "Gartalin Services Manager", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Me.Close()
                    Exit While
                End If
                ' With Nothing, the comparison with "" is also True in VB, so a missing registry
                ' value ends up as English too.
                If (language = "" Or language Is Nothing) Then language = "English"
                Dim languageFile As String = Application.StartupPath & "\Languages\" & language & ".xml" 'Sets XML language file
                xmlDoc.Load(languageFile) 'Load xml file
                Dim xmlNd As XmlNode
                ' Every listed element must exist. Item returns Nothing for a missing one, reading
                ' InnerText then throws, and the whole file counts as failed. A file without this
                ' node raises no error and leaves the strings unchanged.
                For Each xmlNd In xmlDoc.SelectNodes("MzUltimateTools/MzServicesManager") 'Obtains strings
                    ' Only the first four list columns get headers from the file. The other
                    ' columns keep their designer text.
                    Me.KryptonHeaderGroup1.ValuesPrimary.Heading = xmlNd.Item("tasks").InnerText
                    Me.KryptonHeaderGroup1.ValuesSecondary.Heading = xmlNd.Item("task2").InnerText
                    Me.KryptonHeaderGroup2.ValuesPrimary.Heading = xmlNd.Item("prof").InnerText
                    Me.KryptonLinkLabel1.Text = xmlNd.Item("refresh").InnerText
                    Me.KryptonLinkLabel2.Text = xmlNd.Item("start").InnerText
                    Me.KryptonLinkLabel3.Text = xmlNd.Item("stop").InnerText
                    Me.KryptonLinkLabel4.Text = xmlNd.Item("auto").InnerText
                    Me.KryptonLinkLabel5.Text = xmlNd.Item("auto2").InnerText
                    Me.KryptonLinkLabel6.Text = xmlNd.Item("man").InnerText
                    Me.KryptonLinkLabel7.Text = xmlNd.Item("dsd").InnerText
                    Me.KryptonLinkLabel8.Text = xmlNd.Item("opt").InnerText
                    Me.KryptonLinkLabel9.Text = xmlNd.Item("about").InnerText
                    Me.KryptonLinkLabel15.Text = xmlNd.Item("ldp").InnerText
                    Me.KryptonLinkLabel16.Text = xmlNd.Item("svp").InnerText
                    Me.KryptonLinkLabel14.Text = xmlNd.Item("vwp").InnerText
                    Me.KryptonButton1.Text = xmlNd.Item("options").InnerText
                    Me.ListView1.Columns.Item(0).Text = xmlNd.Item("col1").InnerText
                    Me.ListView1.Columns.Item(1).Text = xmlNd.Item("col2").InnerText
                    Me.ListView1.Columns.Item(2).Text = xmlNd.Item("col3").InnerText
                    Me.ListView1.Columns.Item(3).Text = xmlNd.Item("col4").InnerText
                    Me.LanguageToolStripMenuItem.Text = xmlNd.Item("lang").InnerText
                    Me.ThemeToolStripMenuItem.Text = xmlNd.Item("theme").InnerText
                    Me.CheckForUpdatesToolStripMenuItem.Text = xmlNd.Item("upd").InnerText
                    Me.AboutToolStripMenuItem.Text = xmlNd.Item("about").InnerText
                    Me.ExitToolStripMenuItem.Text = xmlNd.Item("exit").InnerText
                    Me.RefreshListToolStripMenuItem.Text = xmlNd.Item("refresh").InnerText
                    Me.StartServiceToolStripMenuItem.Text = xmlNd.Item("start").InnerText
                    Me.StopServiceToolStripMenuItem.Text = xmlNd.Item("stop").InnerText
                    Me.AutomaticStartToolStripMenuItem.Text = xmlNd.Item("auto").InnerText
                    Me.DelayedAutoStartToolStripMenuItem.Text = xmlNd.Item("auto2").InnerText
                    Me.ManualStartToolStripMenuItem.Text = xmlNd.Item("man").InnerText
                    Me.DisableStartToolStripMenuItem.Text = xmlNd.Item("dsd").InnerText
                    Lang_Major(1) = xmlNd.Item("dlgload").InnerText
                    Lang_Major(2) = xmlNd.Item("dlgsave").InnerText
                    Lang_Major(3) = xmlNd.Item("savedone1").InnerText
                    Lang_Major(4) = xmlNd.Item("savedone2").InnerText
                    Lang_Major(5) = xmlNd.Item("loadtop").InnerText
                    Lang_Error(1) = xmlNd.Item("error1").InnerText
                    Lang_Error(2) = xmlNd.Item("error2").InnerText
                    Lang_Error(3) = xmlNd.Item("error3").InnerText
                    Lang_Error(4) = xmlNd.Item("error4").InnerText
                    Lang_Error(5) = xmlNd.Item("misc2").InnerText
                    ' These four texts become the startup types shown in column 2, so changing
                    ' them here also changes what profile saving compares against.
                    status(1) = xmlNd.Item("a01").InnerText
                    status(2) = xmlNd.Item("a02").InnerText
                    status(3) = xmlNd.Item("a03").InnerText
                    status(4) = xmlNd.Item("a04").InnerText
                Next
                ' Reached only when loading and every lookup succeeded, which ends the retry loop.
                Exit While 'XML file was successfully loaded & parsed
            Catch '  If a problem occured with XML file
                ' The notice is shown only on the first failure. The English retry that follows
                ' fails silently until the fatal message.
                If i = 0 Then
                    KryptonMessageBox.Show("An error has occurred, while loading the language file. The default language file (English) will be loaded.", "Gartalin Services Manager", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
                language = "English" 'Reset to default language
                i += 1 'Try to parse default XML file again
            End Try
        End While

    End Sub
#End Region


End Class
End Namespace
