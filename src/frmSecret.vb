' Edits one secret in a dialog. The constructor takes the given secret out of the shared
' collection and loads its fields into the controls. OK checks the name and builds a fresh Secret
' from the controls, while Cancel puts the original back and clears the result. Callers read the
' Secret property after the dialog closes, and it is Nothing after Cancel. The shown expiration
' date is recomputed whenever the start date, days to live or never-expire box changes.
Option Strict On
Option Explicit On 

Public Class frmSecret
    Inherits System.Windows.Forms.Form

    Public TheSecrets As Secrets

#Region " Windows Form Designer generated code "


    Public Sub New(ByVal aSecret As Secret, ByVal aAllSecrets As Secrets)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        hpSecret.HelpNamespace = GetHelpFilePath()
        hpSecret.SetHelpNavigator(Me, HelpNavigator.Topic)
        ' The help topic is the page named after the form, so the help button and the help key
        ' open the same page.
        hpSecret.SetHelpKeyword(Me, Me.Name & ".htm")

        AddHandler dtpStartDate.ValueChanged, AddressOf SetControlsState
        AddHandler nudDaysToLive.ValueChanged, AddressOf SetControlsState

        oSecret = aSecret
        ' A blank name means a new secret that is not in the collection yet. Taking out an
        ' existing one lets OK check that the name is unique without the secret clashing with its
        ' own name.
        If aSecret.SecretName <> "" Then
            aAllSecrets.Remove(aSecret.SecretName)
        End If
        TheSecrets = aAllSecrets
        FillControls()

    End Sub

