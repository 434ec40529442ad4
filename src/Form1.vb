' Shows a status message, opens the mobile page in the wb browser, then on the first timer tick
' reads an XML feed and adds a clickable picture banner to the second tab for each person element.
' Each banner's Tag holds its image2 URL, so a click loads that page and jumps to the third tab.
' Selecting the first or second tab sends wb back to the mobile page. The feed is read once and
' stops at the closing Peoples element or at the first error.
Imports System.Net
Imports System.Net.WebRequest
Imports System.Xml

Public Class Form1

    Private Sub Form1_Closed(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Closed
        ' Ends the whole application, not just this form, so other open or hidden forms close too.
        Application.Exit()
    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblStatus.Text = "Retrieving pictures from server, please wait."
        ' Lets the status text repaint before the page request starts.
        Application.DoEvents()
        wb.Navigate(New Uri("http://www.picturesite.example/mobile.aspx"))
        ' The feed is read from the timer tick, after Load returns, so the form appears first.
        Timer1.Enabled = True

    End Sub

    Private Sub preview(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim pb As PictureBox = DirectCast(sender, PictureBox)
        wb.Navigate(New Uri(CStr(pb.Tag)))
        wb.Update()
        ' SelectedIndexChanged ignores index 2, so this switch keeps the page just navigated to.
        TabControl1.SelectedIndex = 2

    End Sub

    Private Sub MenuItem2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItem2.Click
        Application.Exit()
    End Sub


    Private Sub TabControl1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabControl1.SelectedIndexChanged
        If TabControl1.SelectedIndex = 0 Then
            wb.Navigate(New Uri("http://www.picturesite.example/mobile.aspx"))
        End If
        If TabControl1.SelectedIndex = 1 Then
            wb.Navigate(New Uri("http://www.picturesite.example/mobile.aspx"))
        End If
    End Sub


    Public Sub GetPictures()

        Dim Found As Boolean = False
        Dim pct As Short = 0

        Try

            Using reader As New XmlTextReader("http://www.picturesite.example/mobile_applications.xml")
                reader.XmlResolver = Nothing

                Do While reader.Read() And Found = False
                    System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
                    Select Case reader.NodeType
                        Case XmlNodeType.Element

                            If reader.Name = "person" Then
                                Dim lb As New Label

                                lb.Dock = DockStyle.Top

                                lb.BackColor = Color.Black
                                lb.Height = 10

                                Dim p As New PictureBox
                                ' The image attribute of the person element is the banner URL,
                                ' downloaded synchronously.
                                Dim Req As HttpWebRequest = WebRequest.Create(reader("image"))

                                Dim bit As Bitmap
                                Using Rep As HttpWebResponse = Req.GetResponse
                                    bit = New Bitmap(Rep.GetResponseStream)
                                End Using

                                p.SizeMode = PictureBoxSizeMode.StretchImage
                                p.Image = bit

                                p.Height = 100
                                p.Width = 480
                                p.Dock = DockStyle.Top
                                p.Tag = reader("image2")
                                AddHandler p.Click, AddressOf preview
                                pct = pct + 1
                                TabPage2.Controls.Add(p)
                                TabPage2.Controls.Add(lb)

                                ' Changing the selection to 0 raises SelectedIndexChanged, which
                                ' sends wb back to the mobile page; nothing fires if tab 0 is
                                ' already selected.
                                TabControl1.SelectedIndex = 0

                            End If

                        Case XmlNodeType.EndElement
                            ' The feed's closing element: every banner is in.
                            If reader.Name = "Peoples" Then
                                Found = True
                                System.Windows.Forms.Cursor.Current = Cursors.Default
                                lblStatus.Text = "Picture are available now!"
                                Timer1.Enabled = False
                            End If

                    End Select

                Loop
            End Using

        Catch ex As Exception

            ' Any failure, such as a bad feed or image URL, ends the load; banners already added
            ' stay and the status text is not updated.
            MessageBox.Show(ex.Message)
            System.Windows.Forms.Cursor.Current = Cursors.Default
        End Try

    End Sub


    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' One load only: a feed that fails or ends early is not read again, so no banner is added twice.
        Timer1.Enabled = False
        GetPictures()
    End Sub
End Class
