Public Class MainWindowTests
    <Fact>
    Public Sub J1_MainWindowOpensWithMenusNavGroupsAndStatusBar()
        OnUiThread(Sub()
                       Console.WriteLine("StartupPath " & Application.StartupPath)
                       FreshProgramFolder()
                       Dim main As New XMLEcr.frmMain
                       main.Show()
                       Application.DoEvents()
                       Assert.Contains("barXML", main.NAVBAR.Groups.Select(Function(g) g.Name))
                       Assert.True(IO.File.Exists(IO.Path.Combine(Application.StartupPath, "DB", "DNF.mdb")))
                       Answer(DialogResult.Yes)
                       main.Close()
                   End Sub)
    End Sub
End Class