#End Region

    Private oSecret As Secret

    Public ReadOnly Property Secret() As Secret
        Get
            Return oSecret
        End Get
    End Property

    Private Sub FillControls()
        If Not (oSecret Is Nothing) Then
            With oSecret
                tbSecretName.Text = .SecretName
                tbUserName.Text = .UserName
                tbPassword.Text = .Password
                tbURL.Text = .URL
                tbNota.Text = .Nota
                cbNeverExpire.Checked = .NeverExpires
                nudDaysToLive.Text = .DaysToLive.ToString
                dtpStartDate.Value = .StartDate
                tbAutoCompleteSequence.Text = .AutoCompleteSequence
                labCreated.Text = Format(.Created, "yyyy-MM-dd")
            End With
        End If
        ' This runs even without a secret, so the enabled state and the expiration text always
        ' match the controls.
        SetControlsState(Nothing, Nothing)
    End Sub

    Private Sub cbNeverExpire_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles cbNeverExpire.Click
        SetControlsState(Nothing, Nothing)
    End Sub

    Private Sub SetControlsState(ByVal sender As Object, ByVal e As EventArgs)
        ' Blank text would make the CDbl call below fail, so it is treated as zero days.
        If nudDaysToLive.Text = "" Then
            nudDaysToLive.Text = "0"
        End If

        nudDaysToLive.Enabled = Not (cbNeverExpire.Checked)
        dtpStartDate.Enabled = Not (cbNeverExpire.Checked)

        ' The expiration date is the start date plus the days to live. With 10 days it shows the
        ' date ten days after the start, and with 0 it shows the start date itself.
        tbExpirationDate.Text = Format(DateAdd(DateInterval.Day, CDbl(nudDaysToLive.Text), dtpStartDate.Value).ToString, "Long Date")

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles btnCancel.Click
        ' This restores the entry removed in the constructor, so a cancelled edit leaves the
        ' collection as it found it.
        If oSecret.SecretName <> "" Then
            TheSecrets.Add(oSecret.SecretName, oSecret)
        End If
        ' A Nothing Secret is how the caller tells that the edit was cancelled.
        oSecret = Nothing
        Me.Close()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles btnOK.Click
        Dim blnOK As Boolean = True
        If tbSecretName.Text.Trim = "" Then
            epSecret.SetError(tbSecretName, "You must give a secret name.")
            blnOK = False
        Else
            ' The lookup uses the trimmed name, which is what FillSecret stores. The secret being
            ' edited was removed earlier, so keeping its own name passes.
            Dim tmpSecret As Secret = TheSecrets.Item(tbSecretName.Text.Trim)
            If tmpSecret Is Nothing Then
                '  Add the new secret.
                epSecret.SetError(tbSecretName, "")
            Else
                '  Already exists. Bad
                epSecret.SetError(tbSecretName, "Secret Name is already in used. It must be unique.")
                blnOK = False
            End If
        End If

        If blnOK Then
            FillSecret()
            Me.Close()
        End If
    End Sub

    Private Sub FillSecret()
        ' A new object is built instead of changing the given one, so the caller's original is
        ' only replaced once the dialog is accepted.
        oSecret = New Secret
        With oSecret
            .SecretName = tbSecretName.Text.Trim
            .UserName = tbUserName.Text.Trim
            .Password = tbPassword.Text
            .URL = tbURL.Text.Trim
            .Nota = tbNota.Text
            .NeverExpires = cbNeverExpire.Checked
            .DaysToLive = CInt(nudDaysToLive.Text)
            .StartDate = CDate(dtpStartDate.Text)
            .AutoCompleteSequence = tbAutoCompleteSequence.Text
            .LastModified = Now
            ' Created is parsed back from the label's yyyy-MM-dd text, so it keeps the day but not
            ' the time.
            .Created = CDate(labCreated.Text)
        End With
    End Sub

    Private Sub nudDaysToLive_KeyUp(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.KeyEventArgs) _
        Handles nudDaysToLive.KeyUp
        ' Typing in the up-down box may not raise ValueChanged until the value is committed.
        ' Key-up refreshes the expiration date as each digit is typed.
        SetControlsState(Nothing, Nothing)
    End Sub


    Private Sub btnGo_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles btnGo.Click
        OpenURL(tbURL.Text.Trim)
    End Sub

    Private Sub btnGenerate_Click(ByVal sender As System.Object, _
        ByVal e As System.EventArgs) Handles btnGenerate.Click

        Dim frmGP As New frmGeneratePassword
        frmGP.TopMost = g_AppOptions.AlwaysOnTop
        frmGP.ShowDialog()
        ' An empty result means no password was taken, so the current password is kept.
        If frmGP.GeneratedPassword.Length > 0 Then
            tbPassword.Text = frmGP.GeneratedPassword
        End If
        frmGP.Dispose()
        frmGP = Nothing

    End Sub

    Private Sub btnUserNameCopy_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles btnUserNameCopy.Click
        PutContentOnClipboard(tbUserName.Text.Trim)
        SetLastMessage("The clipboard contains username information.")
    End Sub

    Private Sub btnPasswordCopy_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles btnPasswordCopy.Click
        PutContentOnClipboard(tbPassword.Text)
        SetLastMessage("The clipboard contains password information.")
    End Sub

    Private Sub btnSetAutoCompleteSequence_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles btnSetAutoCompleteSequence.Click

        With New frmAutoCompleteSequence
            .ActionSequence = tbAutoCompleteSequence.Text
            .TopMost = g_AppOptions.AlwaysOnTop
            .ShowDialog()
            ' After Cancel the dialog's sequence is ignored and the text box keeps its old value.
            If Not .CancelPressed Then
                tbAutoCompleteSequence.Text = .ActionSequence
            End If
            .Dispose()
        End With
    End Sub

    Private Sub btnGoWithAutoComplete_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles btnGoWithAutoComplete.Click
        ' Runs the sequence with the values on screen, even if they have not been saved. The
        ' secret the dialog was given stays the one that Cancel puts back.
        Dim oGiven As Secret = oSecret
        FillSecret()
        RunAutoComplete(oSecret)
        ' Without this restore, a later Cancel would add the unsaved copy to the collection in
        ' place of the given secret.
        oSecret = oGiven
    End Sub


    Private Sub btnHelp_Click(ByVal sender As System.Object, _
    ByVal e As System.EventArgs) Handles btnHelp.Click
        ShowHelp(Me.btnHelp, HelpNavigator.Topic, Me.Name & ".htm")
    End Sub

End Class
