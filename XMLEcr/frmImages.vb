' Lets the user pick a picture from an album folder and scale it onto a white canvas of a size
' listed in the loaded XML. The picture is then reduced to pure black and white, by a threshold
' plus an optional error-diffusion algorithm, and sent row by row to a device. A thumbnail click
' stores the thumbnail in OriginalImage, ResizeReDrawImage replaces its image with the resized
' bitmap, and CreateTransformedImage dithers that into picPreview1. The download button starts
' BackgroundWorker1, which converts picPreview1 into the bit array ImgArray on the UI thread and
' hands it to sendbmpV1 over the link chosen in frmMain. The button's caption doubles as its
' state: it reads Cancel while the worker runs and is restored when the worker completes.
Imports System.IO
Imports System.Xml.Linq
Imports System.ComponentModel
Imports System.Drawing.Imaging


Public Class frmImages

    ''' <summary>
    ''' Bit matrix indexed (x, y), holding 1 for white and 0 for any other pixel. Its bounds of -1
    ''' give a starting Length of 0, meaning nothing has been converted yet; a 1-by-1 array (Length
    ''' 1) marks an image that ImageToArray rejected as too dark.
    ''' </summary>
    Private ImgArray(-1, -1) As Byte
    ''' <summary>
    ''' LoadImages assigns each new thumbnail here while it fills the panel, so the field ends up
    ''' holding the last one created.
    ''' </summary>
    Private WithEvents im As New DevExpress.XtraEditors.PictureEdit
    ''' <summary>
    ''' Configuration XML taken from Helper.MAINXML at load; every query reads the first Group
    ''' element whose group attribute is Images.
    ''' </summary>
    Dim Xe As XElement = Nothing
    ''' <summary>
    ''' Serial link, opened for each send in sendbmpV1 and closed both in its Finally and again in
    ''' DoWork's Finally.
    ''' </summary>
    Private ReadOnly Rs As New Rs232MAT
    ''' <summary>
    ''' The thumbnail last clicked. It starts as an empty PictureEdit so that the Image Is Nothing
    ''' guards stop early before any click, for example when Load selects the first size.
    ''' </summary>
    Dim OriginalImage As New DevExpress.XtraEditors.PictureEdit

    ''' <summary>
    ''' These delegates let the marshalling methods below call themselves again on the UI thread.
    ''' </summary>
    Private Delegate Sub EnDisTheButton(btn As DevExpress.XtraEditors.SimpleButton, EnableIt As Boolean)
    Private Delegate Sub dlgSetProgressBarMax(ByVal maxText As String)
    Private Delegate Sub SetLabel(Component As Object, ByVal labelText As String)

    ''' <summary>
    ''' Sets a button's Enabled from any thread. Off the UI thread it calls itself again through
    ''' Invoke, which runs on the control's owning thread and blocks until done.
    ''' </summary>
    Public Sub EnDis(Component As DevExpress.XtraEditors.SimpleButton, EnableIt As Boolean)
        If Component.InvokeRequired Then
            Dim d As New EnDisTheButton(AddressOf EnDis)
            Component.Invoke(d, New Object() {Component, EnableIt})
        Else
            Component.Enabled = EnableIt
        End If
    End Sub

    ''' <summary>
    ''' The worker calls this with the row count. The string is converted implicitly to the integer
    ''' Maximum, so it must hold a number.
    ''' </summary>
    Public Sub UpdateMaximum(ByVal maxText As String)
        If Me.Progress.InvokeRequired Then
            Dim d As New dlgSetProgressBarMax(AddressOf Me.UpdateMaximum)
            Me.Progress.Invoke(d, New Object() {maxText})
        Else
            Me.Progress.Properties.Maximum = maxText
        End If
    End Sub

    ''' <summary>
    ''' Component is late-bound, so any control with InvokeRequired, Invoke and Text works. The
    ''' worker uses it to switch the download button's caption, which btnDownload_Click reads as
    ''' state.
    ''' </summary>
    Public Sub UpdateLabel(Component As Object, ByVal labelText As String)
        If Component.InvokeRequired = True Then
            Dim d As New SetLabel(AddressOf Me.UpdateLabel)
            Component.Invoke(d, Component, labelText)
        Else
            Component.Text = labelText
        End If
    End Sub

    Private Sub frmImages_Load(sender As Object, e As EventArgs) Handles Me.Load
        If My.Settings.Greek = True Then
            grpChoose.Text = "Επιλογή εικόνας"
            grpPreview.Text = "Προεπισκόπηση"
            grpOptions.Text = "Επιλογές"
            layPath.Text = "Διαδρομή εικόνων"
            layIntensity.Text = "Ένταση"
            layDimentions.Text = "Διαστάσεις"
            layImageNo.Text = "Αριθμός εικόνας"
            layImagePos.Text = "Θέση εικόνας"
            btnDownload.Text = "Αποστολή στη μηχανή"
            layAlgorithm.Text = "Αλγόριθμος"
        Else
            grpChoose.Text = "Choose image"
            grpPreview.Text = "Preview"
            grpOptions.Text = "Options"
            layPath.Text = "Images path"
            layIntensity.Text = "Intensity"
            layDimentions.Text = "Dimensions"
            layImageNo.Text = "Image number"
            layImagePos.Text = "Image position"
            btnDownload.Text = "Download to device"
            layAlgorithm.Text = "Algorithm"
        End If

        ' GetDimensions fills rdDimensions and returns the slot count from the XML; for example an
        ' i value of 4 gives slots 1 to 4 in cmbImagePosition.
        Xe = Helper.MAINXML
        Dim ImgCount = GetDimensions()
        cmbImagePosition.Properties.Items.Clear()
        For i = 1 To ImgCount
            cmbImagePosition.Properties.Items.Add(i)
        Next
        ' Selecting the first size raises SelectedIndexChanged, but no thumbnail has been clicked
        ' yet, so the handlers exit on the empty OriginalImage.
        rdDimensions.SelectedIndex = 0
        SetIconsPosition()
        cmbThesi.SelectedIndex = 0

        btnAlbumDirectory.Text = My.Settings.txtAlbumDirectory
        ' An empty saved path falls back to an album folder beside the executable.
        If btnAlbumDirectory.Text = "" Then btnAlbumDirectory.Text = Application.StartupPath & "\album\"

        ' And evaluates both sides. An invalid folder only produces a warning and leaves the panel
        ' empty.
        If Directory.Exists(btnAlbumDirectory.Text) And btnAlbumDirectory.Text.Length > 0 Then
            LoadImages(btnAlbumDirectory.Text)
        Else
            If My.Settings.Greek = True Then
                DevExpress.XtraEditors.XtraMessageBox.Show("Η διαδρομή των εικόνων δεν είναι έγκυρη", Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Else
                DevExpress.XtraEditors.XtraMessageBox.Show("The images path is not valid", Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Persists whatever folder is in the path box, valid or not, so the next Load starts there.
    ''' </summary>
    Private Sub frmImages_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        My.Settings.txtAlbumDirectory = btnAlbumDirectory.Text
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' sender is the clicked thumbnail. Its Tag holds the file path, which the resize reloads from.
    ''' </summary>
    Private Sub im_Click(sender As Object, e As EventArgs) Handles im.Click
        OriginalImage = sender
        picPreview1.Tag = OriginalImage.Tag
        ResizeReDrawImage()
        CreateTransformedImage()
    End Sub

    Dim ResizedImage As Bitmap
    Dim bmp As Bitmap = Nothing

    ''' <summary>
    ''' Exits when no thumbnail has been clicked. With no size chosen it uses 128 by 128; otherwise
    ''' it uses the W-H value of the selected radio item.
    ''' </summary>
    Private Sub ResizeReDrawImage()
        picPreview1.Image = Nothing
        If OriginalImage.Image Is Nothing Then Exit Sub
        Dim Width As Integer
        Dim Height As Integer
        If rdDimensions.Text = "" Then
            Width = 128
            Height = 128
        Else
            ReadDimentions(rdDimensions.Text, Width, Height)
        End If
        ' Each resize starts from the thumbnail's file (its Tag), so an earlier resize's white
        ' bands are not resized again.
        Using Source As Image = Image.FromFile(CStr(OriginalImage.Tag))
            ResizedImage = ResizeImage(Source, Width, Height)
        End Using
        ' The clicked thumbnail now holds the resized bitmap, which dithering starts from.
        OriginalImage.Image = ResizedImage
        picPreview1.Image = ResizedImage
    End Sub

    ''' <summary>
    ''' Returns a gray copy of original. The ColorMatrix rows weight red, green and blue by 0.3,
    ''' 0.59 and 0.11 and write the sum to all three output channels, keeping alpha. For a pixel
    ''' (200, 100, 50) each channel becomes 60 + 59 + 5.5 = 124.5.
    ''' </summary>
    Public Shared Function MakeGrayscale3(ByVal original As Bitmap) As Bitmap
        Dim newBitmap = New Bitmap(original.Width, original.Height)
        Dim g As Graphics = Graphics.FromImage(newBitmap)

        'create the grayscale ColorMatrix
        Dim matrix As ColorMatrix = New ColorMatrix(New Single()() {New Single() {0.3, 0.3, 0.3, 0, 0}, New Single() {0.59, 0.59, 0.59, 0, 0}, New Single() {0.11, 0.11, 0.11, 0, 0}, New Single() {0, 0, 0, 1, 0}, New Single() {0, 0, 0, 0, 1}})

        'create some image attributes
        Dim attributes As ImageAttributes = New ImageAttributes()

        'set the color matrix attribute
        attributes.SetColorMatrix(matrix)
        'draw the original image on the new image
        'using the grayscale color matrix
        g.DrawImage(original, New Rectangle(0, 0, original.Width, original.Height), 0, 0, original.Width, original.Height, GraphicsUnit.Pixel, attributes)
        'dispose the Graphics object
        g.Dispose()
        'Return the new Image
        Return newBitmap
    End Function

    ''' <summary>
    ''' Splits a W-H string at its first hyphen and converts each side implicitly, so 128-64 gives
    ''' Width 128 and Height 64. A string with no hyphen makes IndexOf return -1 and Substring
    ''' throw.
    ''' </summary>
    Private Sub ReadDimentions(ByVal Caption As String, ByRef Width As Integer, ByRef Height As Integer)
        Width = Caption.Substring(0, Caption.IndexOf("-"))
        Height = Caption.Substring(Caption.IndexOf("-") + 1, Caption.Length - Caption.IndexOf("-") - 1)
    End Sub

    ''' <summary>
    ''' Acts only once ImgArray holds a real conversion: Length 0 is the initial empty array and
    ''' Length 1 is the rejected-image marker. The resize also runs from
    ''' rdDimensions_SelectedIndexChanged, which re-dithers as well.
    ''' </summary>
    Private Sub rdDimensions_EditValueChanged(sender As Object, e As EventArgs) Handles rdDimensions.EditValueChanged
        If ImgArray.Length = 0 Then Exit Sub
        If ImgArray.Length = 1 Then Exit Sub
        ResizeReDrawImage()
    End Sub

    ''' <summary>
    ''' Ellipsis opens a folder picker seeded with the current text and loads the chosen folder;
    ''' cancelling the dialog changes nothing. OK reloads the typed path after checking that it
    ''' exists.
    ''' </summary>
    Private Sub btnFromDirectory_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles btnAlbumDirectory.ButtonClick
        Select Case e.Button.Kind
            Case DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis
                Dim btn As DevExpress.XtraEditors.ButtonEdit = sender
                Select Case btn.Name
                    Case "btnAlbumDirectory"
                        dlgOpenDirectory.SelectedPath = btn.Text
                        Dim dlgRes As DialogResult = dlgOpenDirectory.ShowDialog()
                        If dlgRes <> DialogResult.OK Then Exit Sub
                        btn.Text = dlgOpenDirectory.SelectedPath
                        LoadImages(btn.Text)
                End Select
            Case DevExpress.XtraEditors.Controls.ButtonPredefines.OK
                If Directory.Exists(btnAlbumDirectory.Text) And btnAlbumDirectory.Text.Length > 0 Then
                    LoadImages(btnAlbumDirectory.Text)
                Else
                    If My.Settings.Greek = True Then
                        DevExpress.XtraEditors.XtraMessageBox.Show("Η διαδρομή των εικόνων δεν είναι έγκυρη", Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    Else
                        DevExpress.XtraEditors.XtraMessageBox.Show("The images path is not valid", Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                    End If
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Shows each .jpg, .bmp and .png file directly in the folder, matched case-insensitively, as a
    ''' 128 by 128 squeezed thumbnail whose Tag is the full path.
    ''' </summary>
    Private Sub LoadImages(ByVal Path As String)
        Dim di As New DirectoryInfo(Path)
        Dim aryFi As FileInfo() = di.GetFiles("*.*")
        Dim fi As FileInfo

        Dim ImageFiles As New List(Of FileInfo)
        For Each fi In aryFi
            If fi.Extension.ToLower = ".jpg" Or fi.Extension.ToLower = ".bmp" Or fi.Extension.ToLower = ".png" Then ImageFiles.Add(fi)
        Next

        ' The old thumbnails and their images are released, so their files are not kept open; the
        ' clicked one stays, as the preview is made from it.
        For Each Old As DevExpress.XtraEditors.PictureEdit In FlowLayoutPanel1.Controls.OfType(Of DevExpress.XtraEditors.PictureEdit).Where(Function(c) c IsNot OriginalImage).ToList()
            Old.Image.Dispose()
            Old.Dispose()
        Next
        ' Clear also detaches the clicked thumbnail that was kept, so it stays alive only through
        ' OriginalImage.
        FlowLayoutPanel1.Controls.Clear()
        For i = 0 To ImageFiles.Count - 1
            im = New DevExpress.XtraEditors.PictureEdit
            AddHandler im.Click, AddressOf im_Click
            im.Properties.SizeMode = DevExpress.XtraEditors.Controls.PictureSizeMode.Squeeze
            im.Width = 128
            im.Height = 128
            im.Image = Image.FromFile(ImageFiles.Item(i).FullName)
            im.Tag = ImageFiles.Item(i).FullName
            FlowLayoutPanel1.Controls.Add(im)
        Next
    End Sub

    ''' <summary>
    ''' Checks that a preview and a size exist and that some connection setting is present, offering
    ''' frmConnection once. It then starts the worker or, when the caption is not the download
    ''' caption, asks the worker to cancel.
    ''' </summary>
    Private Sub btnDownload_Click(sender As Object, e As EventArgs) Handles btnDownload.Click
        Try
            If picPreview1.Image Is Nothing Then
                If My.Settings.Greek = True Then
                    DevExpress.XtraEditors.XtraMessageBox.Show("Παρακαλώ επιλέξτε εικόνα", Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Else
                    DevExpress.XtraEditors.XtraMessageBox.Show("Please choose an image", Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
                Exit Sub
            End If
            If rdDimensions.Text = "" Then
                If My.Settings.Greek = True Then
                    DevExpress.XtraEditors.XtraMessageBox.Show("Παρακαλώ επιλέξτε την επιθυμητή διάσταση της εικόνας", Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Else
                    DevExpress.XtraEditors.XtraMessageBox.Show("Please choose the required image dimension", Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
                Exit Sub
            End If

            ' The device counts as unconfigured only when port, baud rate and IP address are all
            ' empty; any one of them being set lets the send go ahead.
            If Helper.COMPORT = "" And Helper.BAUD_RATE = "" And Helper.IP_ADDRESS = "" Then
                If My.Settings.Greek = True Then
                    DevExpress.XtraEditors.XtraMessageBox.Show("Η συσκευή δεν βρέθηκε. Παρακαλώ ελέγξτε τις ρυθμίσεις επικοινωνίας.", Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Else
                    DevExpress.XtraEditors.XtraMessageBox.Show("The device was not found. Please check the connection settings.", Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                End If
                frmConnection.ShowDialog()
                If Helper.COMPORT = "" And Helper.BAUD_RATE = "" And Helper.IP_ADDRESS = "" Then
                    Exit Sub
                End If
            End If
            ' DoWork changes the caption to Cancel and RunWorkerCompleted restores it, so a second
            ' click during a send requests cancellation.
            Select Case btnDownload.Text
                Case "Download to device", "Αποστολή στη μηχανή"
                    If Not BackgroundWorker1.IsBusy Then
                        BackgroundWorker1.RunWorkerAsync()
                    End If
                Case Else
                    BackgroundWorker1.CancelAsync()
            End Select
        Catch ex As Exception
            btnDownload.Enabled = True
            DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        End Try
    End Sub

    ''' <summary>
    ''' Each child element of the Images group becomes a radio item, with Description from attribute
    ''' c and Value W-H, the string ReadDimentions later splits. Returns the group's i attribute as
    ''' the number of slots; a missing group makes First throw.
    ''' </summary>
    Private Function GetDimensions() As Integer
        Dim GroupImages = Xe.Descendants("Group").Where(Function(c) c.Attribute("group").Value = "Images").Select(Function(c) c)
        Dim Dim1 = (From c In GroupImages.Elements Select New With {
                               .Description = c.Attribute("c").Value,
                               .Width = c.Attribute("width").Value,
                               .Height = c.Attribute("height").Value})

        rdDimensions.Properties.Items.Clear()
        Dim OneDim As DevExpress.XtraEditors.Controls.RadioGroupItem
        For Each im1 In Dim1
            OneDim = New DevExpress.XtraEditors.Controls.RadioGroupItem
            OneDim.Description = im1.Description
            OneDim.Value = String.Format("{0}-{1}", im1.Width, im1.Height)
            rdDimensions.Properties.Items.Add(OneDim)
        Next
        Return Integer.Parse((From m1 In GroupImages Select m1.Attribute("i").Value).First())
    End Function

    ''' <summary>
    ''' Lists the icon places that the XML position attribute allows, always followed by Disable.
    ''' The selected index is sent as is: with up-down, Header is 0, Footer 1 and Disable 2; with up
    ''' or down, Disable is 1; with any other value, Disable alone is 0.
    ''' </summary>
    Private Sub SetIconsPosition()
        cmbThesi.Properties.Items.Clear()
        Dim Pos = Xe.Descendants("Group").Where(Function(c) c.Attribute("group").Value = "Images").Select(Function(c) c.Attribute("position").Value).First()
        Select Case Pos
            Case "up"
                If My.Settings.Greek = True Then
                    cmbThesi.Properties.Items.Add("Άνω εικονίδιο")
                Else
                    cmbThesi.Properties.Items.Add("Header icon")
                End If

            Case "down"
                If My.Settings.Greek = True Then
                    cmbThesi.Properties.Items.Add("Κάτω εικονίδιο")
                Else
                    cmbThesi.Properties.Items.Add("Footer icon")
                End If

            Case "up-down"
                If My.Settings.Greek = True Then
                    cmbThesi.Properties.Items.Add("Άνω εικονίδιο")
                    cmbThesi.Properties.Items.Add("Κάτω εικονίδιο")
                Else
                    cmbThesi.Properties.Items.Add("Header icon")
                    cmbThesi.Properties.Items.Add("Footer icon")
                End If
        End Select
        If My.Settings.Greek = True Then
            cmbThesi.Properties.Items.Add("Απενεργοποίηση")
        Else
            cmbThesi.Properties.Items.Add("Disable")
        End If
    End Sub

    ''' <summary>
    ''' Fits sourceImage inside a maxWidth by maxHeight white 24-bit canvas, scaling by the smaller
    ''' ratio to keep the aspect and centring along the other axis. For 200 by 100 into 128 by 128
    ''' the ratios are 0.64 and 1.28, so the picture is drawn 128 by 64 at (0, 32).
    ''' </summary>
    Private Function ResizeImage(ByVal sourceImage As Image, ByVal maxWidth As Integer, ByVal maxHeight As Integer) As Image
        Dim widthRatio = CSng(maxWidth) / CSng(sourceImage.Width)
        Dim heightRatio = CSng(maxHeight) / CSng(sourceImage.Height)
        Dim ratio = If(widthRatio < heightRatio, widthRatio, heightRatio)
        Dim newImage As Bitmap = New Bitmap(maxWidth, maxHeight, Imaging.PixelFormat.Format24bppRgb)
        newImage.SetResolution(sourceImage.HorizontalResolution, sourceImage.VerticalResolution)

        ' The axis with the smaller ratio fills the canvas and gets offset 0. Fix truncates the
        ' half of an odd leftover, so the far band can be one pixel wider than the near one.
        Dim canvasX As Integer = If(widthRatio < heightRatio, 0, CInt(Fix((maxWidth - sourceImage.Width * ratio) / 2)))
        Dim canvasY As Integer = If(canvasX <> 0, 0, CInt(Fix((maxHeight - sourceImage.Height * ratio) / 2)))

        Using newGraphic As Graphics = Graphics.FromImage(newImage)
            newGraphic.Clear(Color.White)
            newGraphic.InterpolationMode = Drawing2D.InterpolationMode.HighQualityBicubic
            newGraphic.DrawImage(sourceImage, New Rectangle(canvasX, canvasY, CInt(Fix(sourceImage.Width * ratio)), CInt(Fix(sourceImage.Height * ratio))), New Rectangle(0, 0, sourceImage.Width, sourceImage.Height), GraphicsUnit.Pixel)
        End Using

        Return newImage
    End Function

    ''' <summary>
    ''' Sends one converted picture: it opens the link, sends one command per row, then a closing
    ''' command that sets slot and place. Returns True after the closing command. Returns False on
    ''' cancel, on a row whose status byte is non-zero (Msg then holds the device reply), or on an
    ''' exception (Msg then holds its message).
    ''' </summary>
    Private Function sendbmpV1(bitmapno As Integer, bitmapArray(,) As Byte, bmpWidth As Integer, bmpHeight As Integer, ByRef Msg As String, w As System.ComponentModel.BackgroundWorker) As Boolean
        Dim ret As Byte
        Dim retTcp As Byte
        Dim retCloud As Byte
        Dim retUdp As Byte
        Dim rowStatus As Byte
        Try
            Dim Opened As Boolean
            ' Serial opens the port; the network links send a v/ request as a probe.
            Select Case frmMain.CV
                Case frmMain.ConnectVia.SerialPort
                    Opened = Rs.OpenPort(Helper.COMPORT, CInt(Helper.BAUD_RATE), IO.Ports.Handshake.None)
                Case frmMain.ConnectVia.EthernetTCP
                    If frmMain.ethTCP.GetEthernetResponse("v/", retTcp).Length > 0 Then Opened = True
                Case frmMain.ConnectVia.EthernetTCPCloud
                    If frmMain.ethTCP.GetEthernetResponse("v/", retCloud).Length > 0 Then Opened = True
                Case frmMain.ConnectVia.EthernetUDP
                    If frmMain.ethUDP.UDP_request("v/", retUdp).Length > 0 Then Opened = True
            End Select

            Dim rep As String = ""
            ' The Images group's cmd attribute holds two space-separated tokens: the first
            ' prefixes each row command, the second prefixes the closing command.
            Dim str As String() = (From c In Xe.Descendants("Group").Where(Function(c) c.Attribute("group").Value = "Images") Select c.Attribute("cmd").Value).First.ToString.Split(New Char() {" "c})
            Dim Command As String
            Dim Data2 As String
            UpdateMaximum(bmpHeight)
            For j As Integer = 0 To bmpHeight - 1
                If w.CancellationPending = True Then
                    If frmMain.CV = frmMain.ConnectVia.SerialPort Then Rs.ClosePort()
                    Return False
                End If
                ' For example, with first token cmd, slot 2 and a 128 by 64 picture, row 1 begins
                ' cmd/2/128/64/1/. Rows are numbered from 1.
                Command = String.Format(str(0) + "/{0:D}/{1:D}/{2:D}/{3:D}/", bitmapno, bmpWidth, bmpHeight, j + 1)
                Data2 = ""
                ' Concatenates the row's bits, left to right, as 0 and 1 characters.
                For i As Integer = 0 To bmpWidth - 1
                    Data2 += bitmapArray(i, j).ToString
                Next

                Dim a As String = ""
                Dim b As String = ""
                ' Each group of four characters is read as binary and written as one uppercase hex
                ' digit, so 11000001 becomes C1. The width must be a multiple of four, or
                ' Substring throws and the Catch returns False.
                For k As Integer = 0 To Data2.Length - 1 Step 4
                    a = Data2.Substring(k, 4)
                    b += Convert.ToString(Convert.ToInt32(a, 2), 16).ToUpper
                Next

                Command += b + "/"

                Select Case frmMain.CV
                    Case frmMain.ConnectVia.SerialPort
                        rowStatus = Rs.Command_Request(Command, rep)
                    Case frmMain.ConnectVia.EthernetTCP
                        rep = frmMain.ethTCP.GetEthernetResponse(Command, rowStatus)
                    Case frmMain.ConnectVia.EthernetTCPCloud
                        rep = frmMain.ethTCP.GetEthernetResponse(Command, rowStatus)
                    Case frmMain.ConnectVia.EthernetUDP
                        rep = frmMain.ethUDP.UDP_request(Command, rowStatus)
                End Select
                Msg = rep
                ' A non-zero status stops the send at that row, and the Finally still closes the
                ' serial port.
                If rowStatus <> 0 Then Return False

                ' Reports the 1-based row number, which matches the maximum that was set to the
                ' height.
                w.ReportProgress(j + 1)
            Next
            ' The combos are read and set on the UI thread.
            Me.Invoke(New MethodInvoker(Sub()
                                            ' With no slot chosen, the index -1 is moved to 0,
                                            ' which is slot 1. For example, a second token fin,
                                            ' slot index 2 and place index 0 give fin/3/0/0/.
                                            If cmbImagePosition.SelectedIndex = -1 Then cmbImagePosition.SelectedIndex += 1
                                            Command = SetPositionBitmap(str(1)) & cmbImagePosition.SelectedIndex + 1 & "/" & cmbThesi.SelectedIndex & "/0/"
                                        End Sub))

            Select Case frmMain.CV
                Case frmMain.ConnectVia.SerialPort
                    ret = Rs.Command_Request(Command, rep)
                Case frmMain.ConnectVia.EthernetTCP
                    frmMain.ethTCP.GetEthernetResponse(Command, ret)
                Case frmMain.ConnectVia.EthernetTCPCloud
                    frmMain.ethTCP.GetEthernetResponse(Command, ret)
                Case frmMain.ConnectVia.EthernetUDP
                    frmMain.ethUDP.UDP_request(Command, ret)
            End Select
            Return True
        Catch ex As Exception
            Msg = ex.Message
            Return False
        Finally
            ' Runs on every return path, including the cancel and failure returns.
            If frmMain.CV = frmMain.ConnectVia.SerialPort Then Rs.ClosePort()
        End Try
    End Function

    ''' <summary>
    ''' Appends the separator that the closing command needs after its token.
    ''' </summary>
    Private Function SetPositionBitmap(Command As String)
        Return Command + "/"
    End Function

    ''' <summary>
    ''' Runs on the worker thread. It switches the caption to Cancel, converts the preview on the UI
    ''' thread, rejects too-dark images, sends, and sets e.Result to True only on success.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Try
            Dim worker As BackgroundWorker = CType(sender, BackgroundWorker)

            If worker.CancellationPending Then
                e.Cancel = True
                Rs.ClosePort()
                Exit Sub
            End If

            Dim Msg As String = ""

            If My.Settings.Greek = True Then
                UpdateLabel(btnDownload, "Ακύρωση")
            Else
                UpdateLabel(btnDownload, "Cancel")
            End If
            ' An empty slot text makes CInt throw inside Invoke; the exception comes back here and
            ' the Catch shows it.
            Dim W1 As Integer, H1 As Integer, Slot As Integer
            ' The size, the preview and the slot are read on the UI thread, where the user may change
            ' them.
            Me.Invoke(New MethodInvoker(Sub()
                                            ReadDimentions(rdDimensions.Text, W1, H1)
                                            ImgArray = ImageToArray(picPreview1.Image, W1, H1, 128)
                                            Slot = CInt(cmbImagePosition.Text)
                                        End Sub))
            ' A Length of 1 is ImageToArray's too-dark marker.
            If ImgArray.Length = 1 Then
                DevExpress.XtraEditors.XtraMessageBox.Show("Η επιλεγμένη εικόνα είναι πολύ έντονη. Παρακαλώ μειώστε την ένταση και επαναλάβετε τη διαδικασία", "Μη έγκυρη εικόνα", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            If sendbmpV1(Slot, ImgArray, W1, H1, Msg, worker) Then
                e.Result = True
            ElseIf Not worker.CancellationPending Then
                DevExpress.XtraEditors.XtraMessageBox.Show(Msg, Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            End If

        Catch ex As Exception
            DevExpress.XtraEditors.XtraMessageBox.Show(Err.Description, Text, MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Finally
            ' Closes the serial port again, on every path.
            Rs.ClosePort()
        End Try
    End Sub

    ''' <summary>
    ''' Encodes image in the given format into a byte array through a memory stream.
    ''' </summary>
    Public Function ToByteArray(image As Image, format As System.Drawing.Imaging.ImageFormat) As Byte()
        Using stream = New MemoryStream()
            image.Save(stream, format)
            Return stream.ToArray()
        End Using
    End Function

    ''' <summary>
    ''' Walks every pixel column by column, writing straight into the ImgArray field, sized by img's
    ''' own width and height. Only opaque pure white becomes 1; everything else becomes 0. Under one
    ''' LoadXml setting, more than 60 percent black replaces the result with the 1-by-1 marker; for
    ''' example, 10,000 of 16,384 pixels in a 128 by 128 image is 0.61.
    ''' </summary>
    Private Function ImageToArray(ByVal img As Bitmap, ByVal Intensity As Double, Optional ByVal imgWidth As Integer = 128, Optional ByVal imgHeight As Integer = 128) As Byte(,)
        Dim black As Integer, white As Integer, total As Integer
        If img Is Nothing Then Return Nothing

        ReDim ImgArray(img.Width - 1, img.Height - 1)
        For i As Integer = 0 To img.Width - 1
            For j As Integer = 0 To img.Height - 1
                Dim col As Color = img.GetPixel(i, j)
                If col.A = 255 And col.R = 255 And col.G = 255 And col.B = 255 Then
                    ImgArray(i, j) = 1
                    white += 1
                Else
                    ImgArray(i, j) = 0
                    black += 1
                End If
                total += 1
            Next
        Next
        Dim CheckColor As Double = black / total

        If My.Settings.LoadXml = "RBSElephant" Then
            If CheckColor > 0.6 Then ImgArray = New Byte(0, 0) {}
        End If

        Return ImgArray

    End Function

    ''' <summary>
    ''' Shows on the progress bar the 1-based row number that sendbmpV1 reports.
    ''' </summary>
    Private Sub BackgroundWorker1_ProgressChanged(sender As Object, e As System.ComponentModel.ProgressChangedEventArgs) Handles BackgroundWorker1.ProgressChanged
        Me.Progress.Text = e.ProgressPercentage.ToString()
    End Sub

    ''' <summary>
    ''' e.Result is True only after a successful send, so only then does the success message appear.
    ''' The caption is restored in every case, which lets the button start a new send.
    ''' </summary>
    Private Sub BackgroundWorker1_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        If e.Result Then
            If My.Settings.Greek = True Then
                DevExpress.XtraEditors.XtraMessageBox.Show("Η συσκευή ενημερώθηκε επιτυχώς με το νέο εικονίδιο", Text, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            Else
                DevExpress.XtraEditors.XtraMessageBox.Show("The device was updated successfully with the new icon", Text, MessageBoxButtons.OK, MessageBoxIcon.Asterisk)
            End If
        End If
        If My.Settings.Greek = True Then
            UpdateLabel(btnDownload, "Αποστολή στη μηχανή")
        Else
            UpdateLabel(btnDownload, "Download to device")
        End If
    End Sub

    ''' <summary>
    ''' Thresholds by luminance with weights 0.299, 0.587 and 0.114: below spIntensity gives black,
    ''' otherwise white, with alpha kept. For (200, 100, 50) the luminance is 124.2, rounded to 124,
    ''' so an intensity of 128 gives black.
    ''' </summary>
    Private Function TransformPixel(ByVal pixel As Dithering.ArgbColor) As Dithering.ArgbColor
        Dim luminance As Byte = CByte((0.299 * pixel.R) + (0.587 * pixel.G) + (0.114 * pixel.B))
        Return If(luminance < CByte(spIntensity.Value),
            New Dithering.ArgbColor(pixel.A, 0, 0, 0),
            New Dithering.ArgbColor(pixel.A, 255, 255, 255))
    End Function

#Region "From Dithering"
    ''' <summary>
    ''' _image is a copy of the clicked thumbnail's resized bitmap; _transformed is the dithered
    ''' result shown in picPreview1.
    ''' </summary>
    Private _image As Bitmap
    Private _transformed As Bitmap
    ''' <summary>
    ''' Any change of algorithm redraws the preview from the resized bitmap.
    ''' </summary>
    Private Sub RadioGroup1_SelectedIndexChanged(sender As Object, e As EventArgs) Handles RadioGroup1.SelectedIndexChanged
        CreateTransformedImage()
    End Sub

    ''' <summary>
    ''' Any change of intensity redraws the preview from the resized bitmap.
    ''' </summary>
    Private Sub spIntensity_EditValueChanged(sender As Object, e As EventArgs) Handles spIntensity.EditValueChanged
        CreateTransformedImage()
    End Sub

    ''' <summary>
    ''' A new size has to be reloaded and resized before dithering, since the dither reads
    ''' OriginalImage.Image.
    ''' </summary>
    Private Sub rdDimensions_SelectedIndexChanged(sender As Object, e As EventArgs) Handles rdDimensions.SelectedIndexChanged
        ResizeReDrawImage()
        CreateTransformedImage()
    End Sub

    ''' <summary>
    ''' Thresholds pixels in row-major order, with index = y * width + x. Each pixel's old and new
    ''' values go to the diffuser, which spreads the rounding error onto neighbours not yet visited,
    ''' so they are thresholded with it included. With no algorithm selected this is plain
    ''' thresholding. The result replaces picPreview1.Image, which is what the download converts.
    ''' </summary>
    Private Sub CreateTransformedImage()
        If OriginalImage.Image Is Nothing Then Exit Sub
        _image = Dithering.Helpers.ImageUtilities.Copy(OriginalImage.Image)
        With _image
            Dim imgSize As Size = .Size
            Dim pixels As Dithering.ArgbColor() = Dithering.Helpers.ImageUtilities.GetPixelsFrom32BitArgbImage(_image)
            Dim dither As Dithering.IErrorDiffusion = GetDitheringInstance()

            For y As Integer = 0 To imgSize.Height - 1
                For x As Integer = 0 To imgSize.Width - 1
                    Dim index As Integer = (y * imgSize.Width) + x
                    Dim oldPixel As Dithering.ArgbColor = pixels(index)
                    Dim newPixel As Dithering.ArgbColor = TransformPixel(oldPixel)
                    pixels(index) = newPixel
                    If dither IsNot Nothing Then dither.Diffuse(pixels, oldPixel, newPixel, x, y, imgSize.Width, imgSize.Height)
                Next
            Next

            _transformed = Dithering.Helpers.ImageUtilities.ToBitmap(pixels, imgSize)
            picPreview1.Image = _transformed
        End With
    End Sub

    ''' <summary>
    ''' Maps RadioGroup1's indexes 0 to 8 to a diffusion algorithm. Any other index, including -1
    ''' for no selection, returns Nothing.
    ''' </summary>
    Private Function GetDitheringInstance() As Dithering.IErrorDiffusion
        Select Case RadioGroup1.SelectedIndex
            Case 0 : Return New Dithering.Dithering.FloydSteinberg()
            Case 1 : Return New Dithering.Dithering.Burks()
            Case 2 : Return New Dithering.Dithering.JarvisJudiceNinke()
            Case 3 : Return New Dithering.Dithering.Stucki()
            Case 4 : Return New Dithering.Dithering.Sierra3()
            Case 5 : Return New Dithering.Dithering.Sierra2()
            Case 6 : Return New Dithering.Dithering.SierraLite()
            Case 7 : Return New Dithering.Dithering.Atkinson()
            Case 8 : Return New Dithering.Dithering.RandomDithering()
            Case Else : Return Nothing
        End Select
    End Function

#End Region

#Region "GRAPHIC MATRIX"

    ''' <summary>
    ''' Rebuilds a bitmap from an (x, y) array, with 0 as black and any other value as white, sized
    ''' by the array's upper bounds plus one.
    ''' </summary>
    Private Function ArrayToImage(ByVal pixelArray(,) As Integer) As Bitmap
        Dim p As Integer = pixelArray.GetUpperBound(0)
        Dim q As Integer = pixelArray.GetUpperBound(1)
        Dim bm As New Bitmap(p + 1, q + 1)
        Dim col As Color
        For i As Integer = 0 To p
            For j As Integer = 0 To q
                If pixelArray(i, j) = 0 Then
                    col = Color.Black
                Else
                    col = Color.White
                End If
                bm.SetPixel(i, j, Color.FromName(col.Name))
            Next
        Next
        Return bm
    End Function
#End Region


End Class
