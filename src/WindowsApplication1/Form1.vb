Imports System.ServiceProcess

Namespace WindowsApplication1
Partial Public Class Form1

    ''' <summary>
    ''' Snapshot from GetServices, disposed and replaced on every refresh.
    ''' </summary>
    Dim ListSvcs() As System.ServiceProcess.ServiceController
    ''' <summary>
    ''' Loop variable of ReadSvcs, kept at class level so description can read the service being
    ''' added. It refers to an element of ListSvcs and only means something while that loop is
    ''' running.
    ''' </summary>
    Dim SingleSvc As ServiceController
    ''' <summary>
    ''' Row most recently added by ReadSvcs. description appends columns 5 and 6 to it, so it has to
    ''' be assigned before description is called.
    ''' </summary>
    Dim LVW As ListViewItem
    ''' <summary>
    ''' Column index of the last header click. ReadSvcs applies it again after every refresh, so a
    ''' reload keeps the user's sort. The default 0 sorts by display name.
    ''' </summary>
    Dim sorteg As Integer = 0
    ''' <summary>
    ''' Set once in Form1_Show. CheckSelected and the context menu Opening handler read it to keep
    ''' the delayed-start link and menu item off.
    ''' </summary>
    Dim winverisxp As Boolean = False

    ''' <summary>
    ''' Ends a second copy of the program. Process.GetProcesses also returns this process, so one
    ''' match is expected. With two copies running, the first match raises procCounter from 0 to 1,
    ''' and the second match finds 1 + 1 &gt; 1, shows the message and closes this form.
    ''' </summary>
    Private Sub Form1_Load() Handles MyBase.Load
        Dim proc As Process
        Dim procCounter As Integer = 0

        For Each proc In Process.GetProcesses
            If proc.ProcessName = "MzServicesManager" Then
                ' Checks the count before it is raised. The message therefore appears on the
                ' second match and not the first.
                If procCounter + 1 > 1 Then
                    MsgBox("Gartalin Services Manager is currently running.", MsgBoxStyle.Information, "Gartalin Services Manager")
                    Me.Close()
                End If
                procCounter = procCounter + 1
            End If
        Next
    End Sub

    ''' <summary>
    ''' Shown is raised after Load, once the form is on screen, so the service list fills with the
    ''' window already visible. winverisxp is assigned before ReadSvcs so that any later
    ''' CheckSelected call sees the right value.
    ''' </summary>
    Private Sub Form1_Show() Handles MyBase.Shown

        Dim winversion As String = My.Computer.Info.OSFullName
        ' Testing the four casings amounts to a case-insensitive search for the two letters in the
        ' OS name. For example, "Windows XP Professional" sets the flag, while a name without
        ' those letters clears it.
        If winversion.Contains("xp") Or winversion.Contains("XP") Or winversion.Contains("Xp") Or winversion.Contains("xP") Then
            winverisxp = True
        Else
            winverisxp = False
        End If

        Call ReadSvcs()
    End Sub

    ''' <summary>
    ''' Rebuilds the whole list from the service control manager and the registry. The order of the
    ''' SubItems.Add calls here and in description sets the column indices every other method reads:
    ''' 0 display name, 1 status, 2 startup type, 3 ImagePath, 4 service name, 5 description, 6
    ''' dependencies. Adding, removing or reordering a column means changing ServStr, ServSto,
    ''' CheckSelected, the sc config handlers and the profile writer together.
    ''' </summary>
    Sub ReadSvcs()
        ' Releases the controllers from the previous snapshot before the array is replaced. On the
        ' first call ListSvcs is still Nothing and this step is skipped.
        If ListSvcs IsNot Nothing Then Array.ForEach(ListSvcs, Sub(s) s.Dispose())
        ' GetServices returns the local machine's services but not device drivers, so driver
        ' entries never appear in the list.
        ListSvcs = ServiceController.GetServices
        ' Clearing the rows also clears the selection. For that reason the detail boxes and task
        ' links are reset further down.
        ListView1.Items.Clear()

        Dim delayedStart As String
        Dim startType As String
        Dim imagePath As String

        ' One Try covers the whole loop. The first exception for any service therefore ends the
        ' listing for every service after it, and the rows already added stay in the list.
        Try
            ' For Each assigns the class field SingleSvc, which is how description learns which
            ' service the current row belongs to.
            For Each SingleSvc In ListSvcs
                ' The registry key is found by ServiceName, not by display name. If the key exists
                ' but has no ImagePath value, the text "Unknown" is used; it passes through
                ' Tropopoiisi unchanged.
                imagePath = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Services\" & SingleSvc.ServiceName, "ImagePath", "Unknown")
                ' Cuts arguments and quotes off the raw ImagePath so that column 3 shows just the
                ' executable path.
                imagePath = Tropopoiisi(imagePath)

                ' The display name becomes the item's own text, which is column 0. The second
                ' argument selects image 0 from the ListView's image list as the row's icon.
                LVW = ListView1.Items.Add(SingleSvc.DisplayName, 0)
                ' Status.ToString gives the enum name, for example "Running" or "StopPending".
                ' CheckSelected compares against these exact strings.
                LVW.SubItems.Add(SingleSvc.Status.ToString())

                ' The Start DWORD is stored as text in a String. The = 2 test below converts it
                ' back to a number. A missing value falls back to "2", so the row shows as
                ' Automatic.
                startType = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Services\" & SingleSvc.ServiceName, "Start", "2")
                ' A missing DelayedAutoStart value falls back to "0", meaning not delayed.
                delayedStart = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Services\" & SingleSvc.ServiceName, "DelayedAutoStart", "0")

                ' Worked cases: Start 2 with DelayedAutoStart 1 gives "Automatic (Delayed)", Start
                ' 2 with 0 gives "Automatic", 3 gives "Manual" and 4 gives "Disabled". These exact
                ' labels are what CheckSelected compares and what the sc config handlers write
                ' back into column 2.
                If startType = 2 And delayedStart = 1 Then
                    LVW.SubItems.Add("Automatic (Delayed)")
                ElseIf startType = 2 Then
                    LVW.SubItems.Add("Automatic")
                ElseIf startType = 4 Then
                    LVW.SubItems.Add("Disabled")
                ElseIf startType = 3 Then
                    LVW.SubItems.Add("Manual")
                End If

                ' The path as Tropopoiisi cleaned it above.
                LVW.SubItems.Add(imagePath)
                ' Column 4 holds the service name. Start, stop and every sc config call read the
                ' name from here, because the display name can't be used to address a service.
                LVW.SubItems.Add(SingleSvc.ServiceName) 'Sevicename
                ' Adds columns 5 and 6 to LVW for SingleSvc. It has to run after column 4 so those
                ' indices line up.
                Call description()

            Next
        Catch
            ' Shown after the loop has stopped early. The rows listed before the failure remain,
            ' and a second refresh reads everything again.
            MessageBox.Show("Error: Please push refresh button again")
        End Try

        ' No row is selected after Clear, so the description and dependency boxes are emptied to
        ' match.
        kryptonrichtextbox1.Text = ""
        kryptonrichtextbox2.Text = ""

        ' Every task link stays off until CheckSelected runs for a new selection.
        Me.KryptonLinkLabel4.Enabled = False
        Me.KryptonLinkLabel5.Enabled = False
        Me.KryptonLinkLabel6.Enabled = False
        Me.KryptonLinkLabel3.Enabled = False
        Me.KryptonLinkLabel2.Enabled = False
        Me.KryptonLinkLabel10.Enabled = False

        ' Assigning ListViewItemSorter sorts the rows at once by the saved column. Because this
        ' runs last, it overrides the column-0 sorter that the refresh handlers install just
        ' before calling ReadSvcs.
        Dim sorter As New ListViewSorter(sorteg, ListViewSorter.EnumSortOrder.Ascending)
        ListView1.ListViewItemSorter = sorter


    End Sub

    ''' <summary>
    ''' Reduces an ImagePath value to a bare executable path through a fixed sequence of text edits,
    ''' each one working on the result of the one before. Each step has its own Try with an empty
    ''' Catch, so a step that throws leaves the text as it was and the next step still runs. Worked
    ''' example: C:\Windows\system32\svchost.exe -k netsvcs has no leading quote and no slash, loses
    ''' everything from the dash, and comes back as "C:\Windows\system32\svchost.exe " with its
    ''' trailing space.
    ''' </summary>
    Private Function Tropopoiisi(ByVal onomaarxeiou As String) As String
        Dim aresult As Boolean

        ' A leading quote marks a path that may contain spaces and ends at its closing quote.
        aresult = onomaarxeiou.StartsWith(ControlChars.Quote)
        Try
            If aresult = True Then
                ' Example: "C:\Program Files\App\svc.exe" -run. The last quote is the closing one,
                ' so Remove keeps the opening quote and the path, and Trim then strips that quote,
                ' giving C:\Program Files\App\svc.exe. If the only quote is the leading one,
                ' LastIndexOf returns 0 and Remove(0) leaves an empty string.
                Dim positionV As Integer = onomaarxeiou.LastIndexOf(ControlChars.Quote)
                onomaarxeiou = onomaarxeiou.Remove(positionV)
                onomaarxeiou = onomaarxeiou.Trim(ControlChars.Quote)
            End If
        Catch
        End Try

        Try
            ' Cuts at the first forward slash, which removes switch-style arguments. For example,
            ' C:\App\svc.exe /service becomes "C:\App\svc.exe " and keeps its trailing space,
            ' because Remove does not trim.
            Dim positionV As Integer = onomaarxeiou.IndexOf("/")
            If positionV <> -1 Then
                onomaarxeiou = onomaarxeiou.Remove(positionV)
            End If
        Catch
        End Try

        Try
            aresult = onomaarxeiou.Contains("-")
            If aresult = True Then
                ' mexri is the last dot, normally in the file extension, and allo is the last
                ' dash. A cut is made only when a dash follows that dot, so it looks like an
                ' argument.
                Dim mexri As Integer = onomaarxeiou.LastIndexOf(".")
                Dim allo As Integer = onomaarxeiou.LastIndexOf("-")
                ' Examples: C:\my-tools\svc.exe is kept whole, because its only dash comes before
                ' the last dot. svc.exe -k x is cut, because the dash comes after ".exe". When
                ' there is no dot, mexri is -1 and nothing is cut.
                If mexri <> -1 And allo > mexri Then
                    ' The cut itself starts at the first dash in the string, not at the dash that
                    ' triggered the test.
                    onomaarxeiou = onomaarxeiou.Remove(onomaarxeiou.IndexOf("-"))
                End If
            End If
        Catch
        End Try

        Try
            aresult = onomaarxeiou.Contains("%ProgramFiles%")
            If aresult = True Then
                ' Replaces only this exact token, with the case shown, by a fixed path string.
                onomaarxeiou = onomaarxeiou.Replace("%ProgramFiles%", "C:\Program Files")
            End If
        Catch
        End Try


        Try
            ' Removes any quote that an earlier cut left at either end, for example when the slash
            ' or dash step cut inside a quoted path.
            onomaarxeiou = onomaarxeiou.Trim(ControlChars.Quote)
        Catch
        End Try

        Try
            ' Matches only this lowercase spelling. The replacement is the Windows folder path, the
            ' value of SystemRoot.
            aresult = onomaarxeiou.Contains("%systemroot%")
            If aresult = True Then
                ' The Windows folder path is taken from the running system, so it matches whatever
                ' drive Windows is installed on.
                Dim path = System.Environment.GetFolderPath(Environment.SpecialFolder.Windows)
                onomaarxeiou = onomaarxeiou.Replace("%systemroot%", path)
            End If
        Catch
        End Try


        Try
            ' Last quote trim. The text is returned even if every earlier step failed, in which
            ' case it is the input unchanged.
            onomaarxeiou = onomaarxeiou.Trim(ControlChars.Quote)
        Catch
        End Try
        Return onomaarxeiou
    End Function

    ''' <summary>
    ''' Adds exactly two subitems to the current row: description (column 5) and dependencies
    ''' (column 6). Known display names get fixed text. Matching is exact and case-sensitive, so
    ''' localized or renamed services fall through to the registry branch. Every branch has to keep
    ''' adding two items, or CheckSelected's reads of columns 5 and 6 fail.
    ''' </summary>
    Private Sub description()


        ' An exception here is swallowed and leaves the row short of one or both columns. CheckSelected
        ' then throws on that row, and its Catch reloads the list.
        Try
            ' The ElseIf chain compares the display name from the top down, and only the first
            ' branch that matches adds text. Every branch adds the description first and the
            ' dependency text second, which places them at indices 5 and 6.
            If SingleSvc.DisplayName = "Application Experience" Then

                ' This text is shown as it stands in the description box by CheckSelected, and it
                ' is what a click on the description column header sorts by.
                LVW.SubItems.Add("Application compatibility. Essentially a database of 3rd party apps that Microsoft maintains to automatically apply proper settings to get well known programs with issues to run without user intervention (running in compatibility mode)")
                ' The dependency column is plain display text. No code here turns these names into
                ' services or checks them against the system's real dependency list.
                LVW.SubItems.Add("None")

            ElseIf SingleSvc.DisplayName = "Application Information" Then

                LVW.SubItems.Add("Facilitates the running of interactive applications with additional administrative privileges. If this service is stopped, users will be unable to launch applications with the additional administrative privileges they may require to perform desired user tasks.")
                LVW.SubItems.Add("Remote Procedure Call (RPC), DCOM Server Process Launcher, User Profile Service")


            ElseIf SingleSvc.DisplayName = "Application Layer Gateway Service" Then

                LVW.SubItems.Add("Provides support for 3rd party protocol plug-ins for Internet Connection Sharing. If Internet Connection Sharing (ICS) service is enabled, you can safely disable this service.")
                LVW.SubItems.Add("None")
            ElseIf SingleSvc.DisplayName = "Application Management" Then

                LVW.SubItems.Add("Provides support for processes installation, removal, and enumeration requests for software deployed through Group Policy.")
                LVW.SubItems.Add("None")
            ElseIf SingleSvc.DisplayName = "Background Intelligent Transfer Service" Then

                LVW.SubItems.Add("BITS is essentially a download manager. Windows Update use this download manager.")
                LVW.SubItems.Add("Remote Procedure Call (RPC), COM+ Event System")
            ElseIf SingleSvc.DisplayName = "Base Filtering Engine" Then

                LVW.SubItems.Add("Managed firewall filtering. Even if you use a 3rd party firewall, you will probably want this service set to automatic, as it does more than just firewall filtering. It can be disabled, but your computer will be less secure.")
                LVW.SubItems.Add("Remote Procedure Call (RPC)")
            ElseIf SingleSvc.DisplayName = "Block Level Backup Engine Service" Then

                LVW.SubItems.Add("Engine to perform block level backup and recovery of data.")
                LVW.SubItems.Add("None")
            ElseIf SingleSvc.DisplayName = "Certificate Propagation" Then

                LVW.SubItems.Add("Certificate Propagation from smart cards. You can safely disable the service, if you do not use Smart Cards.")
                LVW.SubItems.Add("Remote Procedure Call (RPC)")

            ElseIf SingleSvc.DisplayName = "CNG Key Isolation" Then
                LVW.SubItems.Add("The service provides key process isolation to private keys and associated cryptographic operations as required by the Common Criteria.")
                LVW.SubItems.Add("Remote Procedure Call (RPC), Extensible Authentication Protocol")
            ElseIf SingleSvc.DisplayName = "Certificate Propagation" Then
                LVW.SubItems.Add("Certificate Propagation from smart cards. You can safely disable the service, if you do not use Smart Cards.")
                LVW.SubItems.Add("Remote Procedure Call (RPC)")
            ElseIf SingleSvc.DisplayName = "COM+ System Application" Then

                LVW.SubItems.Add("Manages the configuration and tracking of Component Object Model (COM)+-based components. If the service is stopped, most COM+-based components will not function properly. If this service is disabled, any services that explicitly depend on it will fail to start.")
                LVW.SubItems.Add("DCOM Server Process Launcher, Remote Procedure Call (RPC), COM+ Event System, System Event Notification Service")

            ElseIf SingleSvc.DisplayName = "COM+ Event System" Then

                LVW.SubItems.Add("Supports System Event Notification Service (SENS), which provides automatic distribution of events to subscribing Component Object Model (COM) components.")
                LVW.SubItems.Add("Remote Procedure Call (RPC)")


            ElseIf SingleSvc.DisplayName = "Computer Browser" Then

                LVW.SubItems.Add("Keeps list of computers on local network. You can still connect to other computers with this service disabled. If you use file/printer sharing often, you will probably want to leave this on at least manual.")
                LVW.SubItems.Add("Workstasion , Server")

            ElseIf SingleSvc.DisplayName = "Cryptographic Services" Then

                LVW.SubItems.Add("Provides three management services: Catalog Database Service, which confirms the signatures of Windows files; Protected Root Service, which adds and removes Trusted Root Certification Authority certificates from this computer; and Key Service, which helps enroll this computer for certificates.")
                LVW.SubItems.Add("Remote Procedure Call (RPC)")


            ElseIf SingleSvc.DisplayName = "DCOM Server Process Launcher" Then

                LVW.SubItems.Add("Provides launch functionality for DCOM services.")
                LVW.SubItems.Add("None")
            ElseIf SingleSvc.DisplayName = "Desktop Window Manager Session Manager" Then

                LVW.SubItems.Add("This provides part of the new Windows Themes and reverts back to basic styles when running applications that are not compatible with vista Areo. If you decide to disable this service, you might check into also disabling the Themes Service to make it look more like classic Windows 2000.")
                LVW.SubItems.Add("None")
            ElseIf SingleSvc.DisplayName = "DFS Replication" Then

                LVW.SubItems.Add("This service is new and can be used not just for replicating DFS trees to provide fault tolerance and better performance, but even simply just replicating files between servers for any purpose.")
                LVW.SubItems.Add("Remote Procedure Call (RPC), COM+ Event System")
            ElseIf SingleSvc.DisplayName = "DHCP Client" Then

                LVW.SubItems.Add("Manages network configuration by registering and updating Internet Protocol (IP) addresses and Domain Name System (DNS) names.")
                LVW.SubItems.Add("Network Store Interface Service")
            ElseIf SingleSvc.DisplayName = "Diagnostic Policy Service" Then

                LVW.SubItems.Add("This service verifies all your programs installed correctly. It is a collection of diagnostic tools that attempts to detect problems in memory, disk, and files.")
                LVW.SubItems.Add("None")

            ElseIf SingleSvc.DisplayName = "Diagnostic Policy Service" Then

                LVW.SubItems.Add("Diagnostics for windows. It is a collection of diagnostic tools that attempts to detect problems in memory, disk and files.")
                LVW.SubItems.Add("None")
            ElseIf SingleSvc.DisplayName = "Diagnostic System Host" Then

                LVW.SubItems.Add("Diagnostics for windows. It is a collection of diagnostic tools that attempts to detect problems in memory, disk and files.")
                LVW.SubItems.Add("None")
            ElseIf SingleSvc.DisplayName = "Diagnostic Service Host" Then
                LVW.SubItems.Add("Diagnostics for windows. It is a collection of diagnostic tools that attempts to detect problems in memory, disk and files.")
                LVW.SubItems.Add("None")
            ElseIf SingleSvc.DisplayName = "Distributed Link Tracking Client" Then
                LVW.SubItems.Add("For those that are part of a domain -and- use NTFS it has some value in keeping links across machines up to date, especially in the case of databases updated via the network.")
                LVW.SubItems.Add("Remote Procedure Call (RPC)")
            ElseIf SingleSvc.DisplayName = "Distributed Transaction Coordinator" Then

                LVW.SubItems.Add("Coordinates transactions that span multiple resource managers, such as databases, message queues, and filesystems.")
                LVW.SubItems.Add(" DCOM Server Process Launcher, Remote Procedure Call (RPC), Security Accounts Manager")

            ElseIf SingleSvc.DisplayName = "DNS Client" Then

                LVW.SubItems.Add("Resolves and caches Domain Name System (DNS) names for this computer. If this service is stopped, this computer will not be able to resolve DNS names and locate Active Directory domain controllers. ")
                LVW.SubItems.Add("None")


            ElseIf SingleSvc.DisplayName = "Extensible Authentication Protocol" Then

                LVW.SubItems.Add("The Extensible Authentication Protocol (EAP) service provides network authentication for 802.1x wired and wireless, Virtual Private Network (VPN), and Network Access Protection (NAP). It also provides APIs used by network access clients, including wireless and VPN clients, during the authentication process. If you disable the service, the PC cannot access networks that require EAP authentication.")
                LVW.SubItems.Add("DCOM Server Process Launcher, CNG Key Isolation, Remote Procedure Call (RPC)")


            ElseIf SingleSvc.DisplayName = "Fax" Then

                LVW.SubItems.Add("Enables you to send and receive faxes, utilizing fax resources available on this computer or on the network.")
                LVW.SubItems.Add(" DCOM Server Process Launcher, Telephony, Plug and Play, Remote Procedure Call (RPC), Print Spooler")


            ElseIf SingleSvc.DisplayName = "Function Discovery Provider Host" Then

                LVW.SubItems.Add("Process for Function Discover processes.. This is used by Windows Media Center.")
                LVW.SubItems.Add("DCOM Server Process Launcher, Remote Procedure Call (RPC)")
            ElseIf SingleSvc.DisplayName = "Function Discovery Resource Publication" Then

                LVW.SubItems.Add("Publishes this computer and resources attached to this computer so they can be discovered over the network. If this service is stopped, network resources will no longer be published and they will not be discovered by other computers on the network.")
                LVW.SubItems.Add("Remote Procedure Call (RPC)")


            ElseIf SingleSvc.DisplayName = "Group Policy Client" Then

                LVW.SubItems.Add("Applies settings configured by administrators for the computer and users through Group Policy. If the service is stopped or disabled, applications and components will not be manageable through Group Policy. Any components or applications that depend on the Group Policy component might not work if the service is stopped or disabled.")
                LVW.SubItems.Add("DCOM Server Process Launcher, Remote Procedure Call (RPC)")


            ElseIf SingleSvc.DisplayName = "Health Key and Certificate Management" Then

                LVW.SubItems.Add("Provides X.509 certificate and key management services for the Network Access Protection Agent. Enforcement technologies that use X.509 certificates may not function properly without the service.")
                LVW.SubItems.Add("DCOM Server Process Launcher, Remote Procedure Call (RPC)")


            ElseIf SingleSvc.DisplayName = "Human Interface Device Access" Then
                LVW.SubItems.Add("Enables generic input access to Human Interface Devices (HIDs), which activates and maintains the use of predefined hot buttons on keyboards, remote controls, and other multimedia devices. If this service is stopped, hot buttons controlled by this service will no longer function.")
                LVW.SubItems.Add("None")

            ElseIf SingleSvc.DisplayName = "IKE and AuthIP IPsec Keying Modules" Then

                LVW.SubItems.Add("If you use an external hardware firewall/gateway/router between your computer and the internet, do not use IPsec (VPN tunneling, etc) and Internet Connection Sharing (ICS).")
                LVW.SubItems.Add("Base Filtering Engine, IKE and AuthIPsec Keying Modules, Internet Connection Sharing (ICS), IPsec Policy Agent, Routing and Remote Access, Windows Firewall")

            ElseIf SingleSvc.DisplayName = "Interactive Services Detection" Then

                LVW.SubItems.Add("Enables notification of user input for interactive services. This enables access to dialogs created by interactive services when they appear. If the service is stopped, notifications of new interactive service dialogs will no longer function. If the service is disabled, both notifications of and access to new interactive service dialogs will no longer function.")
                LVW.SubItems.Add("None")


            ElseIf SingleSvc.DisplayName = "Internet Connection Sharing (ICS)" Then

                LVW.SubItems.Add("Allows you to share your internet connection to other computers attached to yours.")
                LVW.SubItems.Add(" Network Connections, DCOM Server Process Launcher, Base Filtering System, Windows Management Instrumentation, Remote Procedure Call (RPC), Remote Access Connection Manager, Network Store Interface Service")


            ElseIf SingleSvc.DisplayName = "IP Helper" Then

                LVW.SubItems.Add("Provides automatic IPv6 connectivity over an IPv4 network. If this service is stopped, the machine will only have IPv6 connectivity if it is connected to a native IPv6 network.")
                LVW.SubItems.Add("Windows Management Instrumentation, Remote Procedure Call (RPC), Network Store Interface Service")


            ElseIf SingleSvc.DisplayName = "IPsec Policy Agent" Then

                LVW.SubItems.Add("If you use an external hardware firewall/gateway/router between your computer and the internet, do not use IPsec (VPN tunneling, etc) and Internet Connection Sharing (ICS).")
                LVW.SubItems.Add("Base Filtering System")


            ElseIf SingleSvc.DisplayName = "KtmRm for Distributed Transaction Coordinator" Then

                LVW.SubItems.Add("Coordinates transactions between MSDTC and the Kernel Transaction Manager (KTM).")
                LVW.SubItems.Add("Remote Procedure Call (RPC), Security Accounts Manager")


            ElseIf SingleSvc.DisplayName = "Link-Layer Topology Discovery Mapper" Then

                LVW.SubItems.Add("Creates a network map of connectivity information.")
                LVW.SubItems.Add(" DCOM Server Process Launcher, Remote Procedure Call (RPC)")


            ElseIf SingleSvc.DisplayName = "Microsoft .NET Framework NGEN" Then

                LVW.SubItems.Add("NET Framework. Needed for .NET Applications.")
                LVW.SubItems.Add("None")


            ElseIf SingleSvc.DisplayName = "Microsoft iSCSI Initiator Service" Then

                LVW.SubItems.Add("Manages Internet SCSI (iSCSI) sessions from the computer to remote iSCSI target devices. If the service is stopped, this computer will not be able to log in or access iSCSI targets.")
                LVW.SubItems.Add("None")


            ElseIf SingleSvc.DisplayName = "Microsoft Software Shadow Copy Provider" Then

                LVW.SubItems.Add("Manages software-based volume shadow copies taken by the Volume Shadow Copy service. If this service is stopped, software-based volume shadow copies cannot be managed.")
                LVW.SubItems.Add("DCOM Server Process Launcher, Remote Procedure Call (RPC)")


            ElseIf SingleSvc.DisplayName = "Multimedia Class Scheduler" Then

                LVW.SubItems.Add("Gives higher priority to multimedia applications. Windows audio requires it.")
                LVW.SubItems.Add("None")

            ElseIf SingleSvc.DisplayName = "Net.Tcp Port Sharing Service" Then

                LVW.SubItems.Add("Provides ability to share TCP ports over the net.tcp protocol.")
                LVW.SubItems.Add("None")


            ElseIf SingleSvc.DisplayName = "Netlogon" Then

                LVW.SubItems.Add("Maintains a secure channel between the PC and the domain controller for authenticating users and services. If the service is stopped, the computer may not authenticate users and services and the domain controller cannot register DNS records.")
                LVW.SubItems.Add("Workstation, Network Store Interface Service")

            ElseIf SingleSvc.DisplayName = "Network Access Protection Agent" Then

                LVW.SubItems.Add("Enables NAP functionality, which allows network administrators to set security requirements for computers that want to connect to a network.")
                LVW.SubItems.Add("DCOM Server Process Launcher, Remote Procedure Call (RPC)")


            ElseIf SingleSvc.DisplayName = "Network Connections" Then

                LVW.SubItems.Add("Manages objects in the Network and Dial-Up Connections folder.")
                LVW.SubItems.Add("DCOM Server Process Launcher, Remote Procedure Call (RPC), Network Store Interface Service")

            ElseIf SingleSvc.DisplayName = "Network List Service" Then

                LVW.SubItems.Add("Identifies the networks to which the computer has connected, collects and stores properties for these networks, and notifies applications when these properties change.")
                LVW.SubItems.Add("Network Location Awareness, DCOM Server Process Launcher, Remote Procedure Call (RPC), Network Store Interface Service")

            ElseIf SingleSvc.DisplayName = "Network Store Interface Service" Then

                LVW.SubItems.Add("Stores information on network information and notifies programs when it changes. Utilized by Windows Firewall, but not required for its use.")
                LVW.SubItems.Add("Remote Procedure Call (RPC), Network Store Interface Service")
            ElseIf SingleSvc.DisplayName = "Network Location Awareness" Then

                LVW.SubItems.Add("Delivers network notifications to clients. Stopping the service will cause loss of network connectivity.")
                LVW.SubItems.Add("None")
            ElseIf SingleSvc.DisplayName = "NMIndexingService" Then

                LVW.SubItems.Add("Nero Home Service")
                LVW.SubItems.Add("None")

            ElseIf SingleSvc.DisplayName = "Offline Files" Then

                LVW.SubItems.Add("The Offline Files service performs maintenance activities on the Offline Files cache, responds to user logon and logoff events, implements the internals of the public API, and dispatches interesting events to those interested in Offline Files activities and changes in cache state.")
                LVW.SubItems.Add("Remote Procedure Call (RPC)")

            ElseIf SingleSvc.DisplayName = "Parental Controls" Then

                LVW.SubItems.Add("Offers parental controls. If you need this for children, enable it.")
                LVW.SubItems.Add(" DCOM Server Process Launcher, Remote Procedure Call (RPC)")


            ElseIf SingleSvc.DisplayName = "Portable Device Enumerator Service" Then

                LVW.SubItems.Add("Manages removable storage devices to interface with WMP and image import. May be needed for MP3 players and Digital Cameras.")
                LVW.SubItems.Add("Remote Procedure Call (RPC)")


            ElseIf SingleSvc.DisplayName = "Peer Name Resolution Protocol" Then

                LVW.SubItems.Add("Enables Serverless Peer Name Resolution over the Internet. If disabled, some Peer-to-Peer and Collaborative applications, such as Windows Meetings, may not function.")
                LVW.SubItems.Add("Peer Networking Identity Manager")


            ElseIf SingleSvc.DisplayName = "Peer Networking Grouping" Then

                LVW.SubItems.Add("Provides Peer Networking Grouping services.")
                LVW.SubItems.Add("Peer Name Resolution Protocol, Peer Networking Identity Manager")


            ElseIf SingleSvc.DisplayName = "Peer Networking Identity Manager" Then

                LVW.SubItems.Add("Provides Identity service for Peer Networking.")
                LVW.SubItems.Add("None")

            ElseIf SingleSvc.DisplayName = "Performance Logs & Alerts" Then

                LVW.SubItems.Add("Collects performance data from local or remote computers based on preconfigured schedule parameters, then writes the data to a log or triggers an alert. If this service is stopped, performance information will not be collected.Collects performance data from local or remote computers based on preconfigured schedule parameters, then writes the data to a log or triggers an alert. If this service is stopped, performance information will not be collected.")
                LVW.SubItems.Add("DCOM Server Process Launcher, Remote Procedure Call (RPC)")


            ElseIf SingleSvc.DisplayName = "Plug and Play" Then

                LVW.SubItems.Add("Enables a computer to recognize and adapt to hardware changes with little or no user input. Stopping or disabling this service will result in system instability.")
                LVW.SubItems.Add("None")


            ElseIf SingleSvc.DisplayName = "PnP-X IP Bus Enumerator" Then

                LVW.SubItems.Add("Manages the virtual network bus. It discovers network-connected devices using the SSDP/WS discovery protocols and gives them presence in PnP. If this service is stopped or disabled, presence of NCD devices will not be maintained in PnP.")
                LVW.SubItems.Add("DCOM Server Process Launcher, Function Discovery Provider Host, Remote Procedure Call (RPC)")


            ElseIf SingleSvc.DisplayName = "PNRP Machine Name Publication Service" Then

                LVW.SubItems.Add("Publishes a machine name using the Peer Name Resolution Protocol.")
                LVW.SubItems.Add("Peer Name Resolution Protocol, Peer Networking Identity Manager")

            ElseIf SingleSvc.DisplayName = "Portable Device Enumerator Service" Then

                LVW.SubItems.Add("Manages removable storage devices to interface with WMP and image import. May be needed for MP3 players and Digital Cameras.")
                LVW.SubItems.Add("DCOM Server Process Launcher, Remote Procedure Call (RPC)")


            ElseIf SingleSvc.DisplayName = "Print Spooler" Then

                LVW.SubItems.Add("Loads files to memory for later printing.")
                LVW.SubItems.Add("Remote Procedure Call (RPC)")


            ElseIf SingleSvc.DisplayName = "Problem Reports and Solutions Control Panel Support" Then

                LVW.SubItems.Add("Provides support for viewing, sending, and deleting system-level problem reports for the Problem Reports and Solutions control panel.")
                LVW.SubItems.Add("None")


            ElseIf SingleSvc.DisplayName = "Program Compatibility Assistant Service" Then

                LVW.SubItems.Add("Provides compatibility for old windows software.")
                LVW.SubItems.Add("Remote Procedure Call (RPC)")


            ElseIf SingleSvc.DisplayName = "Protected Storage" Then

                LVW.SubItems.Add("Provides protected storage for sensitive data, such as private keys, to prevent access by unauthorized services, processes, or users.")
                LVW.SubItems.Add("DCOM Server Process Launcher, Remote Procedure Call (RPC)")


            ElseIf SingleSvc.DisplayName = "Quality Windows Audio Video Experience" Then

                LVW.SubItems.Add("A networking platform for Audio Video (AV) streaming applications on IP home networks. qWave enhances AV streaming performance and reliability by ensuring network quality of service (QoS) for AV applications.")
                LVW.SubItems.Add("DCOM Server Process Launcher, Remote Procedure Call (RPC)")


            ElseIf SingleSvc.DisplayName = "ReadyBoost" Then

                LVW.SubItems.Add("Provides support for improving system performance using ReadyBoost.")
                LVW.SubItems.Add("DCOM Server Process Launcher, Software Licensing, Remote Procedure Call (RPC)")


            ElseIf SingleSvc.DisplayName = "Remote Access Auto Connection Manager" Then

                LVW.SubItems.Add("Creates a connection to a remote network whenever a program references a remote DNS or NetBIOS name or address.")
                LVW.SubItems.Add(" DCOM Server Process Launcher, Telephony, Plug and Play, Remote Procedure Call (RPC), Remote Access Connection Manager")


            ElseIf SingleSvc.DisplayName = "Remote Access Connection Manager" Then

                LVW.SubItems.Add("Manages dial-up and virtual private network (VPN) connections from this computer to the Internet or other remote networks.")
                LVW.SubItems.Add("None")


            ElseIf SingleSvc.DisplayName = "Remote Procedure Call (RPC)" Then

                LVW.SubItems.Add("Serves as the endpoint mapper and COM Service Control Manager. If this service is stopped or disabled, programs using COM or Remote Procedure Call (RPC) services will not function properly.")
                LVW.SubItems.Add("DCOM Server Process Launcher")


            ElseIf SingleSvc.DisplayName = "Remote Procedure Call (RPC) Locator" Then

                LVW.SubItems.Add("Manages the RPC name service database.")
                LVW.SubItems.Add("None")


            ElseIf SingleSvc.DisplayName = "Remote Registry" Then

                LVW.SubItems.Add("Enables remote users to modify registry settings on this computer. If this service is stopped, the registry can be modified only by users on this computer.")
                LVW.SubItems.Add("DCOM Server Process Launcher, Remote Procedure Call (RPC)")


            ElseIf SingleSvc.DisplayName = "Routing and Remote Access" Then

                LVW.SubItems.Add("Allows users to connect to this computer. It is disabled by default, and is not a needed service.")
                LVW.SubItems.Add("DCOM Server Process Launcher, Base Filtering System, Remote Procedure Call (RPC), Remote Access Connection Manager")


            ElseIf SingleSvc.DisplayName = "Secondary Logon" Then

                LVW.SubItems.Add("Enables starting processes under alternate credentials. Needed for some applications that need to run under a secondary logon account.")
                LVW.SubItems.Add("None")


            ElseIf SingleSvc.DisplayName = "Security Accounts Manager" Then

                LVW.SubItems.Add("Stores security information for local user accounts.")
                LVW.SubItems.Add("DCOM Server Process Launcher, Remote Procedure Call (RPC)")


            ElseIf SingleSvc.DisplayName = "Security Center" Then

                LVW.SubItems.Add("This service monitors the status of Windows Update, Windows Firewall and virus protection software. It is always displayed in the system tray as to the status of these particular functions.")
                LVW.SubItems.Add("Windows Management Instrumentation, Remote Procedure Call (RPC)")

            ElseIf SingleSvc.DisplayName = "Server" Then

                LVW.SubItems.Add("Supports file, print, and named-pipe sharing over the network for this computer.")
                LVW.SubItems.Add("Security Accounts Manager")

            ElseIf SingleSvc.DisplayName = "Shell Hardware Detection" Then

                LVW.SubItems.Add("Provides notifications for AutoPlay hardware events. Used for the auto play of devices like memory cards, CD drives, etc.")
                LVW.SubItems.Add("Remote Procedure Call (RPC)")

            ElseIf SingleSvc.DisplayName = "SL UI Notification Service" Then

                LVW.SubItems.Add("Provides Software Licensing activation and notification.")
                LVW.SubItems.Add("Network Location Awareness, DCOM Server Process Launcher, Software Licensing, Remote Procedure Call (RPC), Network List Service, Network Store Interface Service")


            ElseIf SingleSvc.DisplayName = "Smart Card" Then

                LVW.SubItems.Add("Manages access to smart cards read by this computer. If this service is stopped, this computer will be unable to read smart cards.")
                LVW.SubItems.Add("Plug and Play")


            ElseIf SingleSvc.DisplayName = "Smart Card Removal Policy" Then

                LVW.SubItems.Add("Allows the system to be configured to lock the user desktop upon smart card removal.")
                LVW.SubItems.Add("DCOM Server Process Launcher, Remote Procedure Call (RPC)")


            ElseIf SingleSvc.DisplayName = "SNMP Trap" Then

                LVW.SubItems.Add("Receives trap messages generated by local or remote Simple Network Management Protocol (SNMP) agents and forwards the messages to SNMP management programs running on this computer. If this service is stopped, SNMP-based programs on this computer will not receive SNMP trap messages.")
                LVW.SubItems.Add("None")


            ElseIf SingleSvc.DisplayName = "Software Licensing" Then

                LVW.SubItems.Add("Enables the download, installation, and enforcement of digital licenses for Windows and Windows applications. If the service is disabled, the operating system and licensed applications may run in a reduced function mode.")
                LVW.SubItems.Add("DCOM Server Process Launcher, Remote Procedure Call (RPC)")


            ElseIf SingleSvc.DisplayName = "SSDP Discovery" Then

                LVW.SubItems.Add("Enables discovery of UPnP devices on your home network.")
                LVW.SubItems.Add("None")


            ElseIf SingleSvc.DisplayName = "Superfetch" Then

                LVW.SubItems.Add("This service maintains and improves system performance over time. Also, prioritizes user applications over background services. ")
                LVW.SubItems.Add("Remote Procedure Call (RPC)")


            ElseIf SingleSvc.DisplayName = "System Event Notification Service" Then

                LVW.SubItems.Add("Notifies COM+ events to other applications.")
                LVW.SubItems.Add("COM+ Event System")


            ElseIf SingleSvc.DisplayName = "Tablet PC Input Service" Then

                LVW.SubItems.Add("Enables Tablet PC pen and ink functionality. Useless, unless you have a tablet PC.")
                LVW.SubItems.Add("Plug and Play, Remote Procedure Call (RPC)")


            ElseIf SingleSvc.DisplayName = "Task Scheduler" Then

                LVW.SubItems.Add("Enables a user to configure and schedule automated tasks on this computer. If this service is stopped, these tasks will not be run at their scheduled times.")
                LVW.SubItems.Add("DCOM Server Process Launcher, Remote Procedure Call (RPC), Windows Event Log")


            ElseIf SingleSvc.DisplayName = "TCP/IP NetBIOS Helper" Then

                LVW.SubItems.Add("This feature provides legacy support for NetBIOS over TCP/IP. If your network does not use NetBIOS and/or WINS, disable this function.")
                LVW.SubItems.Add("None")


            ElseIf SingleSvc.DisplayName = "Telephony" Then

                LVW.SubItems.Add("Provides Telephony API (TAPI) support for programs that control telephony devices and IP-based voice connections on the local computer and, through the LAN, on servers that are also running the service.")
                LVW.SubItems.Add(" DCOM Server Process Launcher, Plug and Play, Remote Procedure Call (RPC)")


            ElseIf SingleSvc.DisplayName = "Terminal Services" Then

                LVW.SubItems.Add("Allows users to connect interactively to a remote computer. Remote Desktop and Terminal Server depend on this service. To prevent remote use of this computer, clear the checkboxes on the Remote tab of the System properties control panel item.")
                LVW.SubItems.Add("Remote Procedure Call (RPC)")


            ElseIf SingleSvc.DisplayName = "Terminal Services Configuration" Then

                LVW.SubItems.Add("Responsible for all Terminal Services and Remote Desktop-related configuration and session maintenance activities that require SYSTEM context.")
                LVW.SubItems.Add("Workstation, DCOM Server Process Launcher, Remote Procedure Call (RPC), Network Store Interface Service")


            ElseIf SingleSvc.DisplayName = "Terminal Services UserMode Port Redirector" Then

                LVW.SubItems.Add("Redirection of ports for Terminal Services(printers/drives/ports for RDP connections).")
                LVW.SubItems.Add("DCOM Server Process Launcher, Remote Procedure Call (RPC), Terminal Services")


            ElseIf SingleSvc.DisplayName = "Themes" Then

                LVW.SubItems.Add("Disabling it will default you to the classic Windows theme.")
                LVW.SubItems.Add("None")


            ElseIf SingleSvc.DisplayName = "Thread Ordering Server" Then

                LVW.SubItems.Add("Provides ordered execution for a group of threads within a specific period of time.")
                LVW.SubItems.Add("None")


            ElseIf SingleSvc.DisplayName = "TPM Base Services" Then

                LVW.SubItems.Add("Enables access to the Trusted Platform Module (TPM), which provides hardware-based cryptographic services to system components and applications. If this service is stopped or disabled, applications will be unable to use keys protected by the TPM.")
                LVW.SubItems.Add("None")


            ElseIf SingleSvc.DisplayName = "TuneUp Theme Extension" Then

                LVW.SubItems.Add("TuneUp Styler Service.")
                LVW.SubItems.Add("None")


            ElseIf SingleSvc.DisplayName = "UPnP Device Host" Then

                LVW.SubItems.Add("Allows Universal Plug and Play devices, to be hosted on this computer  devices over your network.")
                LVW.SubItems.Add("SSDP Discovery")


            ElseIf SingleSvc.DisplayName = "User Profile Service" Then

                LVW.SubItems.Add("Responsible for loading and unloading user profiles. If this service is stopped or disabled, users will no longer be able to successfully log on or log off, applications may have problems getting to users' data, and components registered to receive profile event notifications will not receive them.")
                LVW.SubItems.Add("DCOM Server Process Launcher, Remote Procedure Call (RPC)")


            ElseIf SingleSvc.DisplayName = "Virtual Disk" Then

                LVW.SubItems.Add("Provides management services for disks, volumes, filesystems, and hardware array objects such as subsystems, controllers, and so on.")
                LVW.SubItems.Add("DCOM Server Process Launcher, Plug and Play, Remote Procedure Call (RPC)")


            ElseIf SingleSvc.DisplayName = "Volume Shadow Copy" Then

                LVW.SubItems.Add("Manages and implements Volume Shadow Copies used for backup and other purposes. If this service is stopped, shadow copies will be unavailable for backup and the backup may fail.")
                LVW.SubItems.Add("DCOM Server Process Launcher, Remote Procedure Call (RPC)")

            ElseIf SingleSvc.DisplayName = "WebClient" Then

                LVW.SubItems.Add("Enables Windows-based programs to create, access, and modify Internet-based files.")
                LVW.SubItems.Add("None")


            ElseIf SingleSvc.DisplayName = "Windows Audio" Then

                LVW.SubItems.Add("Manages audio devices for Windows-based programs. If this service is stopped, audio devices and effects will not function properly.")
                LVW.SubItems.Add("DCOM Server Process Launcher, Multimedia Class Scheduler, Plug and Play, Remote Procedure Call (RPC), Windows Audio Endpoint Builder")

            ElseIf SingleSvc.DisplayName = "Windows Audio Endpoint Builder" Then

                LVW.SubItems.Add("Manages audio devices for the Windows Audio service. If this service is stopped, audio devices and effects will not function properly.")
                LVW.SubItems.Add("Plug and Play")


            ElseIf SingleSvc.DisplayName = "Windows Backup" Then

                LVW.SubItems.Add("Provides Windows Backup and Restore capabilities.")
                LVW.SubItems.Add("DCOM Server Process Launcher, Remote Procedure Call (RPC)")


            ElseIf SingleSvc.DisplayName = "Windows Defender" Then

                LVW.SubItems.Add("Windows spyware and virus protection all in one. Features monitoring of Registry and on access scans.")
                LVW.SubItems.Add("Remote Procedure Call (RPC)")


            ElseIf SingleSvc.DisplayName = "Windows CardSpace" Then

                LVW.SubItems.Add("Securely enables the creation, management, and disclosure of digital identities.")
                LVW.SubItems.Add("None")


            ElseIf SingleSvc.DisplayName = "Windows Color System" Then

                LVW.SubItems.Add("Hosts third-party Windows Color System color device model and gamut map model plug-in modules.")
                LVW.SubItems.Add("DCOM Server Process Launcher, Remote Procedure Call (RPC)")


            ElseIf SingleSvc.DisplayName = "Windows Connect Now - Config Registrar" Then

                LVW.SubItems.Add("Issues credentials for connect-now.")
                LVW.SubItems.Add("DCOM Server Process Launcher, Remote Procedure Call (RPC)")


            ElseIf SingleSvc.DisplayName = "Windows Driver Foundation - User-mode Driver Framework" Then

                LVW.SubItems.Add("Manages user-mode driver host processes.")
                LVW.SubItems.Add("Plug and Play")

            ElseIf SingleSvc.DisplayName = "Windows Error Reporting Service" Then

                LVW.SubItems.Add("Allows errors to be reported when programs stop working or responding and allows existing solutions to be delivered. Also allows logs to be generated for diagnostic and repair services.")
                LVW.SubItems.Add("None")

            ElseIf SingleSvc.DisplayName = "Windows Event Collector" Then

                LVW.SubItems.Add("Manages persistent subscriptions to events from remote sources that support the WS-Management protocol. This includes Windows Vista event logs, hardware, and IPMI-enabled event sources.")
                LVW.SubItems.Add("None")


            ElseIf SingleSvc.DisplayName = "Windows Event Log" Then

                LVW.SubItems.Add("Manages events and event logs. It supports logging events, querying events, subscribing to events, archiving event logs, and managing event metadata. It can display events in both XML and plain-text formats. Stopping this service may compromise security and reliability of the system.")
                LVW.SubItems.Add("None")

            ElseIf SingleSvc.DisplayName = "Windows Firewall" Then

                LVW.SubItems.Add("Windows Firewall helps protect your computer by preventing unauthorized users from gaining access to your computer through the Internet or a network. Disable it only if you have a 3rd party firewall.")
                LVW.SubItems.Add("Base Filtering System")


            ElseIf SingleSvc.DisplayName = "Windows Image Acquisition (WIA)" Then

                LVW.SubItems.Add("Provides image acquisition services for scanners and cameras.")
                LVW.SubItems.Add("DCOM Server Process Launcher, Shell Hardware Detection, Remote Procedure Call (RPC)")


            ElseIf SingleSvc.DisplayName = "Windows Installer" Then

                LVW.SubItems.Add("MSI Installer package support.")
                LVW.SubItems.Add("DCOM Server Process Launcher, Remote Procedure Call (RPC)")


            ElseIf SingleSvc.DisplayName = "Windows Management Instrumentation" Then

                LVW.SubItems.Add("Provides a common interface and object model to access management information about operating system, devices, applications and services. If stopped, most windows-based software will not function properly.")
                LVW.SubItems.Add("Remote Procedure Call (RPC)")


            ElseIf SingleSvc.DisplayName = "Windows Media Center Extender Service" Then

                LVW.SubItems.Add("Windows Media Center Service for TV and FM broadcast reception.")
                LVW.SubItems.Add("PnP-X IP Bus Enumerator, DCOM Server Process Launcher, SSDP Discovery, Function Discovery Provider Host, Remote Procedure Call (RPC), Terminal Services")


            ElseIf SingleSvc.DisplayName = "Windows Media Center Receiver Service" Then

                LVW.SubItems.Add("Windows Media Center Service for TV and FM broadcast reception.")
                LVW.SubItems.Add("DCOM Server Process Launcher, Remote Procedure Call (RPC)")

            ElseIf SingleSvc.DisplayName = "Windows Media Center Scheduler Service" Then

                LVW.SubItems.Add("Starts and stops recording of TV programs within Windows Media Center.")
                LVW.SubItems.Add("DCOM Server Process Launcher, Remote Procedure Call (RPC)")

            ElseIf SingleSvc.DisplayName = "Windows Media Center Service Launcher" Then

                LVW.SubItems.Add("Starts Windows Media Center Scheduler and Windows Media Center Receiver services at startup if TV is enabled within Windows Media Center.")
                LVW.SubItems.Add("Remote Procedure Call (RPC)")

            ElseIf SingleSvc.DisplayName = "Windows Media Player Network Sharing Service" Then

                LVW.SubItems.Add("Shares Windows Media Player libraries with other networked players and media devices using Universal Plug and Play.")
                LVW.SubItems.Add("SSDP Discovery, UPnP Device Host")


            ElseIf SingleSvc.DisplayName = "Windows Modules Installer" Then

                LVW.SubItems.Add("Enables installation, modification, and removal of Windows updates and optional components. If this service is disabled, you may not be able to install or uninstall Windows updates.")
                LVW.SubItems.Add("Plug and Play")

            ElseIf SingleSvc.DisplayName = "Windows Presentation Foundation Font Cache 3.0.0.0" Then

                LVW.SubItems.Add("Optimizes performance of Windows Presentation Foundation (WPF) applications by caching commonly used font data. WPF applications will start this service if it is not already running. It can be disabled, though doing so will degrade the performance of WPF applications.")
                LVW.SubItems.Add("None")


            ElseIf SingleSvc.DisplayName = "Windows Remote Management (WS-Management)" Then

                LVW.SubItems.Add("Implements the WS-Management protocol for remote management, a standard web services protocol used for remote software and hardware management.")
                LVW.SubItems.Add("DCOM Server Process Launcher, Remote Procedure Call (RPC)")


            ElseIf SingleSvc.DisplayName = "Windows Search" Then

                LVW.SubItems.Add("Windows Indexing service renamed, plus some other features most likely. If you do a lot of searches keep it, but it's rather heavy to keep such a big index. Uses a fair bit of resources.")
                LVW.SubItems.Add("Remote Procedure Call (RPC)")

            ElseIf SingleSvc.DisplayName = "Windows Time" Then

                LVW.SubItems.Add("Synchronizes windows clock online.")
                LVW.SubItems.Add("None")


            ElseIf SingleSvc.DisplayName = "Windows Update" Then

                LVW.SubItems.Add("Allows you to download/install updates and patches from Microsoft.")
                LVW.SubItems.Add("Remote Procedure Call (RPC)")


            ElseIf SingleSvc.DisplayName = "WinHTTP Web Proxy Auto-Discovery Service" Then

                LVW.SubItems.Add("Implements the client HTTP stack and provides developers with a Win32 API and COM Automation component for sending HTTP requests and receiving responses. In addition, WinHTTP provides support for auto-discovering a proxy configuration via its implementation of the Web Proxy Auto-Discovery (WPAD) protocol.")
                LVW.SubItems.Add("DHCP Client, Network Store Interface Service")


            ElseIf SingleSvc.DisplayName = "Wired AutoConfig" Then

                LVW.SubItems.Add("Performs IEEE 802.1X authentication on Ethernet interfaces.")
                LVW.SubItems.Add("DCOM Server Process Launcher, CNG Key Isolation, Remote Procedure Call (RPC), Extensible Authentication Protocol")


            ElseIf SingleSvc.DisplayName = "WLAN AutoConfig" Then

                LVW.SubItems.Add("Enumerates WLAN adapters, and manages WLAN connections and profiles.")
                LVW.SubItems.Add("DCOM Server Process Launcher, CNG Key Isolation, Remote Procedure Call (RPC), Extensible Authentication Protocol")


            ElseIf SingleSvc.DisplayName = "WMI Performance Adapter" Then

                LVW.SubItems.Add("Provides performance library information from WMI HiPerf providers.")
                LVW.SubItems.Add("None")

            ElseIf SingleSvc.DisplayName = "Workstation" Then

                LVW.SubItems.Add("Maintains internet connections. Internet still works without it, unless your provider has different requirements. Also used for making connections to remote printers, etc.")
                LVW.SubItems.Add("Network Store Interface Service")

            ElseIf SingleSvc.DisplayName = "Bluetooth Support Service" Then

                LVW.SubItems.Add("Provides support for Bluetooth devices.")
                LVW.SubItems.Add("None")

            ElseIf SingleSvc.DisplayName = "ATI Smart" Then

                LVW.SubItems.Add("This service is installed with the latest ATI video card drivers. It provides the ability to test your particular configuration for compatibility issues and stability issues. The location is also in the ATI display properties control panel.After testing it is not required for all time.")
                LVW.SubItems.Add("None")

            ElseIf SingleSvc.DisplayName = "Ati HotKey Poller" Then

                LVW.SubItems.Add("ATI Hotkey POLLER service is installed if you update to the latest ATI video card drivers. ATI Hotkey POLLER provides the ability to hot key your display settings for what ever reason you would need this feature. Disable the service if you do not use hot keys for ATI software.")
                LVW.SubItems.Add("None")


            Else
                ' Services with no fixed text here get the Description value from their registry
                ' key, or "Unknown" if that value is missing. The dependency column for these rows
                ' is always the literal "None" and is not read from the system.
                Dim serviceDescription As String = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SYSTEM\CurrentControlSet\Services\" & SingleSvc.ServiceName, "Description", "Unknown")
                LVW.SubItems.Add(serviceDescription)
                LVW.SubItems.Add("None")
            End If
        Catch
        End Try

    End Sub

    Private Sub ListView1_Click() Handles ListView1.Click
        ' A mouse selection refreshes the detail boxes and the task links for the clicked row.
        Call CheckSelected()
    End Sub

    ''' <summary>
    ''' Refresh link. The column-0 sorter set here sorts the old rows first, and ReadSvcs then
    ''' replaces it with one for sorteg. For example, after a click on the status header the
    ''' refreshed list is still sorted by status.
    ''' </summary>
    Private Sub KryptonLinkLabel1_Click() Handles KryptonLinkLabel1.Click
        Dim sorter As New ListViewSorter(0, ListViewSorter.EnumSortOrder.Ascending)
        ListView1.ListViewItemSorter = sorter
        Call ReadSvcs()
    End Sub

    ''' <summary>
    ''' Starts the service named in column 4. WaitForStatus blocks the UI thread until the service
    ''' reports Running, for at most 30 seconds. On any failure, a timeout included, the row keeps
    ''' its old status text and only "Error." is shown. CheckSelected runs afterwards on both paths to
    ''' refresh the links.
    ''' </summary>
    Private Sub ServStr()
        Try
            ' Using releases the controller once the start attempt finishes, even when it throws.
            Using sc As New ServiceController(ListView1.SelectedItems(0).SubItems(4).Text)
                ' Start throws InvalidOperationException when the service cannot be started, for
                ' example when it is disabled. The Catch below then shows "Error." and leaves the
                ' row unchanged.
                sc.Start()
                sc.WaitForStatus(ServiceControllerStatus.Running, TimeSpan.FromSeconds(30))
            End Using
            ' The literal must match the Status.ToString text written by ReadSvcs, since CheckSelected
            ' compares the same strings.
            ListView1.SelectedItems(0).SubItems(1).Text = "Running"
        Catch
            MsgBox("Error.")
        End Try
        Call CheckSelected()
    End Sub

    ''' <summary>
    ''' Counterpart of ServStr for stopping a service. ServiceController.Stop also stops the
    ''' services that depend on this one, and only the selected row is updated afterwards. Any
    ''' failure, including a timeout, leaves the status text unchanged, and CheckSelected runs on
    ''' both paths.
    ''' </summary>
    Private Sub ServSto()
        Try
            Using sc As New ServiceController(ListView1.SelectedItems(0).SubItems(4).Text)
                sc.Stop()
                ' Blocks the UI thread, for at most 30 seconds, until the service reports Stopped.
                sc.WaitForStatus(ServiceControllerStatus.Stopped, TimeSpan.FromSeconds(30))
            End Using
            ' "Stopped" follows the same rule as "Running" in ServStr: it has to equal the
            ' Status.ToString text that ReadSvcs wrote.
            ListView1.SelectedItems(0).SubItems(1).Text = "Stopped"
        Catch
            MsgBox("Error.")
        End Try
        Call CheckSelected()
    End Sub

    ''' <summary>
    ''' Reads columns 1, 2, 5 and 6 of the selected row and sets the two text boxes and the six task
    ''' links (2 start, 3 stop, 4 automatic, 5 manual, 6 disabled, 10 delayed). The link for the
    ''' row's current startup type is turned off and the other type links are turned on. Start is
    ''' enabled for Stopped rows and Stop for Running rows. Any other status, such as StartPending,
    ''' leaves those two links as they were.
    ''' </summary>
    Private Sub CheckSelected()

        Try
            ' With nothing selected, SelectedItems(0) throws before this test, so the Catch below
            ' runs, not the Else branch.
            If ListView1.SelectedItems(0).Text <> "" Then

                ' Read by index. A row that is missing column 5 or 6 throws here and falls into
                ' the Catch.
                kryptonrichtextbox1.Text = ListView1.SelectedItems(0).SubItems(5).Text
                kryptonrichtextbox2.Text = ListView1.SelectedItems(0).SubItems(6).Text

                ' Exact string match on the labels ReadSvcs writes. Column 2 text outside the four
                ' labels leaves every link as it was.
                If ListView1.SelectedItems(0).SubItems(2).Text = "Automatic" Then

                    Me.KryptonLinkLabel4.Enabled = False
                    Me.KryptonLinkLabel5.Enabled = True
                    Me.KryptonLinkLabel6.Enabled = True
                    Me.KryptonLinkLabel10.Enabled = True
                    If ListView1.SelectedItems(0).SubItems(1).Text = "Running" Then
                        Me.KryptonLinkLabel2.Enabled = False
                        Me.KryptonLinkLabel3.Enabled = True
                    ElseIf ListView1.SelectedItems(0).SubItems(1).Text = "Stopped" Then
                        Me.KryptonLinkLabel2.Enabled = True
                        Me.KryptonLinkLabel3.Enabled = False
                    End If
                ElseIf ListView1.SelectedItems(0).SubItems(2).Text = "Manual" Then
                    Me.KryptonLinkLabel4.Enabled = True
                    Me.KryptonLinkLabel5.Enabled = False
                    Me.KryptonLinkLabel6.Enabled = True
                    Me.KryptonLinkLabel10.Enabled = True
                    If ListView1.SelectedItems(0).SubItems(1).Text = "Running" Then
                        Me.KryptonLinkLabel2.Enabled = False
                        Me.KryptonLinkLabel3.Enabled = True
                    ElseIf ListView1.SelectedItems(0).SubItems(1).Text = "Stopped" Then
                        Me.KryptonLinkLabel2.Enabled = True
                        Me.KryptonLinkLabel3.Enabled = False
                    End If
                ElseIf ListView1.SelectedItems(0).SubItems(2).Text = "Disabled" Then
                    Me.KryptonLinkLabel4.Enabled = True
                    Me.KryptonLinkLabel5.Enabled = True
                    Me.KryptonLinkLabel6.Enabled = False
                    Me.KryptonLinkLabel10.Enabled = True
                    If ListView1.SelectedItems(0).SubItems(1).Text = "Running" Then
                        Me.KryptonLinkLabel2.Enabled = False
                        Me.KryptonLinkLabel3.Enabled = True
                    ElseIf ListView1.SelectedItems(0).SubItems(1).Text = "Stopped" Then
                        ' A disabled service that is stopped gets neither start nor stop, because
                        ' Windows will not start a disabled service. The user has to change its
                        ' startup type first.
                        Me.KryptonLinkLabel3.Enabled = False
                        Me.KryptonLinkLabel2.Enabled = False
                    End If
                ElseIf ListView1.SelectedItems(0).SubItems(2).Text = "Automatic (Delayed)" Then
                    Me.KryptonLinkLabel4.Enabled = True
                    Me.KryptonLinkLabel5.Enabled = True
                    Me.KryptonLinkLabel6.Enabled = True
                    ' The delayed link is off because the row already has that startup type. The
                    ' other three type links stay available.
                    Me.KryptonLinkLabel10.Enabled = False


                    If ListView1.SelectedItems(0).SubItems(1).Text = "Running" Then
                        Me.KryptonLinkLabel2.Enabled = False
                        Me.KryptonLinkLabel3.Enabled = True
                    ElseIf ListView1.SelectedItems(0).SubItems(1).Text = "Stopped" Then
                        Me.KryptonLinkLabel2.Enabled = True
                        Me.KryptonLinkLabel3.Enabled = False
                    End If

                End If
            Else

                Me.KryptonLinkLabel6.Enabled = False
                Me.KryptonLinkLabel5.Enabled = False
                Me.KryptonLinkLabel4.Enabled = False
                Me.KryptonLinkLabel3.Enabled = False
                Me.KryptonLinkLabel2.Enabled = False
                Me.KryptonLinkLabel10.Enabled = False
            End If
        Catch

            ' Any exception above, including a press with no row selected, reloads the whole list.
            ' The column-0 sorter set here is overridden by the sorteg sorter that ReadSvcs
            ' installs at its end.
            Dim sorter As New ListViewSorter(0, ListViewSorter.EnumSortOrder.Ascending)
            ListView1.ListViewItemSorter = sorter
            Call ReadSvcs()

        End Try

        ' Placed after the Try so that it also applies after the reload path, which turns the
        ' delayed link on or off for its own reasons.
        If winverisxp = True Then
            Me.KryptonLinkLabel10.Enabled = False
        End If

    End Sub

    Private Sub Down_(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListView1.KeyDown
        ' KeyDown runs before the ListView moves the selection for an arrow key, so this call
        ' still sees the previous row. The KeyUp handler below catches the new one.
        Call CheckSelected()
    End Sub

    Private Sub Up_(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListView1.KeyUp
        Call CheckSelected()
    End Sub

    Private Sub KryptonLinkLabel4_Click() Handles KryptonLinkLabel4.Click
        Try
            If ListView1.SelectedItems(0).Text <> "" Then
                ' sc needs the space after "start=". Quotes are removed from the service name
                ' before it is wrapped in quotes again, so it reaches sc as one argument. Example:
                ' `sc config "wuauserv" start= auto`. Shell waits for sc to exit but does not read
                ' its exit code, so the column text below is set whether or not sc accepted the
                ' change.
                Shell("sc config """ & ListView1.SelectedItems(0).SubItems(4).Text.Replace("""", "") & """ start= auto", AppWinStyle.Hide, True)
            End If
            ' The text must equal what ReadSvcs writes for Start 2, because CheckSelected and the
            ' profile file both read this column.
            ListView1.SelectedItems(0).SubItems(2).Text = "Automatic"
        Catch
            MsgBox("Error.")
        End Try
        Call CheckSelected()
    End Sub
    Private Sub KryptonLinkLabel5_Click() Handles KryptonLinkLabel5.Click
        Try
            If ListView1.SelectedItems(0).Text <> "" Then
                ' "demand" is sc's value for Manual. The "Manual" text written next matches
                ' ReadSvcs' label for Start 3.
                Shell("sc config """ & ListView1.SelectedItems(0).SubItems(4).Text.Replace("""", "") & """ start= demand", AppWinStyle.Hide, True)
            End If
            ListView1.SelectedItems(0).SubItems(2).Text = "Manual"
        Catch
            MsgBox("Error.")
        End Try
        Call CheckSelected()
    End Sub
    Private Sub KryptonLinkLabel6_Click() Handles KryptonLinkLabel6.Click
        Try
            If ListView1.SelectedItems(0).Text <> "" Then
                ' "disabled" is sc's value for Disabled. After CheckSelected runs, a stopped row
                ' is left with neither start nor stop enabled.
                Shell("sc config """ & ListView1.SelectedItems(0).SubItems(4).Text.Replace("""", "") & """ start= disabled", AppWinStyle.Hide, True)
            End If

            ListView1.SelectedItems(0).SubItems(2).Text = "Disabled"
        Catch
            MsgBox("Error.")
        End Try
        Call CheckSelected()
    End Sub

    ''' <summary>
    ''' "delayed-auto" is sc's value for Automatic (Delayed). Its link and menu item are turned off
    ''' on XP by CheckSelected and the menu Opening handler.
    ''' </summary>
    Private Sub DelayedAutoStart()
        Try
            If ListView1.SelectedItems(0).Text <> "" Then
                Shell("sc config """ & ListView1.SelectedItems(0).SubItems(4).Text.Replace("""", "") & """ start= delayed-auto", AppWinStyle.Hide, True)
            End If
            ' Matches ReadSvcs' label for Start 2 together with DelayedAutoStart 1, so
            ' CheckSelected then turns the delayed link off for this row.
            ListView1.SelectedItems(0).SubItems(2).Text = "Automatic (Delayed)"
        Catch
            MsgBox("Error.")
        End Try
        Call CheckSelected()
    End Sub

    ''' <summary>
    ''' The delayed link and the context menu item share one implementation, so both go through the
    ''' same sc call and refresh.
    ''' </summary>
    Private Sub AutoDelayMenu() Handles KryptonLinkLabel10.Click
        Call DelayedAutoStart()
    End Sub
    Private Sub AutoDelayContext() Handles DelayedAutoStartToolStripMenuItem.Click
        Call DelayedAutoStart()
    End Sub

    Private Sub ListView1_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles ListView1.ColumnClick
        ' Always ascending. Clicking the same header again does not reverse the order.
        Dim sorter As New ListViewSorter(e.Column, ListViewSorter.EnumSortOrder.Ascending)
        ListView1.ListViewItemSorter = sorter
        ' Saved so that ReadSvcs sorts by the same column after the next refresh.
        sorteg = e.Column
    End Sub

    Private Sub KryptonLinkLabel2_Click() Handles KryptonLinkLabel2.Click
        ' CheckSelected enables this link only for a Stopped row whose startup type is not
        ' Disabled.
        Call ServStr()
    End Sub

    Private Sub KryptonLinkLabel3_Click() Handles KryptonLinkLabel3.Click
        ' CheckSelected enables this link only for a Running row.
        Call ServSto()
    End Sub

    ''' <summary>
    ''' On XP only a message is shown; Optimize_Dlg opens on other systems.
    ''' </summary>
    Private Sub KryptonLinkLabel7_Click() Handles KryptonLinkLabel7.Click

        If winverisxp = True Then
            MsgBox("Gartalin Services Manager was designed to optimize only Windows Vista - 7 services." & vbCr & "Please, use Gartalin Ultimate Tweaker to optimize Windows Xp services.", MsgBoxStyle.Information, "'Optimize Services' function works only for Windows Vista and Seven...")
        Else
            Optimize_Dlg.Show()
        End If

    End Sub

    Private Sub ToolStripMenuItem1_Refresh() Handles ToolStripMenuItem1.Click
        ' Uses the same path as the refresh link, sorter override included.
        Call KryptonLinkLabel1_Click()
    End Sub

    Private Sub ToolStripMenuItem2_Start() Handles ToolStripMenuItem2.Click
        ' The link 2 state decides the action, which matches the caption set by the Opening
        ' handler: with Start enabled the item reads "Start", otherwise "Stop". When both links
        ' are off, the Opening handler disables the item, so the menu never gets here.
        If Me.KryptonLinkLabel2.Enabled = True Then
            Call ServStr()
        Else
            Call ServSto()
        End If
    End Sub
    Private Sub ToolStripMenuItem3_Automatic() Handles ToolStripMenuItem3.Click
        ' The menu items call the link handlers directly. Each sc action and its CheckSelected
        ' refresh are therefore written only once.
        Call KryptonLinkLabel4_Click()
    End Sub
    Private Sub ToolStripMenuItem4_Manual() Handles ToolStripMenuItem4.Click
        Call KryptonLinkLabel5_Click()
    End Sub
    Private Sub ToolStripMenuItem5_Disable() Handles ToolStripMenuItem5.Click
        Call KryptonLinkLabel6_Click()
    End Sub


    ''' <summary>
    ''' Copies the task link states into the context menu each time it opens, so CheckSelected stays the
    ''' one place that decides what is allowed. Menu item 2 is a single Start/Stop toggle: its
    ''' caption and icon follow KryptonLinkLabel2, and it is disabled only when both the start and
    ''' stop links are off.
    ''' </summary>
    Private Sub ContextMenuStrip1_Opening() Handles ContextMenuStrip1.Opening

        ' Example: a Running row has link 2 off, so the item reads "Stop" and shows the cancel
        ' icon. A Stopped Manual row has link 2 on, so it reads "Start".
        If Me.KryptonLinkLabel2.Enabled = True Then
            Me.ToolStripMenuItem2.Enabled = True
            Me.ToolStripMenuItem2.Image = My.Resources.Check_Mark
            Me.ToolStripMenuItem2.Text = "Start"
        ElseIf Me.KryptonLinkLabel2.Enabled = False Then
            Me.ToolStripMenuItem2.Enabled = True
            Me.ToolStripMenuItem2.Image = My.Resources.Cancel1
            Me.ToolStripMenuItem2.Text = "Stop"
        End If

        ' A disabled, stopped row has both links off. The caption goes back to "Start" and the
        ' item is greyed out.
        If Me.KryptonLinkLabel2.Enabled = False And Me.KryptonLinkLabel3.Enabled = False Then
            Me.ToolStripMenuItem2.Image = My.Resources.Check_Mark
            Me.ToolStripMenuItem2.Text = "Start"
            Me.ToolStripMenuItem2.Enabled = False
        End If

        ' The startup-type items follow their links one to one.
        If Me.KryptonLinkLabel4.Enabled = True Then
            Me.ToolStripMenuItem3.Enabled = True
        Else
            Me.ToolStripMenuItem3.Enabled = False
        End If
        If Me.KryptonLinkLabel5.Enabled = True Then
            Me.ToolStripMenuItem4.Enabled = True
        Else
            Me.ToolStripMenuItem4.Enabled = False
        End If
        If Me.KryptonLinkLabel6.Enabled = True Then
            Me.ToolStripMenuItem5.Enabled = True
        Else
            Me.ToolStripMenuItem5.Enabled = False
        End If

        If Me.KryptonLinkLabel10.Enabled = True Then
            Me.DelayedAutoStartToolStripMenuItem.Enabled = True
        Else
            Me.DelayedAutoStartToolStripMenuItem.Enabled = False
        End If

        ' Applied here as well, so the delayed item is off on XP even before CheckSelected has
        ' run.
        If winverisxp = True Then
            Me.DelayedAutoStartToolStripMenuItem.Enabled = False
        End If
    End Sub

    Private Sub KryptonLinkLabel8_LinkClicked() Handles KryptonLinkLabel8.LinkClicked
        ' Process.Start hands the address to the shell, which opens it in the user's default
        ' browser.
        System.Diagnostics.Process.Start("http://www.servicetools.example")
    End Sub


    ''' <summary>
    ''' Only shows the picker. Loading happens in the FileOk handler, which calls OpenProfile with
    ''' the chosen path.
    ''' </summary>
    Private Sub Load_Profile() Handles KryptonLinkLabel14.Click

        OpenFileDialog1.Title = "Select a profile created by Gartalin Services Manager..."
        OpenFileDialog1.Multiselect = False
        ' The title, name and filter are set on every call because ViewProfile shares this dialog.
        OpenFileDialog1.FileName = "MzProfile.mzs"
        OpenFileDialog1.Filter = "Gartalin Services Manager Profile (*.mzs)|*.mzs"
        OpenFileDialog1.ShowDialog()
    End Sub
    Private Sub OpenFileDialog1_FileOk() Handles OpenFileDialog1.FileOk
        ' FileOk is raised only when the user confirms a file, so OpenProfile always receives a
        ' chosen path.
        OpenProfile(OpenFileDialog1.FileName)
    End Sub

    ''' <summary>
    ''' Fills Dialog1 from a profile file and shows it ready to load; used by FileOk and by
    ''' Optimize_Dlg.
    ''' </summary>
    Friend Sub OpenProfile(ByVal selectedFileName As String)
        Try
            ' An earlier profile still shown in Dialog1 is replaced, not added to.
            Dialog1.KryptonListBox1.Items.Clear()
            ' Each line is expected to be "display name-->startup type", the format
            ' SaveDialogProfile writes.
            Dim lines As String() = System.IO.File.ReadAllLines(selectedFileName)
            For Each line As String In lines
                ' Example: "Windows Audio-->Automatic" gives positionV 13, so short1 is "Windows
                ' Audio" and long1, which starts at index 16, is "Automatic". The split happens at
                ' the first "-->".
                Dim positionV As Integer = line.IndexOf("-->")
                ' A line without "-->", an empty one included, makes positionV -1, and Remove
                ' throws. The Catch then reports a corrupted profile.
                Dim short1 As String = line.Remove(positionV)
                Dim long1 As String = line.Remove(0, positionV + 3)
                Dim casualItem As New ComponentFactory.Krypton.Toolkit.KryptonListItem
                casualItem.ShortText = short1
                casualItem.LongText = long1
                Dialog1.KryptonListBox1.Items.Add(casualItem)
            Next
        Catch
            ' Exit Sub leaves Dialog1 holding the lines read before the bad one, but it is not
            ' shown.
            MsgBox("Error, loading profile. Maybe the profile is corrupted", MsgBoxStyle.Critical, "Gartalin Services Manager")
            Exit Sub
        End Try

        ' The labels show the file name and its folder separately.
        Dialog1.KryptonLabel1.Text = "Profile Name: " & My.Computer.FileSystem.GetFileInfo(selectedFileName).Name
        Dialog1.KryptonLabel2.Text = "Location: " & My.Computer.FileSystem.GetFileInfo(selectedFileName).Directory.FullName
        ' These two settings put Dialog1 in load mode. ViewProfile changes them back after the
        ' picker closes.
        Dialog1.KryptonButton1.Text = "Load Now!"
        Dialog1.KryptonCheckBox1.Visible = True
        Dialog1.Show()

    End Sub

    Private Sub Save_Profile() Handles KryptonLinkLabel13.LinkClicked
        ' The file is written in SaveDialogProfile, which runs when the save dialog confirms a
        ' path.
        SaveFileDialog1.Title = "Saving profile..."
        SaveFileDialog1.FileName = "MzProfile.mzs"
        SaveFileDialog1.Filter = "Gartalin Services Manager Profile (*.mzs)|*.mzs"

        SaveFileDialog1.ShowDialog()

    End Sub

    Private Sub SaveDialogProfile() Handles SaveFileDialog1.FileOk

        ' CreateText replaces any existing file. It writes one line per list row, in the current
        ' sort order, pairing column 0 with the startup type in column 2. This is the format
        ' OpenFileDialog1_FileOk splits on "-->". A file that can't be written gives "Error.".
        Try
            Using sw As System.IO.StreamWriter = System.IO.File.CreateText(SaveFileDialog1.FileName)
                For Each item As ListViewItem In ListView1.Items
                    ' A row with fewer than three columns throws here. The Using block closes the
                    ' partly written file and "Error." is shown.
                    sw.WriteLine(item.Text & "-->" & item.SubItems(2).Text)
                Next
            End Using
        Catch
            MsgBox("Error.")
            Exit Sub
        End Try
        ' Reached only if the Using block completed, because the Catch leaves before this line.
        MsgBox("Profile '" & My.Computer.FileSystem.GetFileInfo(SaveFileDialog1.FileName).Name & "' created successfully!", MsgBoxStyle.Information, "Gartalin Services Manager")

    End Sub

    ''' <summary>
    ''' Uses the same picker as Load_Profile, but Dialog1 ends up view-only.
    ''' </summary>
    Private Sub ViewProfile() Handles KryptonLinkLabel9.Click
        OpenFileDialog1.Title = "Select a profile created by Gartalin Services Manager..."
        OpenFileDialog1.Multiselect = False
        OpenFileDialog1.FileName = "MzProfile.mzs"
        OpenFileDialog1.Filter = "Gartalin Services Manager Profile (*.mzs)|*.mzs"
        OpenFileDialog1.ShowDialog()
        ' ShowDialog is modal, so by the time this line runs, FileOk has already called
        ' OpenProfile and shown Dialog1 in load mode. These two lines then switch it to view mode.
        ' If the picker was cancelled, they only change Dialog1's settings and nothing is shown.
        Dialog1.KryptonButton1.Text = "Close"
        Dialog1.KryptonCheckBox1.Visible = False
    End Sub
    ''' <summary>
    ''' IComparer used by the ListView. Subitems are compared by their Text (Mono's ToString gives
    ''' the same text for every subitem). The comparison uses VB's = and &gt; on strings, so the
    ''' project's Option Compare setting decides how case is handled.
    ''' </summary>
    Public Class ListViewSorter
        Implements IComparer
        ''' <summary>
        ''' Every construction in this file passes Ascending.
        ''' </summary>
        Public SortOrder As EnumSortOrder
        ''' <summary>
        ''' Index into SubItems. 0 means the item's own text, the display name.
        ''' </summary>
        Public SortColumn As Integer
        Public Enum EnumSortOrder
            Ascending = 0
            Descending = 1
        End Enum
        Public Sub New(ByVal SortColumn As Integer, ByVal SortOrder As EnumSortOrder)
            Me.SortColumn = SortColumn
            Me.SortOrder = SortOrder
        End Sub

        ''' <summary>
        ''' Returns the usual IComparer sign, reversed for Descending. Example with ascending order
        ''' on the status column: "Running" against "Stopped" compares R with S and returns -1, so
        ''' running services come first.
        ''' </summary>
        Public Function Compare(ByVal x As Object, ByVal y As Object) As Integer _
                Implements IComparer.Compare
            Dim listviewX As ListViewItem, listviewY As ListViewItem
            ' Implicit conversion from Object. The ListView only ever passes its own items.
            listviewX = x
            listviewY = y
            Dim stringX As String, stringY As String
            ' Column 0 reads Text directly. Every other column reads SubItems, so SortColumn must
            ' be a valid index on both rows.
            If SortColumn = 0 Then
                stringX = listviewX.Text
                stringY = listviewY.Text
            Else
                stringX = listviewX.SubItems(SortColumn).Text
                stringY = listviewY.SubItems(SortColumn).Text
            End If
            ' Equal text returns 0, so rows with the same status or type have no fixed order among
            ' themselves.
            If stringX = stringY Then
                Return 0
            ElseIf stringX > stringY Then
                If (SortOrder = EnumSortOrder.Ascending) Then
                    Return 1
                Else
                    Return -1
                End If
            ElseIf (stringX < stringY) Then
                If (SortOrder = EnumSortOrder.Ascending) Then
                    Return -1
                Else
                    Return 1
                End If
            End If
        End Function
    End Class

    Private Sub KryptonLinkLabel4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KryptonLinkLabel4.Click

    End Sub
End Class
End Namespace
