Imports System.Reflection
Imports Microsoft.Win32

''' <summary>
''' Drives the program's forms as a user would, on the test's thread, and resets the stand-ins'
''' service store from stubs/seed before each test.
''' </summary>
Module Ui
    Private Const Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance
    Friend Const ServicesKey As String = "SYSTEM\CurrentControlSet\Services\"

    ''' <summary>
    ''' Closes every open form, drops this thread's default forms (a hidden Dialog1 keeps its items)
    ''' and lays the seeded store anew.
    ''' </summary>
    Sub Fresh()
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            f.Dispose()
        Next
        With My.MyProject.Forms
            .Form1 = Nothing : .Dialog1 = Nothing : .Dialog2 = Nothing : .Optimize_Dlg = Nothing
            .Main = Nothing : .Profiles = Nothing : .About = Nothing
        End With
        Registry.CurrentUser.DeleteSubKeyTree("Software\Gartalin Ultimate Tools", False)
        Dim seed As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "stubs", "seed")
        Dim store As String = Environment.GetEnvironmentVariable("MONO_REGISTRY_PATH")
        Dim services As String = IO.Path.Combine(store, "LocalMachine", "system", "currentcontrolset", "services")
        If IO.Directory.Exists(services) Then IO.Directory.Delete(services, True)
        For Each file As String In IO.Directory.GetFiles(seed, "*", IO.SearchOption.AllDirectories)
            Dim target As String = store & file.Substring(seed.Length)
            IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(target))
            IO.File.Copy(file, target)
        Next
    End Sub

    ''' <summary>
    ''' Mono keeps an open key's values in memory, so every key is closed once read or written.
    ''' </summary>
    Function Stored(ByVal service As String, ByVal name As String) As Object
        Using key As RegistryKey = Registry.LocalMachine.OpenSubKey(ServicesKey & service)
            Return key.GetValue(name)
        End Using
    End Function

    Sub Store(ByVal service As String, ByVal name As String, ByVal value As Integer)
        Using key As RegistryKey = Registry.LocalMachine.OpenSubKey(ServicesKey & service, True)
            key.SetValue(name, value, RegistryValueKind.DWord)
        End Using
    End Sub

    Sub Pump()
        For i As Integer = 1 To 5
            Application.DoEvents()
        Next
    End Sub

    ''' <summary>
    ''' The default instance of Form1 that the program itself uses, shown and filled.
    ''' </summary>
    Function Shown() As WindowsApplication1.Form1
        Dim form As WindowsApplication1.Form1 = My.MyProject.Forms.Form1
        form.Show()
        Pump()
        Return form
    End Function

    Sub Click(ByVal control As Control)
        GetType(Control).GetMethod("OnClick", Hidden).Invoke(control, New Object() {EventArgs.Empty})
        Pump()
    End Sub

    Sub ClickColumn(ByVal list As ListView, ByVal column As Integer)
        GetType(ListView).GetMethod("OnColumnClick", Hidden).Invoke(list, {New ColumnClickEventArgs(column)})
    End Sub

    ''' <summary>
    ''' A private member of the object's class or of a base class.
    ''' </summary>
    Function Member(ByVal owner As Object, ByVal name As String) As Object
        Dim type As Type = owner.GetType()
        Do
            Dim prop As PropertyInfo = type.GetProperty(name, Hidden)
            If prop IsNot Nothing Then Return prop.GetValue(owner)
            Dim field As FieldInfo = type.GetField(name, Hidden)
            If field IsNot Nothing Then Return field.GetValue(owner)
            type = type.BaseType
        Loop
    End Function

    Function Row(ByVal list As ListView, ByVal text As String) As ListViewItem
        Return list.Items.Cast(Of ListViewItem)().Single(Function(item) item.Text = text)
    End Function

    ''' <summary>
    ''' The status and startup-type columns of a row.
    ''' </summary>
    Function StatusAndType(ByVal list As ListView, ByVal text As String) As String()
        Return {Row(list, text).SubItems(1).Text, Row(list, text).SubItems(2).Text}
    End Function

    Sub SelectRow(ByVal list As ListView, ByVal text As String)
        list.SelectedItems.Clear()
        Row(list, text).Selected = True
        Click(list)
    End Sub

    ''' <summary>
    ''' Runs an action that opens modal windows and answers them as a user would: a message box is
    ''' read and closed; a file dialog gets the file name typed in and its Open or Save button
    ''' pressed; any other modal form is handed to onForm, then closed. onMessage runs while a
    ''' message box is open. Returns the messages shown.
    ''' </summary>
    Function Answering(ByVal action As Action, Optional ByVal dialog As FileDialog = Nothing, Optional ByVal fileName As String = Nothing, Optional ByVal onForm As Action(Of Form) = Nothing, Optional ByVal onMessage As Action = Nothing) As List(Of String)
        Dim messages As New List(Of String)
        Dim picked As Boolean = False
        Dim timer As New Timer With {.Interval = 100}
        AddHandler timer.Tick,
            Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
                    If Not f.Modal OrElse Not f.Visible Then Continue For
                    If f.GetType().Name = "MessageBoxForm" Then
                        messages.Add(CStr(f.GetType().GetField("msgbox_text", Hidden).GetValue(f)))
                        If onMessage IsNot Nothing Then onMessage()
                        f.Close()
                    ElseIf dialog IsNot Nothing AndAlso DirectCast(Member(dialog, "fileNameComboBox"), Control).FindForm() Is f Then
                        If picked Then Continue For
                        picked = True
                        DirectCast(Member(dialog, "fileNameComboBox"), Control).Text = fileName
                        ' Clicked after this tick, so that the timer answers what the click opens.
                        f.BeginInvoke(New Action(AddressOf DirectCast(Member(dialog, "openSaveButton"), Button).PerformClick))
                    Else
                        If onForm IsNot Nothing Then onForm(f)
                        f.Close()
                    End If
                Next
            End Sub
        timer.Start()
        Try
            action()
            Pump()
        Finally
            timer.Dispose()
        End Try
        Return messages
    End Function
End Module

''' <summary>
''' A test of the program's forms: each starts and ends with Fresh.
''' </summary>
Public MustInherit Class UiTest
    Implements IDisposable

    Protected Sub New()
        Fresh()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Fresh()
    End Sub
End Class
