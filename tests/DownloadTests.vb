' Forms share one thread's message queue under mono: no test runs beside another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class DownloadTests

    <Fact>
    Public Sub ClickOnBottomPictureHidesTheScreenAndKeepsIt()
        Dim screen As New DeviceApplication2.download
        Try
            screen.Show()
            Assert.NotNull(screen.PictureBox1.Image)
            Form1Tests.Click(screen.PictureBox1)
            Assert.False(screen.Visible)
            Assert.False(screen.IsDisposed)
        Finally
            screen.Dispose()
        End Try
    End Sub
End Class
