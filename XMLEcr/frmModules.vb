''' <summary>
''' Lists every assembly in Helper.ModulesDir with its serial key, stored activation key and
''' activation state, and lets the user enter activation keys. On load, each file is loaded as an
''' assembly and a "Labeling.UserControl1" instance is created to read its Description. The serial
''' key is frmMain.HDCpuID joined with the file name's hash code, and the activation key comes from
''' My.Settings through KeyRead. A module counts as active only when Aes256(serial, 1) equals its
''' activation key. Editing a key in the grid re-checks it, updates Active and persists the entered
''' value through KeyWrite.
''' </summary>
Public Class frmModules

    Private Sub frmModules_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim dtModules As New DataTable
        dtModules.Columns.Add("Module")
        dtModules.Columns.Add("Description")
        dtModules.Columns.Add("SerialKey")
        dtModules.Columns.Add("ActivationKey")
        dtModules.Columns.Add("Active")
        GridView1.Columns(0).Caption = "Ονομασία Module"
        GridView1.Columns(1).Caption = "Περιγραφή"
        GridView1.Columns(2).Caption = "Σειριακός αριθμός"
        GridView1.Columns(3).Caption = "Κλειδί ενεργοποίησης"
        GridView1.Columns(4).Caption = "Ενεργό"
        ' Any failure for a file shows a warning and skips that file. This includes a file that
        ' isn't an assembly, a missing type (CreateInstance gets Nothing) or a missing
        ' Description. The row is added only after every field has been filled.
        For Each fdll As String In IO.Directory.EnumerateFiles(Helper.ModulesDir)
            Try
                Dim fi As New IO.FileInfo(fdll)
                Dim tAsm As Reflection.Assembly = Reflection.Assembly.LoadFrom(fi.FullName)
                Dim tCls As Type = tAsm.GetType("Labeling.UserControl1")
                Dim oCls As Object = Activator.CreateInstance(tCls)
                Dim dr As DataRow = dtModules.NewRow
                dr("Module") = fi.Name
                ' Description is read late-bound, since oCls is typed Object.
                dr("Description") = oCls.Description
                ' Joins the ID text with the decimal form of the Int32 hash, which may be
                ' negative, e.g. "…-1234567".
                Dim serialkey As String = frmMain.HDCpuID & fi.Name.GetHashCode()
                dr("SerialKey") = serialkey
                Dim ActivationKey As String = KeyRead(fi.Name)
                dr("ActivationKey") = ActivationKey
                dr("Active") = IsActiveKey(serialkey, ActivationKey)
                dtModules.Rows.Add(dr)
            Catch ex As Exception
                DevExpress.XtraEditors.XtraMessageBox.Show(ex.Message, Text, MessageBoxButtons.OK, MessageBoxIcon.Warning)
            End Try
        Next
        GridControl1.DataSource = dtModules
        GridView1.OptionsView.ColumnAutoWidth = True
    End Sub

    Public Shared Function SerialNumber(Optional ByVal Drive As String = "C:\") As String
        Dim VolName As String = New String(Chr(0), 255)
        Dim FileSysName As String = New String(Chr(0), 255)
        Dim MaxLen, SerNum, FileSysFlags As Int32
        ' VolName and FileSysName are 255-character buffers pre-filled with nulls, so each can be
        ' cut at its first null below. Only SerNum feeds the result, as decimal text.
        HDDSerial.GetVolumeInformation(Drive, VolName, 255, SerNum, MaxLen, FileSysFlags, FileSysName, 255)
        VolName = Microsoft.VisualBasic.Left(VolName, InStr(1, VolName, Chr(0)) - 1)
        FileSysName = Microsoft.VisualBasic.Left(FileSysName, InStr(1, FileSysName, Chr(0)) - 1)
        SerialNumber = SerNum.ToString.Trim
    End Function

    ''' <summary>
    ''' With no As clause, the Boolean result is returned as Object. Valid only when the stored key
    ''' equals the 32-digit uppercase hex string that Aes256 derives from the serial key with typ 1.
    ''' </summary>
    Friend Function IsActiveKey(SerialKey As String, ActivationKey As String)
        If Aes256(SerialKey, 1) = ActivationKey Then
            Return True
        Else
            Return False
        End If
    End Function

    Private Sub RepositoryItemButtonEdit1_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles RepositoryItemButtonEdit1.ButtonClick
        Dim grd As DevExpress.XtraGrid.GridControl = CType(TryCast(sender, DevExpress.XtraEditors.ButtonEdit).Parent, DevExpress.XtraGrid.GridControl)
        Dim grdv As DevExpress.XtraGrid.Views.Grid.GridView = CType(grd.FocusedView, DevExpress.XtraGrid.Views.Grid.GridView)
        Dim key As String = grdv.GetFocusedRowCellDisplayText("Module")
        Dim value As String = CStr(CType(sender, DevExpress.XtraEditors.ButtonEdit).EditValue)
        Dim serialkey As String = grdv.GetFocusedRowCellDisplayText("SerialKey")
        Dim ActivationKey As String = grdv.GetFocusedRowCellDisplayText("ActivationKey")
        If IsActiveKey(serialkey, ActivationKey) Then
            grdv.SetFocusedRowCellValue("Active", True)
            DevExpress.XtraEditors.XtraMessageBox.Show("Η εισαγωγή του κωδικού ενεργοποίησης έγινε με επιτυχία.", Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        Else
            grdv.SetFocusedRowCellValue("Active", False)
            DevExpress.XtraEditors.XtraMessageBox.Show("Το κλειδί ενεργοποίησης για το module" & ControlChars.NewLine & key & " δεν είναι έγκυρο.", Text, MessageBoxButtons.OK, MessageBoxIcon.Stop)
        End If
        ' The entered value is saved whether or not it was valid, so an invalid key persists and
        ' is shown again on the next load.
        KeyWrite(key, value)
    End Sub

    Private Sub KeyWrite(key As String, value As String)
        ' Only "Labeling.dll" maps to a setting. For any other module nothing is stored, though
        ' Save still runs.
        Select Case key
            Case "Labeling.dll"
                My.Settings.keyLabelingDll = value
        End Select
        My.Settings.Save()
    End Sub

    Friend Function KeyRead(key As String)
        Select Case key
            Case "Labeling.dll"
                Return My.Settings.keyLabelingDll
            Case Else
                ' Unknown modules get an empty key, which IsActiveKey then judges against the
                ' serial key's digest.
                Return ""
        End Select
    End Function

    ''' <summary>
    ''' Builds a 32-byte key from characters 0, 1 and 3 of data, with all other bytes zero. The IV
    ''' depends on typ (0, 1 or 2). data must be at least 4 characters long, and at least 5 when it
    ''' is under 15.
    ''' </summary>
    Public Function Aes256(data As String, typ As Integer) As String
        Dim str As String
        Using AESkey = Security.Cryptography.Aes.Create
            Select Case typ
                Case 0
                    AESkey.Key = New Byte() {Asc(data.Substring(0, 1)), Asc(data.Substring(1, 1)), &H0, Asc(data.Substring(3, 1)), &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0}
                    AESkey.IV = New Byte() {50, 52, 53, 51, 49, 53, 55, 57, 48, 49, 57, 50, 51, 53, 54, 56}
                Case 1
                    AESkey.Key = New Byte() {Asc(data.Substring(0, 1)), Asc(data.Substring(1, 1)), &H0, Asc(data.Substring(3, 1)), &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0}
                    AESkey.IV = New Byte() {57, 57, 48, 57, 57, 50, 51, 50, 49, 50, 53, 54, 55, 55, 56, 48}
                Case 2
                    AESkey.Key = New Byte() {Asc(data.Substring(0, 1)), Asc(data.Substring(1, 1)), &H0, Asc(data.Substring(3, 1)), &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0, &H0}
                    AESkey.IV = New Byte() {50, 50, 50, 51, 57, 55, 51, 50, 49, 49, 56, 57, 48, 48, 54, 53}
            End Select
            ' Pads short input with its own first five characters, so that 10 characters become
            ' 15. Input of 15 or more characters gets a trailing null character instead.
            If data.Length < 15 Then
                str = data & data.Substring(0, 5)
            Else
                str = data & ControlChars.NullChar
            End If

            ' Only the first 16 bytes, which form the first cipher block, are turned into hex. The
            ' result is always 32 characters. Default Aes padding guarantees at least 16 output
            ' bytes.
            Dim enc As Byte() = EncryptStringToBytes_Aes(str, AESkey.Key, AESkey.IV)
            str = ""
            For i = 0 To 15
                str = str & enc(i).ToString("X2")
            Next
            Return str
        End Using
    End Function

    Public Function EncryptStringToBytes_Aes(ByVal plainText As String, ByVal Key() As Byte, ByVal IV() As Byte) As Byte()
        ' Check arguments. 
        If plainText Is Nothing OrElse plainText.Length <= 0 Then Throw New ArgumentNullException("plainText")
        If Key Is Nothing OrElse Key.Length <= 0 Then Throw New ArgumentNullException("Key")
        If IV Is Nothing OrElse IV.Length <= 0 Then Throw New ArgumentNullException("Key")

        Dim encrypted() As Byte
        ' Create an Aes object  with the specified key and IV. 
        Using aesAlg As Security.Cryptography.Aes = Security.Cryptography.Aes.Create()
            aesAlg.Key = Key
            aesAlg.IV = IV
            ' Create an encrytor to perform the stream transform.
            Dim encryptor As Security.Cryptography.ICryptoTransform = aesAlg.CreateEncryptor(aesAlg.Key, aesAlg.IV)
            ' Create the streams used for encryption.  
            Using msEncrypt As New IO.MemoryStream()
                Using csEncrypt As New Security.Cryptography.CryptoStream(msEncrypt, encryptor, Security.Cryptography.CryptoStreamMode.Write)
                    ' The StreamWriter writes UTF-8. Disposing it flushes and finishes the
                    ' CryptoStream, so the final padded block is in the MemoryStream before
                    ' ToArray reads it.
                    Using swEncrypt As New IO.StreamWriter(csEncrypt)
                        ' Write all data to the stream.
                        swEncrypt.Write(plainText)
                    End Using
                    ' MemoryStream.ToArray still returns the contents even after the stream has
                    ' been closed by the disposed writer.
                    encrypted = msEncrypt.ToArray
                End Using
            End Using
        End Using
        ' Return the encrypted bytes from the memory stream.  
        Return encrypted
    End Function
End Class
