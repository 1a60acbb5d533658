Namespace WindowsApplication1
''' <summary>
''' Progress window that Dialog1 fills, one step per profile item, while it applies a profile.
''' </summary>
Public Class Dialog2

End Class
End Namespace
