''' <summary>
''' Set-up shared by the tests: a settings store as on a first run, options loaded as Sub Main
''' loads them, the main window, and answers for the dialogs that a command opens.
''' </summary>
Friend Module TestSupport

    Friend Const SettingsKey As String = "Software\VB and VBA Program Settings\Bravetro Secret Caretaker"

    ' Options as on a first run, loaded as Sub Main loads them. Mono's store lacks the Run key
    ' that Windows always has, so it is made first.
    Friend Sub NewOptions()
        For Each aTimer As Timer In m_Answers
            aTimer.Dispose()
        Next
        m_Answers.Clear()
        Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Run").Close()
        ' Emptied value by value: Mono's store can fail to delete a key that is not yet on disk.
        Dim aSettings As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey(SettingsKey)
        For Each sSection As String In aSettings.GetSubKeyNames
            Dim aSection As Microsoft.Win32.RegistryKey = aSettings.OpenSubKey(sSection, True)
            For Each sValue As String In aSection.GetValueNames
                aSection.DeleteValue(sValue)
            Next
        Next
        Clipboard.SetDataObject("", True)
        SetLastMessage("")
        g_AppOptions = New cOptions
    End Sub

    ' The window that Sub Main runs, shown.
    Friend Function StartMain() As frmMain
        NewOptions()
        Dim aMain As New frmMain
        aMain.Show()
        Application.DoEvents()
        Return aMain
    End Function

    Friend Function NewSecret(ByVal sName As String, ByVal iDaysLeft As Integer) As Secret
        Dim oSecret As New Secret
        oSecret.SecretName = sName
        oSecret.UserName = sName & "-user"
        oSecret.Password = sName & "-pass"
        oSecret.URL = ""
        oSecret.NeverExpires = False
        oSecret.DaysToLive = 30
        oSecret.StartDate = Now.AddDays(iDaysLeft - 30)
        Return oSecret
    End Function

    Private m_Answers As New List(Of Timer)

    ' Answers the next dialog of type T that opens: a timer of this thread finds it while the
    ' dialog runs its own message loop.
    Friend Sub Answer(Of T As Form)(ByVal aAnswer As Action(Of T))
        AnswerWhere(Function(f) TypeOf f Is T, Sub(f) aAnswer(CType(f, T)))
    End Sub

    ' Clicks this button in the next message box; the function returned tells the box's title.
    Friend Function AnswerMessage(ByVal sButton As String) As Func(Of String)
        Dim sTitle As String = Nothing
        AnswerWhere(Function(f) f.GetType.Name = "MessageBoxForm",
                    Sub(f)
                        sTitle = f.Text
                        f.Controls.OfType(Of Button).First(Function(b) b.Text = sButton).PerformClick()
                    End Sub)
        Return Function() sTitle
    End Function

    ' Types the file name into the next file dialog and confirms it.
    Friend Sub AnswerFileDialog(ByVal sFileName As String)
        AnswerWhere(Function(f) f.GetType.Name = "DialogForm",
                    Sub(f)
                        f.Controls.OfType(Of ComboBox).First(Function(c) c.Text = "").Text = sFileName
                        f.Controls.OfType(Of Button).First(Function(b) b.Text = "Save").PerformClick()
                    End Sub)
    End Sub

    ' Types the text into the next input box and confirms it, once the next answer is set.
    Friend Sub AnswerInput(ByVal sText As String, ByVal aNext As Action)
        AnswerWhere(Function(f) f.Controls.OfType(Of TextBox).Any AndAlso f.Controls.OfType(Of Button).Any(Function(b) b.Text = "OK"),
                    Sub(f)
                        f.Controls.OfType(Of TextBox).First.Text = sText
                        aNext()
                        f.Controls.OfType(Of Button).First(Function(b) b.Text = "OK").PerformClick()
                    End Sub)
    End Sub

    ' Names the secret in the next secret dialog and confirms it.
    Friend Sub AnswerSecretName(ByVal sName As String)
        Answer(Of frmSecret)(Sub(f)
                                 f.tbSecretName.Text = sName
                                 f.btnOK.PerformClick()
                             End Sub)
    End Sub

    ' Answers the unlock dialog with this password.
    Friend Sub AnswerPassword(ByVal sPassword As String)
        Answer(Of frmUnlock)(Sub(f)
                                 f.tbPassword.Text = sPassword
                                 f.btnOK.PerformClick()
                             End Sub)
    End Sub

    Private Sub AnswerWhere(ByVal aFits As Func(Of Form, Boolean), ByVal aAnswer As Action(Of Form))
        Dim aTimer As New Timer
        aTimer.Interval = 50
        AddHandler aTimer.Tick, Sub()
                                    Dim aForm As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Visible AndAlso aFits(f))
                                    If aForm Is Nothing Then Return
                                    aTimer.Stop()
                                    m_Answers.Remove(aTimer)
                                    aAnswer(aForm)
                                End Sub
        m_Answers.Add(aTimer)
        aTimer.Start()
    End Sub

    ' A file in a folder of this run's own, whose name has capitals, as ~/Documents has.
    Private ReadOnly m_TempFolder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath, "SecretCaretaker-" & Diagnostics.Process.GetCurrentProcess.Id)).FullName

    Friend Function TempFile(ByVal sName As String) As String
        Dim sFile As String = Path.Combine(m_TempFolder, sName)
        File.Delete(sFile)
        Return sFile
    End Function

    ' Pumps messages, so timers, other threads and the window manager can act, until the
    ' condition holds or ten seconds have passed.
    Friend Sub WaitFor(ByVal aCondition As Func(Of Boolean))
        Dim dtEnd As Date = Now.AddSeconds(10)
        Do Until aCondition() Or Now > dtEnd
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

End Module
