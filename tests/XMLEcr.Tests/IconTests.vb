Imports XMLEcr
Imports System.Drawing

''' <summary>An icon chosen from the album, dithered and sent to the register row by row.</summary>
Public Class IconTests
    ''' <summary>The image's rows as the register takes them: 1 for white, four pixels a hex digit.</summary>
    Private Shared Function HexRow(img As Bitmap, y As Integer) As String
        Dim bits = String.Concat(Enumerable.Range(0, img.Width).Select(Function(x) If(img.GetPixel(x, y).ToArgb() = Color.White.ToArgb(), "1", "0")))
        Return String.Concat(Enumerable.Range(0, bits.Length \ 4).Select(Function(i) Convert.ToInt32(bits.Substring(i * 4, 4), 2).ToString("X")))
    End Function

    Private Shared Function Colours(img As Bitmap) As Integer
        Return Enumerable.Range(0, img.Width * img.Height).Select(Function(i) img.GetPixel(i Mod img.Width, i \ img.Width).ToArgb()).Distinct().Count()
    End Function

    Private Shared Function Held(query As String) As String()
        Dim status As Byte
        Return frmMain.ethTCP.GetEthernetResponse(query, status).Split("/"c)
    End Function

    ''' <summary>Pumps the UI thread until the condition holds; False after 30 seconds.</summary>
    Private Shared Function WaitFor(condition As Func(Of Boolean)) As Boolean
        Dim until = Date.Now.AddSeconds(30)
        Do Until condition()
            If Date.Now > until Then Return False
            Application.DoEvents()
        Loop
        Return True
    End Function

    ''' <summary>Presses the send button and waits until the send has ended and the button says send again.</summary>
    Private Shared Sub Send(f As frmImages, Optional caption As String = Nothing)
        caption = If(caption, f.btnDownload.Text)
        f.btnDownload.PerformClick()
        Assert.True(WaitFor(Function() Not f.BackgroundWorker1.IsBusy AndAlso f.btnDownload.Text = caption), "the send did not end: " & String.Join("|", Shown))
    End Sub

    <Fact>
    Public Sub AChosenImageIsDitheredToEachSizeAndSentRowByRow_CancelStopsASend()
        OnUiThread(Sub()
                       Using reg As New RegisterStandIn("--keys", "30")
                           Dim album = IO.Path.Combine(IO.Path.GetTempPath(), "xmlecr-album")
                           IO.Directory.CreateDirectory(album)
                           Using bmp As New Bitmap(400, 100), g = Graphics.FromImage(bmp)
                               g.Clear(Color.White)
                               g.FillEllipse(Brushes.Gray, 40, 10, 320, 80)
                               g.FillRectangle(Brushes.Black, 0, 0, 10, 100)
                               bmp.Save(IO.Path.Combine(album, "logo.png"), Imaging.ImageFormat.Png)
                           End Using
                           IO.File.WriteAllText(IO.Path.Combine(album, "notes.txt"), "")
                           Dim main = RegisterTests.StartWithDevice()
                           Try
                               RegisterTests.Connect(frmMain.ConnectVia.EthernetTCP)
                               XMLEcr.My.MySettings.Default.txtAlbumDirectory = album
                               main.NAVBAR.OnLinkClicked(main.NAVBAR.Groups.SelectMany(Function(g) g.ItemLinks).First(Function(l) CStr(l.Item.Tag) = "ICONS"))
                               Dim f = main.MdiChildren.OfType(Of frmImages).Single()
                               Dim thumb = f.FlowLayoutPanel1.Controls.Cast(Of Control).Single()
                               GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(thumb, {EventArgs.Empty})

                               ' Each size of the device's Images group; the preview holds black and white only.
                               f.rdDimensions.SelectedIndex = 1
                               Assert.Equal(New Size(384, 96), f.picPreview1.Image.Size)
                               ' Resized from the file, not from the 128 x 64 copy with its white bands.
                               Assert.Equal(Color.Black.ToArgb(), CType(f.picPreview1.Image, Bitmap).GetPixel(2, 48).ToArgb())
                               f.rdDimensions.SelectedIndex = 0
                               Dim preview = CType(f.picPreview1.Image, Bitmap)
                               Assert.Equal(New Size(128, 64), preview.Size)
                               Assert.Equal(2, Colours(preview))
                               ' The algorithms spread the grey differently; a higher intensity makes it darker.
                               Dim rows = Function() String.Concat(Enumerable.Range(0, 64).Select(Function(y) HexRow(CType(f.picPreview1.Image, Bitmap), y)))
                               Dim floyd = rows()
                               f.RadioGroup1.SelectedIndex = 7
                               Assert.NotEqual(floyd, rows())
                               Dim zeros = Function() rows().Count(Function(c) c = "0"c)
                               Dim before = zeros()
                               f.spIntensity.EditValue = 200
                               Assert.True(zeros() > before)

                               Answer()
                               Send(f)
                               Assert.Single(Shown, Function(s) s.Contains("ενημερώθηκε επιτυχώς"))
                               Assert.Equal("64", f.Progress.Text)
                               Assert.Equal({"128", "64", "64", "0"}, Held("n/1/").Skip(3).Take(4))
                               Assert.Equal(HexRow(CType(f.picPreview1.Image, Bitmap), 9), Held("n/1/10/")(4))

                               ' Cancel: the button's second press while sending, when the first row has gone.
                               f.cmbImagePosition.SelectedIndex = 1
                               f.rdDimensions.SelectedIndex = 1
                               ' Dithered again at the new size, after a send too.
                               Assert.Equal(2, Colours(CType(f.picPreview1.Image, Bitmap)))
                               Answer()
                               Dim cancel As ComponentModel.ProgressChangedEventHandler = Nothing
                               cancel = Sub()
                                            RemoveHandler f.BackgroundWorker1.ProgressChanged, cancel
                                            f.btnDownload.PerformClick()
                                        End Sub
                               AddHandler f.BackgroundWorker1.ProgressChanged, cancel
                               Send(f)
                               Assert.True(CInt(f.Progress.Text) < 96)
                               Assert.True(CInt(Held("n/2/")(5)) < 96)
                               ' No position command and no success after a cancel.
                               Assert.Equal("-1", Held("n/2/")(6))
                               Assert.DoesNotContain(Shown, Function(s) s.Contains("ενημερώθηκε επιτυχώς"))
                           Finally
                               CloseMain(main)
                           End Try
                       End Using
                   End Sub)
    End Sub
End Class
