''' <summary>
''' Drives the main window's secret commands through their menu items and toolbar buttons: new,
''' edit, delete, the two copies, auto-complete, and the generator and sequence editor opened from
''' the secret dialog. MainWith builds a fresh window holding the named secrets with the first row
''' selected, so commands that act on the selection have a target. Names reads the rows back sorted.
''' Each dialog is answered by a handler queued before the click that opens it. Values read inside a
''' handler are kept in locals and asserted only after the click returns.
''' </summary>
Public Class SecretTests

    ' The main window with these secrets, the first row selected.
    Private Function MainWith(ByVal ParamArray sNames() As String) As frmMain
        Dim aMain As frmMain = StartMain()
        Dim aSecrets As New Secrets
        For Each sName As String In sNames
            aSecrets.Add(sName, NewSecret(sName, 20))
        Next
        aMain.Workspace = aSecrets
        ' With no names, nothing is selected, and that is why Edit starts disabled in the first
        ' test.
        If sNames.Length > 0 Then aMain.lvSecrets.Items(0).Selected = True
        Return aMain
    End Function

    Private Function Names(ByVal aMain As frmMain) As String()
        ' Sorted by text, so the assertions hold whatever order the list view shows.
        Return aMain.lvSecrets.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).OrderBy(Function(s) s).ToArray
    End Function

    <Fact>
    Public Sub NewSecretJoinsTheListOnceAndOnlyOnOK()
        Dim aMain As frmMain = MainWith()
        Assert.False(aMain.tsbEdit.Enabled)
        AnswerSecretName("mail")
        aMain.mnuSecretNew.PerformClick()
        Assert.Equal({"mail"}, Names(aMain))

        ' Here the second dialog gets a name already in use. OK must leave it open with the
        ' uniqueness error on the name box, which is read before Cancel closes the dialog.
        Dim sError As String = Nothing
        Answer(Of frmSecret)(Sub(f)
                                 f.tbSecretName.Text = "mail"
                                 f.btnOK.PerformClick()
                                 sError = f.epSecret.GetError(f.tbSecretName)
                                 f.btnCancel.PerformClick()
                             End Sub)
        aMain.tsbNew.PerformClick()
        Assert.Equal("Secret Name is already in used. It must be unique.", sError)
        ' Closing the dialog by its close box with a new name typed must add nothing, so only
        ' "mail" stays.
        Answer(Of frmSecret)(Sub(f)
                                 f.tbSecretName.Text = "closed"
                                 f.Close()
                             End Sub)
        aMain.tsbNew.PerformClick()
        Assert.Equal({"mail"}, Names(aMain))
        aMain.Dispose()
    End Sub

    <Fact>
    Public Sub EditRenamesAndCancelOrCloseKeeps()
        Dim aMain As frmMain = MainWith("old", "other")
        ' Edit renames the selected secret, and the count stays at two, so the old name is not
        ' left behind as a third entry.
        AnswerSecretName("new")
        aMain.mnuSecretEdit.PerformClick()
        Assert.Equal({"new", "other"}, Names(aMain))
        Assert.Equal(2, aMain.Workspace.Count)

        ' The first row is selected again before each edit, so every dialog opens on a secret.
        aMain.lvSecrets.Items(0).Selected = True
        Answer(Of frmSecret)(Sub(f) f.btnCancel.PerformClick())
        aMain.tsbEdit.PerformClick()
        aMain.lvSecrets.Items(0).Selected = True
        Answer(Of frmSecret)(Sub(f) f.Close())
        aMain.tsbEdit.PerformClick()
        aMain.lvSecrets.Items(0).Selected = True
        ' Typing a name, pressing the auto-complete button and then cancelling must leave no
        ' auto-complete run window open and rename nothing.
        Answer(Of frmSecret)(Sub(f)
                                 f.tbSecretName.Text = "typed"
                                 f.btnGoWithAutoComplete.PerformClick()
                                 f.btnCancel.PerformClick()
                             End Sub)
        aMain.tsbEdit.PerformClick()
        Assert.Empty(Application.OpenForms.OfType(Of frmAutoCompleteRun))
        Assert.Equal({"new", "other"}, Names(aMain))
        Assert.Equal(2, aMain.Workspace.Count)
        aMain.Dispose()
    End Sub

    <Fact>
    Public Sub DeleteAsksFirst()
        Dim aMain As frmMain = MainWith("a")
        ' No keeps the secret; Yes, reached through the toolbar button, removes it.
        AnswerMessage("No")
        aMain.mnuSecretDelete.PerformClick()
        Assert.Equal({"a"}, Names(aMain))
        AnswerMessage("Yes")
        aMain.tsbDelete.PerformClick()
        Assert.Empty(Names(aMain))
        aMain.Dispose()
    End Sub

    <Fact>
    Public Sub CopiesGoToTheClipboardAndTheStatusBar()
        Dim aMain As frmMain = MainWith("a")
        ' NewSecret sets the password to the name plus "-pass", so secret "a" copies "a-pass". The
        ' status bar then says a password is on the clipboard.
        aMain.mnuSecretCopyPassword.PerformClick()
        Assert.Equal("a-pass", Clipboard.GetText())
        Assert.Equal("The clipboard contains password information.", aMain.tsslMessage.Text)

        ' DoubleClickAction 2 makes a double click copy the user name. OnDoubleClick is protected,
        ' so reflection raises it on the list view.
        g_AppOptions.DoubleClickAction = 2
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance) _
            .Invoke(aMain.lvSecrets, New Object() {EventArgs.Empty})
        Assert.Equal("a-user", Clipboard.GetText())
        Assert.Equal("The clipboard contains username information.", aMain.tsslMessage.Text)
        aMain.Dispose()
    End Sub

    <Fact>
    Public Sub ClipboardIsClearedAfterTheSecondsSet()
        Dim aMain As frmMain = MainWith("a")
        g_AppOptions.ClearClipboardAfterSec = True
        ' One second is set, and WaitFor pumps messages so the clearing timer can tick. The
        ' clipboard and the status text are polled one after the other, as each may change on its
        ' own tick.
        g_AppOptions.ClearClipboardSeconds = 1
        aMain.tsbCopyPassword.PerformClick()
        Assert.Equal("a-pass", Clipboard.GetText())
        WaitFor(Function() Clipboard.GetText() = "")
        WaitFor(Function() aMain.tsslMessage.Text.StartsWith("The clipboard does not"))
        Assert.Equal("", Clipboard.GetText())
        Assert.Equal("The clipboard does not contain any sensitive data.", aMain.tsslMessage.Text)
        aMain.Dispose()
    End Sub

    <Fact>
    Public Sub AutoCompleteReportsItsProgress()
        Dim aMain As frmMain = MainWith("a")
        Dim oSecret As Secret = aMain.Workspace("a")
        ' A sequence of two steps gives a start count of 2. Each step raises Next with its label,
        ' which shows the user name step as "<Username>". The figure appended to each label is the
        ' number of open run windows, so "1" shows the window is up during every step.
        oSecret.AutoCompleteSequence = "<tab><username>"
        Dim iCount As Integer = -1
        Dim colSteps As New List(Of String)
        AddHandler oSecret.AutoComplete_StartCount, Sub() iCount = oSecret.AutoComplete_Count
        AddHandler oSecret.AutoComplete_Next, Sub() colSteps.Add(oSecret.AutoComplete_NextStep & " " & _
                                                                 Application.OpenForms.OfType(Of frmAutoCompleteRun).Count)
        aMain.mnuSecretAutoComplete.PerformClick()
        Assert.Equal(2, iCount)
        Assert.Equal({"Sending <tab> 1", "Sending <Username> 1"}, colSteps)
        ' Closed, not hidden or only disposed: on Mono either keeps the keyboard from the main window.
        Assert.Empty(Application.OpenForms.OfType(Of frmAutoCompleteRun))
        ' The main window must hold the focus again once the run window has closed.
        Assert.True(aMain.ContainsFocus)
        aMain.Dispose()
    End Sub

    <Fact>
    Public Sub GeneratorAndSequenceEditorHandBackTheirResults()
        Dim aMain As frmMain = MainWith()
        Dim sError As String = Nothing
        Dim sNoPassword As String = Nothing
        Dim sPassword As String = Nothing
        Dim sSequence As String = Nothing
        Answer(Of frmSecret)(
            Sub(f)
                ' The generator opens from inside the secret dialog, so its answer is queued
                ' within the secret dialog's handler, before that dialog's Generate button is
                ' clicked.
                Answer(Of frmGeneratePassword)(
                    Sub(g)
                        ' With every option unchecked, Generate must leave the password empty and
                        ' set the error on the password box while the dialog stays open.
                        For Each cb As CheckBox In {g.cbCanContainCharacters, g.cbCanContainDigits, g.cbCanContainSymbols, g.cbCanContainSpaces, g.cbMustStartWithACharacter}
                            cb.Checked = False
                        Next
                        g.tbPassword.Text = ""
                        g.btnGenerate.PerformClick()
                        sError = g.epGeneratePassword.GetError(g.tbPassword)
                        sNoPassword = g.tbPassword.Text
                        ' Only digits are allowed and the length is 12, so the password handed
                        ' back to the secret dialog must be exactly twelve digits.
                        g.cbCanContainDigits.Checked = True
                        g.nudMustContainCharacters.Text = "12"
                        g.btnGenerate.PerformClick()
                        g.btnOK.PerformClick()
                    End Sub)
                f.btnGenerate.PerformClick()
                sPassword = f.tbPassword.Text
                Answer(Of frmAutoCompleteSequence)(
                    Sub(q)
                        q.tbActions.Text = "<tab><enter>"
                        ' The caret at 5 sits just after "<tab>". Action 4 with parameter 3 is
                        ' inserted there, giving "<tab><wait=3><enter>" in the secret dialog's
                        ' sequence box.
                        q.tbActions.Select(5, 0)
                        q.cbActions.SelectedIndex = 4
                        q.tbParameter.Text = "3"
                        q.btnAddAction.PerformClick()
                        q.btnOK.PerformClick()
                    End Sub)
                f.btnSetAutoCompleteSequence.PerformClick()
                sSequence = f.tbAutoCompleteSequence.Text
                ' Cancel at the end means the test adds no secret to the workspace.
                f.btnCancel.PerformClick()
            End Sub)
        aMain.mnuSecretNew.PerformClick()
        Assert.Equal("You must select one option to be able to generate a password.", sError)
        Assert.Equal("", sNoPassword)
        Assert.Matches("^[0-9]{12}$", sPassword)
        Assert.Equal("<tab><wait=3><enter>", sSequence)
        aMain.Dispose()
    End Sub

End Class
