Namespace MzServicesManager
''' <summary>
''' Title, version and copyright of the program, read from its assembly.
''' </summary>
Public Class About

    Private Sub About_Load() Handles MyBase.Load
        KryptonLabel1.Text = My.Application.Info.Title
        KryptonLabel2.Text = "Version " & My.Application.Info.Version.ToString()
        KryptonLabel3.Text = My.Application.Info.Copyright
    End Sub

    Private Sub KryptonButton1_Click() Handles KryptonButton1.Click
        Me.Close()
    End Sub
End Class
End Namespace
