Partial Class frmOptions
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents hpOptions As System.Windows.Forms.HelpProvider
    Friend WithEvents cbDoubleClickAction As System.Windows.Forms.ComboBox
    Friend WithEvents cbEscapeKeypressAction As System.Windows.Forms.ComboBox
    Friend WithEvents tcOptions As System.Windows.Forms.TabControl
    Friend WithEvents tpGeneral As System.Windows.Forms.TabPage
    Friend WithEvents tpDefaultValues As System.Windows.Forms.TabPage
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents tpView As System.Windows.Forms.TabPage
    Friend WithEvents cbColumn_ValidDays As System.Windows.Forms.CheckBox
    Friend WithEvents cbColumn_URL As System.Windows.Forms.CheckBox
    Friend WithEvents cbColumn_Password As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cbColumn_Username As System.Windows.Forms.CheckBox
    Friend WithEvents cbColumn_SecretName As System.Windows.Forms.CheckBox
    Friend WithEvents cbShowToolbar As System.Windows.Forms.CheckBox
    Friend WithEvents cbShowStatusbar As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents tbDefault_Username As System.Windows.Forms.TextBox
    Friend WithEvents tbDefault_Password As System.Windows.Forms.TextBox
    Friend WithEvents cbDefault_NeverExpire As System.Windows.Forms.CheckBox
    Friend WithEvents nudDefault_Days As System.Windows.Forms.NumericUpDown
    Friend WithEvents cbShowSensitiveInformation As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cbSaveWindowsSizeandPositionOnExit As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents btnUserNameCopy As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents tpSecurity As System.Windows.Forms.TabPage
    Friend WithEvents cbClearClipboardOnExit As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents tpStartup As System.Windows.Forms.TabPage
    Friend WithEvents tpColors As System.Windows.Forms.TabPage
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents cdOptions As System.Windows.Forms.ColorDialog
    Friend WithEvents nudPasswordExpireWarningDays As System.Windows.Forms.NumericUpDown
    Friend WithEvents nudClearClipboardSeconds As System.Windows.Forms.NumericUpDown
    Friend WithEvents cbClearClipboardAfterSec As System.Windows.Forms.CheckBox
    Friend WithEvents btnExpiredPasswordColor As System.Windows.Forms.Button
    Friend WithEvents btnExpiredWarningPasswordColor As System.Windows.Forms.Button
    Friend WithEvents cbConfirmDeleteSecret As System.Windows.Forms.CheckBox
    Friend WithEvents cbConfirmProgramExit As System.Windows.Forms.CheckBox
    Friend WithEvents cbLockWhenMinimized As System.Windows.Forms.CheckBox
    Friend WithEvents cbAlwaysOnTop As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents cbOnCloseMinimize As System.Windows.Forms.CheckBox
    Friend WithEvents tbAlwaysLoadFile As System.Windows.Forms.TextBox
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents rbAlwaysLoadThisFile As System.Windows.Forms.RadioButton
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents cbColumn_LastModfied As System.Windows.Forms.CheckBox
    Friend WithEvents rbReloadLastUsedFile As System.Windows.Forms.RadioButton
    Friend WithEvents rbDoNotLoadFile As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cbColumn_Created As System.Windows.Forms.CheckBox
    Friend WithEvents ofdOptions As System.Windows.Forms.OpenFileDialog
    Friend WithEvents cbAutoSaveWhenExit As System.Windows.Forms.CheckBox
    Friend WithEvents cbDefault_GeneratePassword As System.Windows.Forms.CheckBox
    Friend WithEvents cbMinimizeOnAutoComplete As System.Windows.Forms.CheckBox
    Friend WithEvents cbLoadOnStartup As System.Windows.Forms.CheckBox
    Friend WithEvents cbMinimizeToSystemTray As System.Windows.Forms.CheckBox
    Friend WithEvents cbMinimizeOnLock As System.Windows.Forms.CheckBox
    Friend WithEvents cbMinimizeOnOpenURL As System.Windows.Forms.CheckBox
End Class
