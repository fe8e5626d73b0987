Option Strict On
Option Explicit On 

Public Class frmUnlock

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

        hpUnlock.HelpNamespace = modSecretCareTaker.GetHelpFilePath()
        hpUnlock.SetHelpNavigator(Me, HelpNavigator.Topic)
        hpUnlock.SetHelpKeyword(Me, Me.Name & ".htm")
    End Sub

    ''' <summary>
    ''' Starts as True so that closing the form by any route other than OK, such as the window's
    ''' close box, counts as a cancel; ReturnSecretPassword stays Nothing in that case.
    ''' </summary>
    Public CancelPressed As Boolean = True
    Public ReturnSecretPassword As String

    Public WriteOnly Property FileName() As String
        Set(ByVal Value As String)
            ' The path is shortened by GetShortFileName, which drops middle folders once they pass
            ' 40 characters, so a long path fits the label.
            lbFilename.Text = GetShortFileName(Value, 40)
        End Set
    End Property

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' A password made only of spaces is rejected, but once accepted the untrimmed text is what
        ' goes into ReturnSecretPassword.
        If tbPassword.Text.Trim = "" Then
            epUnlock.SetError(tbPassword, "A password has to be entered.")
        Else
            ' Clears the error marker left by an earlier empty attempt.
            epUnlock.SetError(tbPassword, "")
            CancelPressed = False
            ReturnSecretPassword = tbPassword.Text
            Me.Close()
        End If
    End Sub


    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        CancelPressed = True
        ReturnSecretPassword = ""
        Me.Close()
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        modSecretCareTaker.ShowHelp(btnHelp, HelpNavigator.Topic, Me.Name & ".htm")
    End Sub
End Class
