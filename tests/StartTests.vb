Imports WindowsApplication1

Public Class StartTests
    Inherits UiTest

    ''' <summary>
    ''' The program started from its executable keeps its window open; a copy started while
    ''' two others run says so and closes.
    ''' </summary>
    <Fact>
    Public Sub FirstCopyOpensAndAnotherSaysItIsRunning()
        ' The launcher that .ci/env puts beside the program gives its processes the program's name.
        Dim launcher As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "MzServicesManager")
        Dim copies As New List(Of Process)
        Try
            For i As Integer = 1 To 2
                copies.Add(Process.Start(launcher, """" & launcher & ".exe"""))
            Next
            Threading.Thread.Sleep(6000)
            Assert.False(copies(0).HasExited)
            Dim form As Form1 = My.MyProject.Forms.Form1
            Dim messages As List(Of String) = Answering(Sub() form.Show())
            Assert.NotEmpty(messages)
            Assert.All(messages, Sub(m) Assert.Equal("Gartalin Services Manager is currently running.", m))
            Assert.True(form.IsDisposed)
        Finally
            For Each copy As Process In copies
                If Not copy.HasExited Then copy.Kill()
            Next
        End Try
    End Sub
End Class
