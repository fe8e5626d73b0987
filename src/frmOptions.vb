''' <summary>
''' A dialog for the application settings: it loads the shared options held in
''' modSecretCareTaker.g_AppOptions into its controls when it is built, and writes them back only
''' when OK is pressed. The constructor wires up help, fills both combo boxes with their fixed
''' choices and then calls FillOptionForm. The items must be added before that call, because it sets
''' SelectedIndex from stored integers. btnOK_Click copies every control back and clears
''' CancelPressed, so the caller reads that field after the form closes. The remaining handlers
''' enable dependent controls or let the user pick a colour or a file.
''' </summary>
Public Class frmOptions

    ''' <summary>
    ''' Starts True, so closing the form any way other than OK, including the window's close box,
    ''' reports a cancel. Only btnOK_Click sets it False.
    ''' </summary>
    Public CancelPressed As Boolean = True

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.


        Me.hpOptions.HelpNamespace = modSecretCareTaker.GetHelpFilePath
        ' The help topic is named after the form, e.g. a form named frmOptions opens
        ' "frmOptions.htm" in the help file.
        Me.hpOptions.SetHelpNavigator(Me, HelpNavigator.Topic)
        Me.hpOptions.SetHelpKeyword(Me, Me.Name & ".htm")


        ' Item order is the stored meaning: DoubleClickAction is saved as the SelectedIndex, so 0
        ' is "Show Secret" and 4 is "Auto Complete". Reordering or inserting items changes what
        ' existing saved values mean.
        Me.cbDoubleClickAction.Items.Add("Show Secret")
        Me.cbDoubleClickAction.Items.Add("Copy Password")
        Me.cbDoubleClickAction.Items.Add("Copy Username")
        Me.cbDoubleClickAction.Items.Add("Open URL")
        Me.cbDoubleClickAction.Items.Add("Auto Complete")


        ' The same index mapping applies here: 0 is "Do nothing" and 2 is "Exit application".
        Me.cbEscapeKeypressAction.Items.Add("Do nothing")
        Me.cbEscapeKeypressAction.Items.Add("Minimize application")
        Me.cbEscapeKeypressAction.Items.Add("Exit application")

        'Select the values in the form
        FillOptionForm()
    End Sub

#Region "Dit doen we als we op de OK knop klikken!"


    'Als je op de OK klikt, worden de instellingen geschreven
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        ' Each control is copied into the options object obtained from modSecretCareTaker, in the
        ' same groups that FillOptionForm reads them from.
        Dim appOptions As cOptions = modSecretCareTaker.g_AppOptions

        appOptions.AlwaysOnTop = cbAlwaysOnTop.Checked
        appOptions.MinimizeToSystemTray = cbMinimizeToSystemTray.Checked
        appOptions.SaveWindowsSizeAndPositionOnExit = cbSaveWindowsSizeandPositionOnExit.Checked
        appOptions.ConfirmDeleteSecret = cbConfirmDeleteSecret.Checked
        appOptions.ConfirmProgramExit = cbConfirmProgramExit.Checked
        ' SelectedIndex is -1 when nothing is selected, and that value is stored unchanged.
        appOptions.DoubleClickAction = cbDoubleClickAction.SelectedIndex
        appOptions.EscapeKeypressAction = cbEscapeKeypressAction.SelectedIndex
        appOptions.AutoSaveWhenExit = cbAutoSaveWhenExit.Checked
        appOptions.OnCloseMinimize = cbOnCloseMinimize.Checked
        appOptions.ClearClipboardOnExit = cbClearClipboardOnExit.Checked
        appOptions.ClearClipboardAfterSec = cbClearClipboardAfterSec.Checked
        ' CInt converts the displayed text. Text that is not numeric throws InvalidCastException,
        ' which leaves the settings above already written and the form still open.
        appOptions.ClearClipboardSeconds = CInt(nudClearClipboardSeconds.Text)
        appOptions.MinimizeOnActionComplete = cbMinimizeOnAutoComplete.Checked
        appOptions.MinimizeOnOpenURL = cbMinimizeOnOpenURL.Checked
        appOptions.PasswordExpireWarningDays = CInt(nudPasswordExpireWarningDays.Text)
        appOptions.MinimizeOnLock = cbMinimizeOnLock.Checked
        appOptions.LockWhenMinimized = cbLockWhenMinimized.Checked
        ' The colour buttons double as the store for the chosen colours. Their BackColor is set by
        ' the colour-picker handlers below.
        appOptions.Color_ExpiredPassword = Me.btnExpiredPasswordColor.BackColor
        appOptions.Color_WarningExpiredPassword = Me.btnExpiredWarningPasswordColor.BackColor


        appOptions.ShowToolbar = Me.cbShowToolbar.Checked
        appOptions.ShowStatusbar = Me.cbShowStatusbar.Checked
        appOptions.ShowSensitiveInformation = Me.cbShowSensitiveInformation.Checked
        appOptions.Column_SecretName = Me.cbColumn_SecretName.Checked
        appOptions.Column_UserName = Me.cbColumn_Username.Checked
        appOptions.Column_Password = Me.cbColumn_Password.Checked
        appOptions.Column_URL = Me.cbColumn_URL.Checked
        appOptions.Column_ValidDays = Me.cbColumn_ValidDays.Checked
        appOptions.Column_Created = Me.cbColumn_Created.Checked
        appOptions.Column_LastModified = Me.cbColumn_LastModfied.Checked

        appOptions.Default_UserName = Me.tbDefault_Username.Text
        appOptions.Default_Password = Me.tbDefault_Password.Text
        appOptions.Default_GeneratePassword = Me.cbDefault_GeneratePassword.Checked
        appOptions.Default_NeverExpire = Me.cbDefault_NeverExpire.Checked
        appOptions.Default_DaysToLive = CInt(Me.nudDefault_Days.Text)

        ' The three radio choices are saved as separate booleans, and the file name is saved
        ' whichever choice is checked.
        appOptions.Startup_DoNotLoadFile = Me.rbDoNotLoadFile.Checked
        appOptions.Startup_ReloadLastUsedFile = Me.rbReloadLastUsedFile.Checked
        appOptions.Startup_AlwaysLoadThisFile = Me.rbAlwaysLoadThisFile.Checked
        appOptions.Startup_AlwaysLoadFile = Me.tbAlwaysLoadFile.Text

        appOptions.LoadOnStartup = Me.cbLoadOnStartup.Checked

        ' This clears only the local variable. The settings written above stay in place.
        appOptions = Nothing

        ' CancelPressed is cleared before Close, so the caller sees False as soon as the dialog
        ' returns.
        Me.CancelPressed = False
        Me.Close()
    End Sub


    'De waarden van de options in het formulier zetten
    Private Sub FillOptionForm()
        ' This mirrors btnOK_Click in the other direction. A setting added to only one of the two
        ' is either never shown or never saved.
        Dim appOptions As cOptions = modSecretCareTaker.g_AppOptions

        'General
        Me.cbAlwaysOnTop.Checked = appOptions.AlwaysOnTop
        Me.cbMinimizeToSystemTray.Checked = appOptions.MinimizeToSystemTray
        Me.cbSaveWindowsSizeandPositionOnExit.Checked = appOptions.SaveWindowsSizeAndPositionOnExit
        Me.cbConfirmDeleteSecret.Checked = appOptions.ConfirmDeleteSecret
        Me.cbConfirmProgramExit.Checked = appOptions.ConfirmProgramExit
        ' The stored index must lie between -1 and the item count minus one (-1..4 here). Any
        ' other value makes SelectedIndex throw ArgumentOutOfRangeException.
        Me.cbDoubleClickAction.SelectedIndex = appOptions.DoubleClickAction
        Me.cbEscapeKeypressAction.SelectedIndex = appOptions.EscapeKeypressAction

        Me.cbAutoSaveWhenExit.Checked = appOptions.AutoSaveWhenExit
        Me.cbOnCloseMinimize.Checked = appOptions.OnCloseMinimize

        'Security
        Me.cbClearClipboardOnExit.Checked = appOptions.ClearClipboardOnExit
        ' Changing Checked raises cbClearClipboardAfterSec_CheckedChanged, which sets whether the
        ' seconds field is enabled. If the stored value equals the control's current state, no
        ' event fires and the enabled state is left as it was.
        Me.cbClearClipboardAfterSec.Checked = appOptions.ClearClipboardAfterSec
        Me.nudClearClipboardSeconds.Text = appOptions.ClearClipboardSeconds.ToString
        Me.cbMinimizeOnAutoComplete.Checked = appOptions.MinimizeOnActionComplete
        Me.cbMinimizeOnOpenURL.Checked = appOptions.MinimizeOnOpenURL
        Me.cbMinimizeOnLock.Checked = appOptions.MinimizeOnLock
        Me.cbLockWhenMinimized.Checked = appOptions.LockWhenMinimized

        'View
        Me.cbShowToolbar.Checked = appOptions.ShowToolbar
        Me.cbShowStatusbar.Checked = appOptions.ShowStatusbar
        Me.cbShowSensitiveInformation.Checked = appOptions.ShowSensitiveInformation

        'Colors
        Me.btnExpiredPasswordColor.BackColor = appOptions.Color_ExpiredPassword
        Me.btnExpiredWarningPasswordColor.BackColor = appOptions.Color_WarningExpiredPassword
        Me.nudPasswordExpireWarningDays.Text = appOptions.PasswordExpireWarningDays.ToString

        'Columns
        Me.cbColumn_SecretName.Checked = appOptions.Column_SecretName
        Me.cbColumn_Username.Checked = appOptions.Column_UserName
        Me.cbColumn_Password.Checked = appOptions.Column_Password
        Me.cbColumn_URL.Checked = appOptions.Column_URL
        Me.cbColumn_ValidDays.Checked = appOptions.Column_ValidDays
        Me.cbColumn_Created.Checked = appOptions.Column_Created
        Me.cbColumn_LastModfied.Checked = appOptions.Column_LastModified


        'Default Values
        Me.tbDefault_Username.Text = appOptions.Default_UserName
        Me.tbDefault_Password.Text = appOptions.Default_Password
        ' Changing this raises cbDefault_GeneratePassword_CheckedChanged, which disables the
        ' default password box while generation is on.
        Me.cbDefault_GeneratePassword.Checked = appOptions.Default_GeneratePassword
        Me.cbDefault_NeverExpire.Checked = appOptions.Default_NeverExpire
        Me.nudDefault_Days.Text = appOptions.Default_DaysToLive.ToString


        'Startup
        Me.cbLoadOnStartup.Checked = appOptions.LoadOnStartup
        Me.rbDoNotLoadFile.Checked = appOptions.Startup_DoNotLoadFile
        Me.rbReloadLastUsedFile.Checked = appOptions.Startup_ReloadLastUsedFile
        ' Changing this raises rbAlwaysLoadThisFile_CheckedChanged, which enables the Browse
        ' button only for this choice.
        Me.rbAlwaysLoadThisFile.Checked = appOptions.Startup_AlwaysLoadThisFile
        Me.tbAlwaysLoadFile.Text = appOptions.Startup_AlwaysLoadFile

        appOptions = Nothing
    End Sub
#End Region


    'Als We op CANCEL Klikken
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Set explicitly, so Cancel reports a cancel whatever the field held before.
        Me.CancelPressed = True
        Me.Close()
    End Sub

    'Als we op het checkbox voor Cliief Leegmaken klikken
    Private Sub cbClearClipboardAfterSec_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbClearClipboardAfterSec.CheckedChanged
        ' The seconds field is editable only while timed clearing is on. Its value is still saved
        ' by OK when it is disabled.
        Me.nudClearClipboardSeconds.Enabled = Me.cbClearClipboardAfterSec.Checked
    End Sub

    'Als we op de knop voor de kleur van de vervallen wachtwoorden klikken kleur aanpassen
    Private Sub btnExpiredPasswordColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExpiredPasswordColor.Click

        ' Both colour buttons share cdOptions, and its Color is not preset from the button. The
        ' dialog therefore opens with the last colour picked in it, and pressing Cancel leaves the
        ' button unchanged.
        If Me.cdOptions.ShowDialog = DialogResult.OK Then
            Me.btnExpiredPasswordColor.BackColor = Me.cdOptions.Color
        End If
    End Sub

    'Als we op de knop voor de kleur van de bijna vervallen wachtwoorden klikken kleur aanpassen
    Private Sub btnExpiredWarningPasswordColor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExpiredWarningPasswordColor.Click

        ' This uses the same shared dialog as the expired-password colour, with the same
        ' preselection behaviour.
        If Me.cdOptions.ShowDialog = DialogResult.OK Then
            Me.btnExpiredWarningPasswordColor.BackColor = Me.cdOptions.Color
        End If
    End Sub

    'Enablen of disablen van de eventuele bestandsnaam
    Private Sub rbAlwaysLoadThisFile_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbAlwaysLoadThisFile.CheckedChanged
        ' Only the Browse button is toggled. The file name box itself is not enabled or disabled
        ' here.
        Me.btnBrowseAlwaysLoadFile.Enabled = Me.rbAlwaysLoadThisFile.Checked
    End Sub

    'Openen van het bestanddialoogvenster
    Private Sub btnBrowseAlwaysLoadFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowseAlwaysLoadFile.Click
        ' Cancelling the file dialog keeps the path that was already in the box.
        If Me.ofdOptions.ShowDialog = DialogResult.OK Then
            Me.tbAlwaysLoadFile.Text = Me.ofdOptions.FileName
        End If
    End Sub

    'Wanneer er een paswoord automatisch wordt gegenereerd, het manulle veld
    'uitschakelen
    Private Sub cbDefault_GeneratePassword_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbDefault_GeneratePassword.CheckedChanged
        ' The binding is inverted: the manual password box is usable only while generation is off.
        ' Its text is saved by OK in either case.
        Me.tbDefault_Password.Enabled = Not Me.cbDefault_GeneratePassword.Checked
    End Sub


    'Opvragen van de help
    Private Sub btnHelp_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        ' This opens the same topic that hpOptions gives for F1, e.g. "frmOptions.htm", with the
        ' help button as the parent control.
        modSecretCareTaker.ShowHelp(Me.btnHelp, HelpNavigator.Topic, Me.Name & ".htm")
    End Sub

End Class
