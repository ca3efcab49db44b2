Public Class FormTests
    <Fact>
    Public Sub WindowStateIsStoredOnClosingAndRestoredOnLoad()
        ' Once shown, Mono reads the state back from X, where no window manager keeps it: the
        ' state is read when Load has set it, and the closings are of windows made but not shown.
        For Each stored In {False, True}
            photopage.My.Settings.maximized = stored
            Using main As New photopage.frmMain()
                Dim opened As FormWindowState
                AddHandler main.Load, Sub() opened = main.WindowState
                main.Show()
                Assert.Equal(If(stored, FormWindowState.Maximized, FormWindowState.Normal), opened)
            End Using
        Next
        ' Minimized leaves the setting as the closing before it stored it.
        Dim closings = {FormWindowState.Normal, FormWindowState.Minimized, FormWindowState.Maximized, FormWindowState.Minimized}
        Dim expected = {False, False, True, True}
        For i = 0 To closings.Length - 1
            Using main As New photopage.frmMain()
                Dim window = main.Handle
                main.WindowState = closings(i)
                main.Close()
            End Using
            Assert.Equal(expected(i), photopage.My.Settings.maximized)
        Next
    End Sub

    <Fact>
    Public Sub HelpInfoShowsTheVersionAndClosesWithOK()
        Using main As New photopage.frmMain()
            main.Show()
            Dim version As String = Nothing
            Dim shown = Answer(main, AddressOf main.mnuHelpInfo.PerformClick,
                               seen:=Sub(about) version = CType(about, photopage.dlgAbout).lblVersion.Text)
            Assert.Equal("Version " & photopage.My.Application.Info.Version.ToString, version)
            Assert.Equal(1, shown.Count)
            Assert.False(photopage.My.Forms.dlgAbout.Visible)
        End Using
    End Sub
End Class
