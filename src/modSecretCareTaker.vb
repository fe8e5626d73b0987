Option Strict On
Option Explicit On 

Module modSecretCareTaker

    ''' <summary>
    ''' Created in Main before any form runs, and read by the clipboard routines.
    ''' </summary>
    Public g_AppOptions As cOptions
    Public g_BootLoading As Boolean
    Public g_LastMessage As String
    ''' <summary>
    ''' Declared WithEvents so the handlers below receive the autocomplete progress events of the
    ''' current secret.
    ''' </summary>
    Private WithEvents m_Secret As Secret

    ''' <summary>
    ''' Counts clear threads that are still waiting; only the last one to finish empties the
    ''' clipboard.
    ''' </summary>
    Private m_iPendingClears As Integer
    Private m_aAutoCompleteForm As frmAutoCompleteRun
    Private m_LastContentThatWasPutOnTheClipboard As String


    '----------------------------------
    Public Sub Main()
        Try
            g_AppOptions = New cOptions

            ' True when "-boot" appears anywhere in the command line, in any case.
            g_BootLoading = Not (System.Environment.CommandLine.ToLower.IndexOf("-boot") = -1)

            Application.Run(New frmMain())
        Catch ex As Exception
            MessageBox.Show(ex.Message, Application.ProductName, MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try

    End Sub


    Public Sub OpenURL(ByVal sURL As String)

        Try
            Process.Start(sURL)
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Order matters: m_Secret and the progress form are set before the secret runs so the event
    ''' handlers can update the form. Afterwards it is set back to Nothing, so later events are
    ''' ignored.
    ''' </summary>
    Public Sub RunAutoComplete(ByVal oSecret As Secret)

        m_Secret = oSecret
        m_aAutoCompleteForm = New frmAutoCompleteRun
        m_aAutoCompleteForm.TopMost = True
        m_aAutoCompleteForm.Show()

        OpenURL(oSecret.URL)

        oSecret.RunAutoComplete()

        m_aAutoCompleteForm.Close()
        m_aAutoCompleteForm.Dispose()
        m_aAutoCompleteForm = Nothing

    End Sub

    '-----------------------------------------------
    'Clipboard Tricks
    '-----------------------------------------------
    Public Sub PutContentOnClipboard(ByVal sData As String)

        Try
            m_LastContentThatWasPutOnTheClipboard = sData

            ' The second argument leaves the text on the clipboard after exit unless
            ' ClearClipboardOnExit is set.
            Clipboard.SetDataObject(sData, Not g_AppOptions.ClearClipboardOnExit)
            If g_AppOptions.ClearClipboardAfterSec Then
                System.Threading.Interlocked.Increment(m_iPendingClears)
                Dim aThread As System.Threading.Thread
                Dim aStart As New System.Threading.ThreadStart(AddressOf ClearClipboardContents)
                aThread = New System.Threading.Thread(aStart)
                ' The clipboard can only be used from a single-threaded apartment thread.
                aThread.ApartmentState = System.Threading.ApartmentState.STA
                aThread.Start()
            End If
        Catch ex As Exception
        End Try

    End Sub

    '-----------------------------------------------
    Public Sub ClearClipboardContents()
        Try
            ' Each thread waits from its own start. After three quick copies the counter reaches
            ' 3; the first two threads take it to 2 and 1 and do nothing, and the last reaches 0
            ' and clears. The clipboard is therefore emptied one full delay after the latest copy.
            System.Threading.Thread.Sleep(g_AppOptions.ClearClipboardSeconds * 1000)
            If System.Threading.Interlocked.Decrement(m_iPendingClears) = 0 Then
                Clipboard.SetDataObject("")
            End If

        Catch ex As Exception

        End Try

    End Sub

    '-----------------------------------------------
    Public Sub m_Secret_AutoComplete_StartCount() Handles m_Secret.AutoComplete_StartCount
        If Not m_aAutoCompleteForm Is Nothing Then
            m_aAutoCompleteForm.SetCount = m_Secret.AutoComplete_Count
        End If
    End Sub

    '-----------------------------------------------
    Public Sub m_Secret_AutoComplete_Next() Handles m_Secret.AutoComplete_Next
        If Not m_aAutoCompleteForm Is Nothing Then
            m_aAutoCompleteForm.SetStatus = m_Secret.AutoComplete_NextStep
        End If
    End Sub


    '-----------------------------------------------
    Public Sub SetLastMessage(ByVal sLastMessage As String)
        g_LastMessage = sLastMessage
    End Sub

    '--------------------------------------
    Public Function GetLastMessage() As String
        Try
            ' The stored message is shown only while the clipboard still holds exactly the text
            ' last put there; an exception leads to Nothing being returned.
            If g_LastMessage = "" Then
                Return "The clipboard does not contain any sensitive data."
            Else
                If IsTheirClipboardContent() Then
                    Return g_LastMessage
                Else
                    Return "The clipboard does not contain any sensitive data."
                End If
            End If
        Catch ex As Exception
        End Try

    End Function

    '-----------------------------------------------
    Public Function IsTheirClipboardContent() As Boolean

        Try
            Dim iData As IDataObject = Clipboard.GetDataObject
            Dim sContentFromTheirClipBoard As String

            If iData.GetDataPresent(DataFormats.Text) Then
                sContentFromTheirClipBoard = iData.GetData(DataFormats.Text).ToString
            Else
                sContentFromTheirClipBoard = ""
            End If

            ' If nothing has been put on the clipboard yet, the stored text is Nothing and the
            ' call throws, which gives False.
            Return m_LastContentThatWasPutOnTheClipboard.Equals(sContentFromTheirClipBoard)
        Catch ex As Exception
            Return False
        End Try

    End Function


    '-----------------------------------------------
    Public Sub ShowHelp(ByVal parent As Control, ByVal command As HelpNavigator, ByVal param As Object)
        Dim sHelpPath As String
        sHelpPath = GetHelpFilePath()
        ' When the help file is missing, nothing is shown and no error is raised.
        If System.IO.File.Exists(sHelpPath) Then
            Help.ShowHelp(parent, sHelpPath, command, param)
        End If
    End Sub

    '-----------------------------------------------
    Public Function GetHelpFilePath() As String
        ' The help file is expected next to the executable.
        Return System.Windows.Forms.Application.StartupPath & "\SecretCaretakerHelp.chm"
    End Function

End Module
