Imports System.IO
Imports System.Threading

''' <summary>
''' What the tests share: one STA thread for all forms, the program folder made fresh, and
''' answers for the modal boxes the program shows.
''' </summary>
Public Module TestSupport
    ''' <summary>The texts of the boxes answered since the last Answer call, oldest first.</summary>
    Public ReadOnly Shown As New List(Of String)
    Private ReadOnly Pending As New Queue(Of DialogResult)

    ''' <summary>
    ''' Posts to the thread that made it. Mono's own WinForms context posts to the thread that first
    ''' made a control, so a BackgroundWorker's reports and completion never came to a later test.
    ''' </summary>
    Private Class ThisThreadContext
        Inherits SynchronizationContext
        Private ReadOnly marshal As New Control

        Sub New()
            marshal.CreateControl()
        End Sub

        Public Overrides Sub Post(d As SendOrPostCallback, state As Object)
            marshal.BeginInvoke(d, state)
        End Sub

        Public Overrides Sub Send(d As SendOrPostCallback, state As Object)
            marshal.Invoke(d, state)
        End Sub

        Public Overrides Function CreateCopy() As SynchronizationContext
            Return Me
        End Function
    End Class

    ''' <summary>Runs the body on an STA thread, as the program's own UI thread is.</summary>
    Public Sub OnUiThread(body As Action)
        Dim failure As Exception = Nothing
        Dim t As New Thread(Sub()
                                Try
                                    WindowsFormsSynchronizationContext.AutoInstall = False
                                    SynchronizationContext.SetSynchronizationContext(New ThisThreadContext())
                                    Dim timer As New System.Windows.Forms.Timer With {.Interval = 50}
                                    AddHandler timer.Tick, AddressOf CloseModal
                                    timer.Start()
                                    Answer()
                                    Drive = Nothing
                                    body()
                                Catch ex As Exception
                                    failure = ex
                                End Try
                            End Sub)
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        If Not t.Join(TimeSpan.FromMinutes(2)) Then Throw New TimeoutException("UI thread did not finish")
        If failure IsNot Nothing Then Throw New Exception(failure.ToString(), failure)
    End Sub

    ''' <summary>
    ''' Each modal box or dialog opened from now on is closed with the next of these results; its
    ''' text (and that of its labels) is recorded in Shown.
    ''' </summary>
    Public Sub Answer(ParamArray results As DialogResult())
        Shown.Clear()
        Pending.Clear()
        For Each r In results
            Pending.Enqueue(r)
        Next
    End Sub

    Private ReadOnly Closing As New HashSet(Of Form)

    ''' <summary>The path typed into the next file dialog, whose Open button is then pressed.</summary>
    Public FileToChoose As String
    ''' <summary>A modal form this returns True for is left open, for the test to drive and close.</summary>
    Public Drive As Func(Of Form, Boolean)

    ''' <summary>A box that no answer was queued for is closed with Cancel, so no test hangs.</summary>
    Private Sub CloseModal(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Modal OrElse Not f.Visible OrElse Closing.Contains(f) Then Continue For
            Closing.Add(f)
            ' A closed dialog may be shown again (default instances, reused file dialogs), even
            ' before the next tick: it is answered again then.
            AddHandler f.VisibleChanged, Sub() If Not f.Visible Then Closing.Remove(f)
            If Drive IsNot Nothing AndAlso Drive(f) Then Continue For
            Shown.Add(String.Join(" ", {f.Text}.Concat(AllText(f))))
            ' Mono's file dialogs take OK only from their Open/Save button; a name to choose is typed in first.
            Dim accept = If(TryCast(f.AcceptButton, Button), AllControls(f).OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Save" OrElse b.Text.Replace("&", "") = "Open"))
            Dim isFileDialog = f.GetType().Name = "DialogForm" AndAlso accept IsNot Nothing
            ' Pressed after this tick: Mono fires no timer again while its tick runs, so a box the
            ' button opens (overwrite, file not found) would never be answered.
            Dim press As Action = Sub() f.BeginInvoke(New Action(AddressOf accept.PerformClick))
            If isFileDialog AndAlso FileToChoose IsNot Nothing Then
                For Each c In f.Controls.OfType(Of ComboBox).Where(Function(x) x.DropDownStyle = ComboBoxStyle.DropDown)
                    c.Text = FileToChoose
                Next
                FileToChoose = Nothing
                press()
                Continue For
            End If
            Dim result = If(Pending.Count > 0, Pending.Dequeue(), DialogResult.Cancel)
            If isFileDialog AndAlso result = DialogResult.OK Then
                press()
            Else
                f.DialogResult = result
            End If
        Next
    End Sub

    Private Function AllControls(c As Control) As IEnumerable(Of Control)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x}.Concat(AllControls(x)))
    End Function

    Private Function AllText(c As Control) As IEnumerable(Of String)
        Return c.Controls.Cast(Of Control).SelectMany(Function(x) {x.Text}.Concat(AllText(x)))
    End Function

    ''' <summary>
    ''' The program's folder (Application.StartupPath, the test host's folder under Mono) as a new
    ''' user has it: the device XML pending, the template database, no device databases.
    ''' </summary>
    Public Function FreshProgramFolder() As String
        Dim dir = Application.StartupPath
        ' The Jet connection string's |DataDirectory| is the program's folder, as when it runs.
        AppDomain.CurrentDomain.SetData("DataDirectory", dir)
        For Each sub_ In {"DB", "Modules"}
            If Directory.Exists(Path.Combine(dir, sub_)) Then Directory.Delete(Path.Combine(dir, sub_), True)
        Next
        Directory.CreateDirectory(Path.Combine(dir, "XML"))
        For Each f In Directory.GetFiles(Path.Combine(dir, "XML"))
            File.Delete(f)
        Next
        Dim source = AppDomain.CurrentDomain.BaseDirectory
        For Each f In Directory.GetFiles(Path.Combine(source, "XML"), "_*.xml")
            File.Copy(f, Path.Combine(dir, "XML", Path.GetFileName(f)), True)
        Next
        File.Copy(Path.Combine(source, "DB.mdb"), Path.Combine(dir, "DB.mdb"), True)
        XMLEcr.My.MySettings.Default.Reset()
        ' Mono's Reset keeps what a run before saved, so each setting is given its default too.
        For Each p As Configuration.SettingsProperty In XMLEcr.My.MySettings.Default.Properties
            XMLEcr.My.MySettings.Default(p.Name) = New Configuration.SettingsPropertyValue(p).PropertyValue
        Next
        Return dir
    End Function
End Module

''' <summary>The program's main window, made and shown as the program makes it (its default instance).</summary>
Public Module Program
    Public Function StartMain() As XMLEcr.frmMain
        ' Saved as a user's earlier session leaves them: a first start's Upgrade() reloads the saved ones.
        XMLEcr.My.MySettings.Default.Save()
        Dim main = XMLEcr.My.MyProject.Forms.frmMain
        main.Show()
        Application.DoEvents()
        Return main
    End Function

    ''' <summary>Closes the main window, answering Yes to its exit question.</summary>
    Public Sub CloseMain(main As XMLEcr.frmMain)
        Answer(DialogResult.Yes)
        main.Close()
        Application.DoEvents()
    End Sub

    ''' <summary>The repository's folder, found above the tests' output folder.</summary>
    Public Function RepoRoot() As String
        Dim d As New IO.DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        While Not IO.Directory.Exists(IO.Path.Combine(d.FullName, "stubs"))
            d = d.Parent
        End While
        Return d.FullName
    End Function
