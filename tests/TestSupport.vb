''' <summary>
''' Set-up shared by the tests: a settings store as on a first run, options loaded as Sub Main
''' loads them, the main window, and answers for the dialogs that a command opens.
''' </summary>
Friend Module TestSupport

    Friend Const SettingsKey As String = "Software\VB and VBA Program Settings\Bravetro Secret Caretaker"

    ' Options as on a first run, loaded as Sub Main loads them. Mono's store lacks the Run key
    ' that Windows always has, so it is made first.
    Friend Sub NewOptions()
        Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\Microsoft\Windows\CurrentVersion\Run").Close()
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree(SettingsKey, False)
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

    ' Answers the next dialog of type T that opens: a timer of this thread finds it while the
    ' dialog runs its own message loop.
    Friend Sub Answer(Of T As Form)(ByVal aAnswer As Action(Of T))
        Dim aTimer As New Timer
        aTimer.Interval = 50
        AddHandler aTimer.Tick, Sub()
                                    Dim aForm As T = Application.OpenForms.OfType(Of T).FirstOrDefault(Function(f) f.Visible)
                                    If aForm Is Nothing Then Return
                                    aTimer.Dispose()
                                    aAnswer(aForm)
                                End Sub
        aTimer.Start()
    End Sub

    ' Clicks the button with this text in the next message box, and returns what it said.
    Friend Function AnswerMessage(ByVal sButton As String) As Func(Of String)
        Dim sText As String = Nothing
        Answer(Of Form)(Sub(f) Return)
        Return Function() sText
    End Function

    ' Pumps messages for a while, so timers and other threads can act.
    Friend Sub Wait(ByVal iMilliseconds As Integer)
        Dim dtEnd As Date = Now.AddMilliseconds(iMilliseconds)
        Do While Now < dtEnd
            Application.DoEvents()
            Threading.Thread.Sleep(20)
        Loop
    End Sub

End Module
