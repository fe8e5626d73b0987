''' <summary>
''' Checks rules that reach beyond one dialog: the string cipher, the recent-files list, locking a
''' workspace with no password, and what the close box and Exit do. Each test starts from fresh
''' options through NewOptions or StartMain and drives the window by clicking its menu items. Any
''' dialog a click opens is answered by a handler queued before the click, because the modal dialog
''' keeps the click from returning until it closes.
''' </summary>
Public Class RulesTests

    <Fact>
    Public Sub CipherSaltsEachSaveAndRefusesAnotherPassword()
        Dim sFirst As String = EncryptString("<secretcaretaker />", "pass phrase")
        Dim sSecond As String = EncryptString("<secretcaretaker />", "pass phrase")
        ' The same text encrypted twice under one password must give two different strings, and
        ' the later one must still decrypt. A password that differs only in the case of one letter
        ' must throw rather than return text.
        Assert.NotEqual(sFirst, sSecond)
        Assert.Equal("<secretcaretaker />", DecryptString(sSecond, "pass phrase"))
        Assert.ThrowsAny(Of Exception)(Function() DecryptString(sFirst, "pass phrasE"))
    End Sub

    <Fact>
    Public Sub RecentFilesKeepTheFiveNewestOnceEach()
        NewOptions()
        Dim aMRU As New MRUCollection
        Dim i As Integer
        For i = 1 To 7
            aMRU.Add("/Data/File" & i & ".sct")
        Next
        ' The list keeps five paths, newest first, and paths come back lower-cased. After files 1
        ' to 7 it holds 7, 6, 5, 4, 3. Re-adding file 5 in other capitals moves it to the front
        ' rather than adding it twice, giving 5, 7, 6, 4, 3.
        aMRU.Add("/data/FILE5.sct")
        aMRU.Save(Application.ProductName)
        ' A new collection loads the list, so the order checked is the one read back from the
        ' settings store.
        aMRU = New MRUCollection
        aMRU.Load(Application.ProductName)
        Assert.Equal({"/data/file5.sct", "/data/file7.sct", "/data/file6.sct", "/data/file4.sct", "/data/file3.sct"},
                     Enumerable.Range(0, aMRU.Count).Select(Function(n) aMRU(n)).ToArray)
    End Sub

    <Fact>
    Public Sub AWorkspaceWithNoPasswordDoesNotLock()
        Dim aMain As frmMain = StartMain()
        aMain.Workspace.Add("a", NewSecret("a", 20))
        aMain.FillList()
        ' A workspace with no file password stays open on Lock: the row stays shown and the item
        ' stays unchecked.
        aMain.mnuFileLock.PerformClick()
        Assert.Equal(1, aMain.lvSecrets.Items.Count)
        Assert.False(aMain.mnuFileLock.Checked)
        aMain.Dispose()
    End Sub

    <Fact>
    Public Sub CloseBoxMinimizesAndACancelledSaveKeepsTheWindow()
        Dim aMain As frmMain = StartMain()
        g_AppOptions.OnCloseMinimize = True
        aMain.Close()
        ' The close box only minimizes, and the state change can come back from the window manager
        ' late, so it is polled.
        WaitFor(Function() aMain.WindowState = FormWindowState.Minimized)
        Assert.Equal(FormWindowState.Minimized, aMain.WindowState)
        aMain.WindowState = FormWindowState.Normal

        g_AppOptions.ConfirmProgramExit = False
        g_AppOptions.AutoSaveWhenExit = False
        AnswerSecretName("unsaved")
        aMain.mnuSecretNew.PerformClick()
        ' Exit with an unsaved new secret and auto-save off shows a box titled with the product
        ' name; Cancel there must leave the window open and shown.
        Dim aTitle As Func(Of String) = AnswerMessage("Cancel")
        aMain.mnuFileExit.PerformClick()
        Assert.Equal(Application.ProductName, aTitle())
        Assert.False(aMain.IsDisposed)
        Assert.True(aMain.Visible)
        aMain.Dispose()
    End Sub

End Class