End Module

''' <summary>The register stand-in (stubs/ecr) run as its own process for one test.</summary>
Public Class RegisterStandIn
    Implements IDisposable
    Private ReadOnly proc As Process

    Public Sub New(ParamArray args As String())
        ' A register left running would answer in this one's place.
        Try
            Using c As New Net.Sockets.TcpClient("127.0.0.1", 9101)
            End Using
            Throw New InvalidOperationException("Another register stand-in is listening on 127.0.0.1:9101")
        Catch ex As Net.Sockets.SocketException
        End Try
        Dim exe = IO.Directory.GetFiles(IO.Path.Combine(RepoRoot(), "stubs", "ecr", "bin"), "ecr.exe", IO.SearchOption.AllDirectories).First()
        proc = Process.Start(New ProcessStartInfo("mono", """" & exe & """ --quiet " & String.Join(" ", args)) With {.UseShellExecute = False})
        Dim until = Date.Now.AddSeconds(20)
        Do
            Try
                Using c As New Net.Sockets.TcpClient("127.0.0.1", 9101)
                End Using
                Exit Do
            Catch ex As Net.Sockets.SocketException
                If Date.Now > until Then Throw
                Threading.Thread.Sleep(100)
            End Try
        Loop
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        If Not proc.HasExited Then proc.Kill()
        proc.WaitForExit()
    End Sub
End Class
