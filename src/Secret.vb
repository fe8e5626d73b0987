''' <summary>
''' One stored login entry. A new instance takes its defaults from g_AppOptions, which therefore
''' must exist before any Secret is created.
''' </summary>
Public Class Secret
    ' This file contains the class Secret.
    ' Description: A single secret

#Region "Properties"
    Public SecretName As String             ' The name of this surce (usualy shown to users)
    Public UserName As String               ' If a username is used
    Public Password As String               ' If a password is needed
    Public URL As String                    ' If this source uses an URL as a contact
    Public AutoCompleteSequence As String   ' If this source takes care of login and password in a web browser
    Public Nota As String                   ' Any comment about this item
    Public NeverExpires As Boolean          ' If a source has an expiration date
    Public DaysToLive As Integer            ' The number of days that the password is valid
    Public StartDate As Date                ' When do we start to count the days before expiration
    Public Created As Date                  ' Time of creation
    Public LastModified As Date             ' Time of last modification
#End Region

#Region "Events"
    ' When executing the AutoComplete Sequence, this Event
    ' Will be fired everey time the main module should be notified of progress
    Public Event AutoComplete_Next()

    ' This event builds up the progress monitor
    Public Event AutoComplete_StartCount()
#End Region

#Region "Constructors"
    Public Sub New()

        SecretName = ""
        UserName = g_AppOptions.Default_UserName
        URL = ""
        AutoCompleteSequence = ""
        Nota = ""

        NeverExpires = g_AppOptions.Default_NeverExpire
        DaysToLive = g_AppOptions.Default_DaysToLive

        ' All three dates share the creation moment, so counting toward expiry starts at creation.
        StartDate = Now
        Created = Now
        LastModified = Now
        If g_AppOptions.Default_GeneratePassword Then
            Password = GeneratePassword(True, True, True, True, True, False, True, 8)
        Else
            Password = g_AppOptions.Default_Password
        End If


    End Sub
#End Region

#Region "Private Subs"
    Private Sub AutoCompleteNextStep(ByVal sCommand As String)
        ' This sub will simulate keyboard strokes to
        ' autocomplete the autocomplete sequence.
        ' Proform the action specified within the ">" tags
        ' Valid keystrokes are:
        ' up, down, left, right, enter, tab, wait=999(give value in seconds
        Dim iSec As Integer
        If sCommand.IndexOf("wait=") <> -1 Then
            ' Val reads the leading number, so "wait=5" gives 5000 ms and a non-numeric value
            ' gives 0. CInt rounds fractions, so 2.5 becomes 2 seconds.
            iSec = CInt(Val(Replace(sCommand, "wait=", ""))) * 1000 '5 sec is not uncommon
            m_AutoComplete_NextStep = "Waiting for " & (iSec / 1000).ToString & " seconds"
            RaiseEvent AutoComplete_Next()
            ' Lets the progress text paint before Sleep blocks this thread.
            Application.DoEvents()
            System.Threading.Thread.Sleep(iSec)
        Else
            ' Names match case-sensitively, so "Tab" falls through to Case Else.
            Select Case sCommand
                Case "tab"
                    m_AutoComplete_NextStep = "Sending <tab>"
                    RaiseEvent AutoComplete_Next()
                    SendKeys.SendWait("{TAB}")
                Case "enter"
                    m_AutoComplete_NextStep = "Sending <enter>"
                    RaiseEvent AutoComplete_Next()
                    SendKeys.SendWait("{ENTER}")
                Case "username"
                    m_AutoComplete_NextStep = "Sending <Username>"
                    RaiseEvent AutoComplete_Next()
                    SendKeys.SendWait(EscapeSendKeys(UserName))
                Case "password"
                    m_AutoComplete_NextStep = "Sending <Password>"
                    RaiseEvent AutoComplete_Next()
                    SendKeys.SendWait(EscapeSendKeys(Password))
                Case "up"
                    m_AutoComplete_NextStep = "Sending <up>"
                    RaiseEvent AutoComplete_Next()
                    SendKeys.SendWait("{UP}")
                Case "down"
                    m_AutoComplete_NextStep = "Sending <down>"
                    RaiseEvent AutoComplete_Next()
                    SendKeys.SendWait("{DOWN}")
                Case "left"
                    m_AutoComplete_NextStep = "Sending <left>"
                    RaiseEvent AutoComplete_Next()
                    SendKeys.SendWait("{LEFT}")
                Case "right"
                    m_AutoComplete_NextStep = "Sending <right>"
                    RaiseEvent AutoComplete_Next()
                    SendKeys.SendWait("{RIGHT}")
                Case Else
                    m_AutoComplete_NextStep = "Sending <" & sCommand & ">"
                    RaiseEvent AutoComplete_Next()
                    ' The raw text is read as SendKeys syntax, so a tag such as <{F5}> sends that
                    ' key and a plain word is typed letter by letter.
                    SendKeys.SendWait(sCommand)

            End Select
        End If

    End Sub

    Private Function EscapeSendKeys(ByVal sText As String) As String
        ' Characters with a special meaning to SendKeys are sent literally
        If sText Is Nothing Then Return sText
        ' Each of + ^ % ~ ( ) { } [ ] is wrapped in braces so it is typed literally, so "a+b"
        ' becomes "a{+}b".
        Return System.Text.RegularExpressions.Regex.Replace(sText, "[+^%~(){}\[\]]", "{$0}")
    End Function
#End Region

#Region "Public Procedures"
#End Region

#Region "Private Variables"
    Private m_AutoComplete_Count As Integer
    Private m_AutoComplete_NextStep As String

#End Region

#Region "Public Variables"
#End Region

#Region "Public Functions"

    Public ReadOnly Property AutoComplete_Count() As Integer
        Get
            Return m_AutoComplete_Count
        End Get

    End Property


    Public ReadOnly Property AutoComplete_NextStep() As String
        Get
            Return m_AutoComplete_NextStep
        End Get
    End Property

    Public Sub RunAutoComplete()

        ' This subroitine will run the function "AutoCompleteNextStep" for each
        ' <...> tag in the m_AutoCompleteSequence string.
        ' This sub is not called when the constructor is called (Sub New).
        ' It is the callers responsibility to initialize the m_AutoCompleteSequence

        Dim sSplit() As String
        Dim sCommand As String
        Dim i As Integer
        ' First, we will count the amount of operations of this sequence
        sSplit = Split(AutoCompleteSequence, ">")
        If Not sSplit Is Nothing Then
            m_AutoComplete_Count = UBound(sSplit)
            ' Raised after the count is set, so handlers can read AutoComplete_Count.
            RaiseEvent AutoComplete_StartCount()
            For i = 0 To UBound(sSplit) - 1
                sCommand = ""
                ' A piece runs only if it starts with "<" and has at least two characters after
                ' it. Other pieces, including ones with a leading space, still count toward
                ' AutoComplete_Count but raise no progress event.
                If sSplit(i).Length > 2 Then
                    If Mid(sSplit(i), 1, 1) = "<" Then
                        sCommand = Mid(sSplit(i), 2, sSplit(i).Length - 1)
                        AutoCompleteNextStep(sCommand)
                    End If
                End If
            Next i
        End If

    End Sub

#End Region

End Class
