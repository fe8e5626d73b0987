' A dialog that collects password options, calls GeneratePassword to fill a text box, and exposes
' the accepted result through the public GeneratedPassword field. Load restores the options from
' saved settings, and Closing writes them back, so each opening starts with the last choices. OK
' stores the trimmed text and Cancel stores an empty string; both then close the form, so Closing
' runs after either one.
Option Strict On
Option Explicit On 

Imports System.Windows.Forms
Imports System.ComponentModel

Imports Bravetro.SecretCareTaker.modSecretCareTaker
Imports Bravetro.SecretCareTaker.modSecurity

Public Class frmGeneratePassword

    '/ The generated password
    Public GeneratedPassword As String

    Public Sub New()
        MyBase.New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        '/ Setup help

        ' Point the HelpNamespace property to an on-disk HTML file that 
        ' specifies the location of the help file..
        hpGeneratePassword.HelpNamespace = GetHelpFilePath()

        ' Set the overall form help navigator.
        ' This can be overridden for each control you add later, from both the
        ' the Property dialog and the SetHelpXXXX methods in code.
        hpGeneratePassword.SetHelpNavigator(Me, HelpNavigator.Topic)
        ' Set the topic that you want to show in the help file
        ' when F1 is used in the form, or when the user
        ' clicks the help button and then clicks this control.
        hpGeneratePassword.SetHelpKeyword(Me, Me.Name & ".htm")

    End Sub

    Private Sub btnGenerate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGenerate.Click
        ' If none of the options are checked, don't generate a password.
        If (cbCanContainCharacters.Checked = False) And _
           (cbCanContainDigits.Checked = False) And _
           (cbCanContainSymbols.Checked = False) And _
           (cbCanContainSpaces.Checked = False) And _
           (cbMustStartWithACharacter.Checked = False) Then

            ' The error icon appears beside the password box, and generation stops without
            ' touching any earlier password.
            epGeneratePassword.SetError(tbPassword, "You must select one option to be able to generate a password.")
            Exit Sub
        Else
            ' Setting an empty message removes the error icon left by an earlier failed attempt.
            epGeneratePassword.SetError(tbPassword, "")
        End If

        ' Set mixed case or a specific case
        Dim LowerCaseUsed As Boolean
        ' Both flags stay False if no case radio button is checked, and they are passed as they
        ' stand.
        Dim UpperCaseUsed As Boolean
        If rbMixedCase.Checked = True Then
            LowerCaseUsed = True
            UpperCaseUsed = True
        ElseIf rbLowerCase.Checked = True Then
            LowerCaseUsed = True
            UpperCaseUsed = False
        ElseIf rbUpperCase.Checked = True Then
            LowerCaseUsed = False
            UpperCaseUsed = True
        End If

        ' Generate the password
        tbPassword.Text = GeneratePassword(cbCanContainCharacters.Checked, LowerCaseUsed, UpperCaseUsed, _
            cbCanContainDigits.Checked, cbCanContainSymbols.Checked, cbCanContainSpaces.Checked, cbMustStartWithACharacter.Checked, CType(nudMustContainCharacters.Text, Integer))
    End Sub

    ''' <summary>
    ''' Also fires when Load changes Checked. Unchecking characters clears and disables the
    ''' start-with option and the case buttons, so those settings can't be used without characters.
    ''' </summary>
    Private Sub cbCanContainCharacters_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbCanContainCharacters.CheckedChanged
        If cbCanContainCharacters.Checked = False Then
            cbMustStartWithACharacter.Checked = False
            cbMustStartWithACharacter.Enabled = False
            rbMixedCase.Enabled = False
            rbLowerCase.Enabled = False
            rbUpperCase.Enabled = False
        Else
            cbMustStartWithACharacter.Enabled = True
            rbMixedCase.Enabled = True
            rbLowerCase.Enabled = True
            rbUpperCase.Enabled = True
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Whoever reads GeneratedPassword after the form closes gets an empty string when Cancel
        ' was pressed.
        GeneratedPassword = ""
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Trim drops leading and trailing spaces, so with the spaces option on, the accepted
        ' password can be shorter than the one shown.
        GeneratedPassword = tbPassword.Text.Trim
        Me.Close()
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        ' Uses the same Name.htm keyword that the constructor gives the help provider.
        ShowHelp(btnHelp, HelpNavigator.Topic, Me.Name & ".htm")
    End Sub

    ''' <summary>
    ''' Runs on every close, including OK, Cancel and the window's close box, so options are saved
    ''' even when no password is accepted. IIf returns Object, so ToString is needed under Option
    ''' Strict. "-1" and "0" are the strings that CType turns back into True and False in Load.
    ''' </summary>
    Private Sub frmGeneratePassword_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        Dim AppName as string = Application.ProductName
        SaveSetting(AppName, "Settings", "GeneratePassword_CanContainChars", iif(cbCanContainCharacters.Checked, "-1", "0").ToString)
        SaveSetting(AppName, "Settings", "GeneratePassword_MixedCase", iif(rbMixedCase.Checked, "-1", "0").ToString)
        SaveSetting(AppName, "Settings", "GeneratePassword_LowerCase", iif(rbLowerCase.Checked, "-1", "0").ToString)
        SaveSetting(AppName, "Settings", "GeneratePassword_UpperCase", iif(rbUpperCase.Checked, "-1", "0").ToString)
        SaveSetting(AppName, "Settings", "GeneratePassword_CanContainDigits", iif(cbCanContainDigits.Checked, "-1", "0").ToString)
        SaveSetting(AppName, "Settings", "GeneratePassword_CanContainSymbols", iif(cbCanContainSymbols.Checked, "-1", "0").ToString)
        SaveSetting(AppName, "Settings", "GeneratePassword_CanContainSpaces", iif(cbCanContainSpaces.Checked, "-1", "0").ToString)
        SaveSetting(AppName, "Settings", "GeneratePassword_StartWithChar", iif(cbMustStartWithACharacter.Checked, "-1", "0").ToString)
        SaveSetting(AppName, "Settings", "GeneratePassword_MustContainChars", nudMustContainCharacters.Text)
    End Sub

    ''' <summary>
    ''' When nothing has been saved yet, the defaults are characters on, mixed case, everything else
    ''' off, and a count of "8".
    ''' </summary>
    Private Sub frmGeneratePassword_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim AppName As String = Application.ProductName
        ' Assigning Checked here can fire the CheckedChanged handler. Because of that, the
        ' start-with option is set later, after the characters box.
        cbCanContainCharacters.Checked = CType(GetSetting(AppName, "Settings", "GeneratePassword_CanContainChars", "-1"), Boolean)
        rbMixedCase.Checked = CType(GetSetting(AppName, "Settings", "GeneratePassword_MixedCase", "-1"), Boolean)
        rbLowerCase.Checked = CType(GetSetting(AppName, "Settings", "GeneratePassword_LowerCase", "0"), Boolean)
        rbUpperCase.Checked = CType(GetSetting(AppName, "Settings", "GeneratePassword_UpperCase", "0"), Boolean)
        cbCanContainDigits.Checked = CType(GetSetting(AppName, "Settings", "GeneratePassword_CanContainDigits", "0"), Boolean)
        cbCanContainSymbols.Checked = CType(GetSetting(AppName, "Settings", "GeneratePassword_CanContainSymbols", "0"), Boolean)
        cbCanContainSpaces.Checked = CType(GetSetting(AppName, "Settings", "GeneratePassword_CanContainSpaces", "0"), Boolean)
        cbMustStartWithACharacter.Checked = CType(GetSetting(AppName, "Settings", "GeneratePassword_StartWithChar", "0"), Boolean)
        ' The control's text is restored as stored and converted to an Integer only when Generate
        ' is clicked.
        nudMustContainCharacters.Text = GetSetting(AppName, "Settings", "GeneratePassword_MustContainChars", "8")
    End Sub
End Class
