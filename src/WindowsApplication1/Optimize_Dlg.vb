Namespace WindowsApplication1
''' <summary>
''' Offers the built-in "Top Performance" profile, shipped beside the program in Profiles, and opens
''' it in Dialog1 ready to apply, through the same parse as Load Profile.
''' </summary>
Public Class Optimize_Dlg

    Private Sub KryptonButton1_Click() Handles KryptonButton1.Click
        Form1.OpenProfile(System.IO.Path.Combine(Application.StartupPath, "Profiles", "Top Performance.mzs"))
        Me.Close()
    End Sub

    Private Sub KryptonButton2_Click() Handles KryptonButton2.Click
        Me.Close()
    End Sub
End Class
End Namespace
