' Stand-in for WMI (GetObject("winmgmts:...") cannot create the ActiveX component under Mono): the
' moniker gives a service whose InstancesOf("Win32_BaseService") lists the services of the
' service-manager stand-in's store, with their display names and registry descriptions.
Imports System.ServiceProcess

Public Module WmiMoniker
    ''' <summary>
    ''' Takes the place of Interaction.GetObject for the "winmgmts:" moniker and hands on every other path.
    ''' </summary>
    Public Function GetObject(Optional ByVal PathName As String = Nothing, Optional ByVal [Class] As String = Nothing) As Object
        If PathName IsNot Nothing AndAlso PathName.StartsWith("winmgmts:", StringComparison.OrdinalIgnoreCase) Then
            Return New WbemScripting.SWbemServices()
        End If
        Return Microsoft.VisualBasic.Interaction.GetObject(PathName, [Class])
    End Function
End Module

Namespace WbemScripting

    Public Class SWbemServices
        Public Function InstancesOf(ByVal className As String) As SWbemObjectSet
            Dim instances As New SWbemObjectSet
            If String.Equals(className, "Win32_BaseService", StringComparison.OrdinalIgnoreCase) Then
                For Each service As ServiceController In ServiceController.GetServices()
                    instances.Add(New SWbemObject With {.DisplayName = service.DisplayName, .Description = CStr(service.Read("Description", Nothing))})
                Next
            End If
            Return instances
        End Function
    End Class

    Public Class SWbemObjectSet
        Inherits List(Of SWbemObject)
    End Class

    Public Class SWbemObject
        Public Property DisplayName As String
        Public Property Description As String
    End Class

End Namespace
