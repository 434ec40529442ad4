''' <summary>
''' Drives the program's main form against a local picture site built from a generated feed and two
''' PNG banners, with the default web proxy aimed at it so requests for the site's URLs are answered
''' from a temporary folder. WithForm starts the site, shows the form, runs one test body, then
''' disables the timer, disposes the form and stops the listener even when an assertion fails. Click
''' and the reflective OnTick call raise protected handlers directly, standing in for a mouse click
''' and the timer firing.
''' </summary>
Public Class Form1Tests

    ''' <summary>
    ''' Two people in feed order: image names the banner file, image2 the page the banner's Tag must
    ''' carry, which GetPicturesAddsEachPersonsBanner checks in this order.
    ''' </summary>
    Private Const TwoPeople As String = "<Peoples>" &
        "<person image=""http://www.picturesite.example/1.png"" image2=""http://www.picturesite.example/one.aspx""/>" &
        "<person image=""http://www.picturesite.example/2.png"" image2=""http://www.picturesite.example/two.aspx""/></Peoples>"

    ' Clicks a control as a mouse click would, through its Click handlers.
    Friend Shared Sub Click(ByVal target As Control)
        ' OnClick is protected, so it is found with NonPublic and Instance and invoked on the
        ' target itself.
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(target, New Object() {EventArgs.Empty})
    End Sub

    ' Writes the feed and banners 1.png (1x3) and 2.png (2x3) to a new folder, serves it with the
    ' picture site stand-in and points web requests at it, as http_proxy does for the program.
    Private Shared Function ServeSite(ByVal feed As String) As HttpListener
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), IO.Path.GetRandomFileName())
        IO.Directory.CreateDirectory(folder)
        IO.File.WriteAllText(IO.Path.Combine(folder, "mobile_applications.xml"), feed)
        For i As Integer = 1 To 2
            ' Each banner is i pixels wide, so a banner shown by the form can be told apart by its
            ' width: 1.png is 1 wide, 2.png is 2.
            Using bit As New Bitmap(i, 3)
                bit.Save(IO.Path.Combine(folder, i & ".png"), Imaging.ImageFormat.Png)
            End Using
        Next
        ' Port 0 lets the system choose a free port; it is read, then released so the site's
        ' HttpListener can bind it.
        Dim free As New Sockets.TcpListener(IPAddress.Loopback, 0)
        free.Start()
        Dim port As Integer = CType(free.LocalEndpoint, IPEndPoint).Port
        free.Stop()
        WebRequest.DefaultWebProxy = New WebProxy("http://127.0.0.1:" & port)
        Return picturesite.Server.Start(folder, port)
    End Function

    ' Shows a Form1 with the site serving feed, runs the job, then stops the timer and the site.
    Private Shared Sub WithForm(ByVal feed As String, ByVal job As Action(Of DeviceApplication2.Form1))
        ' The site and proxy come first, so the form finds them on its first request.
        Dim site As HttpListener = ServeSite(feed)
        Dim form As New DeviceApplication2.Form1
        Try
            form.Show()
            job(form)
        Finally
            ' The timer is turned off before teardown, so no tick fires once the form and site are
            ' gone.
            form.Timer1.Enabled = False
            form.Dispose()
            site.Stop()
        End Try
    End Sub

    <Fact>
    Public Sub StartShowsWelcomeAndStartsTheTimer()
        WithForm(TwoPeople, Sub(form)
                                Assert.Equal(0, form.TabControl1.SelectedIndex)
                                Assert.NotNull(form.PictureBox1.Image)
                                Assert.Equal("Retrieving pictures from server, please wait.", form.lblStatus.Text)
                                Assert.True(form.Timer1.Enabled)
                            End Sub)
    End Sub

    <Fact>
    Public Sub GetPicturesAddsEachPersonsBanner()
        WithForm(TwoPeople, Sub(form)
                                form.GetPictures()
                                Dim banners As List(Of PictureBox) = form.TabPage2.Controls.OfType(Of PictureBox)().ToList()
                                Assert.Equal(2, banners.Count)
                                ' Besides the banners, one black Label is expected for each
                                ' person.
                                Assert.Equal(2, form.TabPage2.Controls.OfType(Of Label)().Count(Function(l) l.BackColor = Color.Black))
                                Assert.Equal({1, 2}, banners.Select(Function(p) p.Image.Width))
                                Assert.Equal({"http://www.picturesite.example/one.aspx", "http://www.picturesite.example/two.aspx"}, banners.Select(Function(p) CStr(p.Tag)))
                                Assert.Equal("Picture are available now!", form.lblStatus.Text)
                                Assert.False(form.Timer1.Enabled)
                            End Sub)
    End Sub

    <Fact>
    Public Sub FeedWithoutPeoplesEndIsReadOnce()
        WithForm("<Peoples/>", Sub(form)
                                   ' The timer's tick, as three seconds after the start.
                                   GetType(Timer).GetMethod("OnTick", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic).Invoke(form.Timer1, New Object() {EventArgs.Empty})
                                   ' With no person elements, nothing is added, and the timer is
                                   ' off after this single tick.
                                   Assert.Empty(form.TabPage2.Controls)
                                   Assert.False(form.Timer1.Enabled)
                               End Sub)
    End Sub

    <Fact>
    Public Sub ClickOnBannerOpensPictureViewer()
        WithForm(TwoPeople, Sub(form)
                                form.GetPictures()
                                Click(form.TabPage2.Controls.OfType(Of PictureBox)().First())
                                Assert.Equal(2, form.TabControl1.SelectedIndex)
                            End Sub)
    End Sub

    <Fact>
    Public Sub CloseEndsTheProgram()
        ' No site is served here, so the timer is stopped at once and never fetches a feed.
        Dim form As New DeviceApplication2.Form1
        form.Show()
        form.Timer1.Enabled = False
        form.MenuItem2.PerformClick()
        Assert.False(form.Visible)
    End Sub
End Class
