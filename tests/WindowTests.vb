''' <summary>
''' Tests locking, minimizing, the tray icon and Exit on a workspace saved under a password, since a
''' lock without one does nothing. MainWithFile saves a one-secret workspace to a file and answers
''' the password prompt that SaveFileAs shows. Each later unlock is answered by AnswerPassword,
''' queued before the click that opens the unlock dialog. WaitFor polls wherever the window manager
''' applies a state, location or visibility change late.
''' </summary>
Public Class WindowTests

    ' The main window with a secret saved to a file under this password.
    Private Function MainWithFile(ByVal sFile As String, ByVal sPassword As String) As frmMain
        Dim aMain As frmMain = StartMain()
        aMain.Workspace.Add("a", NewSecret("a", 20))
        ' SaveFileAs asks for the password in a dialog, so the answer is queued before the call.
        AnswerPassword(sPassword)
        aMain.SaveFileAs(sFile)
        Return aMain
    End Function

    <Fact>
    Public Sub LockedUntilTheRightPassword()
        Dim aMain As frmMain = MainWithFile(TempFile("lock.sct"), "secret")
        ' MinimizeOnLock is off, so the window stays up and only the emptied list and the disabled
        ' Export show the lock.
        g_AppOptions.MinimizeOnLock = False
        aMain.mnuFileLock.PerformClick()
        Assert.Equal(0, aMain.lvSecrets.Items.Count)
        Assert.False(aMain.mnuFileExport.Enabled)

        ' A wrong password brings a box titled Unlock and leaves the list empty.
        AnswerPassword("guess")
        Dim aTitle As Func(Of String) = AnswerMessage("OK")
        aMain.mnuFileLock.PerformClick()
        Assert.Equal("Unlock", aTitle())
        Assert.Equal(0, aMain.lvSecrets.Items.Count)

        AnswerPassword("secret")
        aMain.mnuFileLock.PerformClick()
        Assert.Equal(1, aMain.lvSecrets.Items.Count)
        Assert.True(aMain.mnuFileExport.Enabled)
        aMain.Dispose()
    End Sub

    <Fact>
    Public Sub MinimizingLocksAndEscapeMinimizes()
        Dim aMain As frmMain = MainWithFile(TempFile("minimize.sct"), "secret")
        ' EscapeKeypressAction 1 makes Escape minimize. OnKeyDown is protected, so reflection
        ' raises it, and the minimized window must also be locked.
        g_AppOptions.EscapeKeypressAction = 1
        GetType(Control).GetMethod("OnKeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
            .Invoke(aMain, New Object() {New KeyEventArgs(Keys.Escape)})
        WaitFor(Function() aMain.WindowState = FormWindowState.Minimized)
        Assert.Equal(FormWindowState.Minimized, aMain.WindowState)
        Assert.Equal(0, aMain.lvSecrets.Items.Count)
        Assert.True(aMain.mnuFileLock.Checked)
        aMain.Dispose()
    End Sub

    <Fact>
    Public Sub TheTrayIconStandsInForTheMinimizedWindow()
        Dim aMain As frmMain = MainWithFile(TempFile("tray.sct"), "secret")
        ' With the tray option on, minimizing hides the window and shows the tray icon. A double
        ' click on the icon asks for the password, then restores the window and hides the icon.
        ' The loop runs twice, so the second restore must ask again.
        g_AppOptions.MinimizeToSystemTray = True
        ' Each restore from the tray asks for the password, every time.
        For i As Integer = 1 To 2
            aMain.WindowState = FormWindowState.Minimized
            WaitFor(Function() Not aMain.Visible)
            Assert.True(aMain.niMain.Visible)
            Assert.Equal(0, aMain.lvSecrets.Items.Count)
            AnswerPassword("secret")
            GetType(NotifyIcon).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
                .Invoke(aMain.niMain, New Object() {EventArgs.Empty})
            WaitFor(Function() aMain.lvSecrets.Items.Count = 1)
            Assert.True(aMain.Visible)
            Assert.False(aMain.niMain.Visible)
            Assert.Equal(1, aMain.lvSecrets.Items.Count)
        Next
        aMain.Dispose()
    End Sub

    <Fact>
    Public Sub ExitSavesAChangedWorkspaceAndThePlace()
        Dim sFile As String = TempFile("exit.sct")
        Dim aMain As frmMain = MainWithFile(sFile, "secret")
        ' No confirmation is asked on exit. The new secret changes the workspace, so Exit must
        ' save it, as decrypting the file with the password shows.
        g_AppOptions.ConfirmProgramExit = False
        AnswerSecretName("added")
        aMain.mnuSecretNew.PerformClick()
        ' This place and size must be kept on exit and come back for the next window.
        aMain.Location = New Point(140, 90)
        aMain.Size = New Size(500, 400)
        aMain.mnuFileExit.PerformClick()
        ' A window that is either disposed or hidden counts as closed.
        Assert.True(aMain.IsDisposed Or Not aMain.Visible)
        Assert.Contains("<secretname>added</secretname>", DecryptString(File.ReadAllText(sFile), "secret"))

        ' Started with -boot, the next window is minimized and comes back at the kept place.
        g_BootLoading = True
        Dim aNext As New frmMain
        aNext.Show()
        WaitFor(Function() aNext.WindowState = FormWindowState.Minimized)
        g_BootLoading = False
        Assert.Equal(FormWindowState.Minimized, aNext.WindowState)
        aNext.WindowState = FormWindowState.Normal
        WaitFor(Function() aNext.Location = New Point(140, 90))
        Assert.Equal(New Point(140, 90), aNext.Location)
        Assert.Equal(New Size(500, 400), aNext.Size)
        aNext.Dispose()
    End Sub

End Class
