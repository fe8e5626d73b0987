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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.hpOptions = New System.Windows.Forms.HelpProvider
        Me.cdOptions = New System.Windows.Forms.ColorDialog
        Me.ofdOptions = New System.Windows.Forms.OpenFileDialog
        Me.tcOptions = New System.Windows.Forms.TabControl
        Me.tpGeneral = New System.Windows.Forms.TabPage
        Me.cbAlwaysOnTop = New System.Windows.Forms.CheckBox
        Me.cbMinimizeToSystemTray = New System.Windows.Forms.CheckBox
        Me.cbOnCloseMinimize = New System.Windows.Forms.CheckBox
        Me.cbSaveWindowsSizeandPositionOnExit = New System.Windows.Forms.CheckBox
        Me.cbAutoSaveWhenExit = New System.Windows.Forms.CheckBox
        Me.cbConfirmDeleteSecret = New System.Windows.Forms.CheckBox
        Me.cbConfirmProgramExit = New System.Windows.Forms.CheckBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.cbDoubleClickAction = New System.Windows.Forms.ComboBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.cbEscapeKeypressAction = New System.Windows.Forms.ComboBox
        Me.tpSecurity = New System.Windows.Forms.TabPage
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.cbClearClipboardOnExit = New System.Windows.Forms.CheckBox
        Me.cbClearClipboardAfterSec = New System.Windows.Forms.CheckBox
        Me.nudClearClipboardSeconds = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.cbMinimizeOnAutoComplete = New System.Windows.Forms.CheckBox
        Me.cbMinimizeOnOpenURL = New System.Windows.Forms.CheckBox
        Me.cbMinimizeOnLock = New System.Windows.Forms.CheckBox
        Me.cbLockWhenMinimized = New System.Windows.Forms.CheckBox
        Me.tpView = New System.Windows.Forms.TabPage
        Me.cbShowToolbar = New System.Windows.Forms.CheckBox
        Me.cbShowStatusbar = New System.Windows.Forms.CheckBox
        Me.cbShowSensitiveInformation = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cbColumn_SecretName = New System.Windows.Forms.CheckBox
        Me.cbColumn_Username = New System.Windows.Forms.CheckBox
        Me.cbColumn_Password = New System.Windows.Forms.CheckBox
        Me.cbColumn_URL = New System.Windows.Forms.CheckBox
        Me.cbColumn_ValidDays = New System.Windows.Forms.CheckBox
        Me.cbColumn_Created = New System.Windows.Forms.CheckBox
        Me.cbColumn_LastModfied = New System.Windows.Forms.CheckBox
        Me.tpColors = New System.Windows.Forms.TabPage
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnExpiredPasswordColor = New System.Windows.Forms.Button
        Me.Label5 = New System.Windows.Forms.Label
        Me.btnExpiredWarningPasswordColor = New System.Windows.Forms.Button
        Me.Label6 = New System.Windows.Forms.Label
        Me.nudPasswordExpireWarningDays = New System.Windows.Forms.NumericUpDown
        Me.tpDefaultValues = New System.Windows.Forms.TabPage
        Me.Label7 = New System.Windows.Forms.Label
        Me.tbDefault_Username = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.tbDefault_Password = New System.Windows.Forms.TextBox
        Me.cbDefault_GeneratePassword = New System.Windows.Forms.CheckBox
        Me.cbDefault_NeverExpire = New System.Windows.Forms.CheckBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.nudDefault_Days = New System.Windows.Forms.NumericUpDown
        Me.tpStartup = New System.Windows.Forms.TabPage
        Me.cbLoadOnStartup = New System.Windows.Forms.CheckBox
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.rbDoNotLoadFile = New System.Windows.Forms.RadioButton
        Me.rbReloadLastUsedFile = New System.Windows.Forms.RadioButton
        Me.rbAlwaysLoadThisFile = New System.Windows.Forms.RadioButton
        Me.tbAlwaysLoadFile = New System.Windows.Forms.TextBox
        Me.btnBrowseAlwaysLoadFile = New System.Windows.Forms.Button
        Me.btnHelp = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        CType(Me.nudClearClipboardSeconds, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudPasswordExpireWarningDays, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudDefault_Days, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tcOptions.SuspendLayout()
        Me.tpGeneral.SuspendLayout()
        Me.tpSecurity.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.tpView.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.tpColors.SuspendLayout()
        Me.tpDefaultValues.SuspendLayout()
        Me.tpStartup.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'ofdOptions
        '
        Me.ofdOptions.Filter = "Secret files (*.sct)|*.sct|All files (*.*)|*.*"
        '
        'tcOptions
        '
        Me.tcOptions.Controls.Add(Me.tpGeneral)
        Me.tcOptions.Controls.Add(Me.tpSecurity)
        Me.tcOptions.Controls.Add(Me.tpView)
        Me.tcOptions.Controls.Add(Me.tpColors)
        Me.tcOptions.Controls.Add(Me.tpDefaultValues)
        Me.tcOptions.Controls.Add(Me.tpStartup)
        Me.tcOptions.Location = New System.Drawing.Point(8, 8)
        Me.tcOptions.Name = "tcOptions"
        Me.tcOptions.SelectedIndex = 0
        Me.tcOptions.Size = New System.Drawing.Size(408, 328)
        Me.tcOptions.TabIndex = 0
        '
        'tpGeneral
        '
        Me.tpGeneral.Controls.Add(Me.cbAlwaysOnTop)
        Me.tpGeneral.Controls.Add(Me.cbMinimizeToSystemTray)
        Me.tpGeneral.Controls.Add(Me.cbOnCloseMinimize)
        Me.tpGeneral.Controls.Add(Me.cbSaveWindowsSizeandPositionOnExit)
        Me.tpGeneral.Controls.Add(Me.cbAutoSaveWhenExit)
        Me.tpGeneral.Controls.Add(Me.cbConfirmDeleteSecret)
        Me.tpGeneral.Controls.Add(Me.cbConfirmProgramExit)
        Me.tpGeneral.Controls.Add(Me.Label1)
        Me.tpGeneral.Controls.Add(Me.cbDoubleClickAction)
        Me.tpGeneral.Controls.Add(Me.Label2)
        Me.tpGeneral.Controls.Add(Me.cbEscapeKeypressAction)
        Me.tpGeneral.Location = New System.Drawing.Point(4, 22)
        Me.tpGeneral.Name = "tpGeneral"
        Me.tpGeneral.Size = New System.Drawing.Size(400, 302)
        Me.tpGeneral.TabIndex = 0
        Me.tpGeneral.Text = "General"
        Me.tpGeneral.UseVisualStyleBackColor = True
        '
        'cbAlwaysOnTop
        '
        Me.cbAlwaysOnTop.Location = New System.Drawing.Point(8, 8)
        Me.cbAlwaysOnTop.Name = "cbAlwaysOnTop"
        Me.cbAlwaysOnTop.Size = New System.Drawing.Size(384, 20)
        Me.cbAlwaysOnTop.TabIndex = 0
        Me.cbAlwaysOnTop.Text = "Always on top"
        '
        'cbMinimizeToSystemTray
        '
        Me.cbMinimizeToSystemTray.Location = New System.Drawing.Point(8, 32)
        Me.cbMinimizeToSystemTray.Name = "cbMinimizeToSystemTray"
        Me.cbMinimizeToSystemTray.Size = New System.Drawing.Size(384, 20)
        Me.cbMinimizeToSystemTray.TabIndex = 1
        Me.cbMinimizeToSystemTray.Text = "Minimize to the system tray"
        '
        'cbOnCloseMinimize
        '
        Me.cbOnCloseMinimize.Location = New System.Drawing.Point(8, 56)
        Me.cbOnCloseMinimize.Name = "cbOnCloseMinimize"
        Me.cbOnCloseMinimize.Size = New System.Drawing.Size(384, 20)
        Me.cbOnCloseMinimize.TabIndex = 2
        Me.cbOnCloseMinimize.Text = "Minimize instead of closing when the window is closed"
        '
        'cbSaveWindowsSizeandPositionOnExit
        '
        Me.cbSaveWindowsSizeandPositionOnExit.Location = New System.Drawing.Point(8, 80)
        Me.cbSaveWindowsSizeandPositionOnExit.Name = "cbSaveWindowsSizeandPositionOnExit"
        Me.cbSaveWindowsSizeandPositionOnExit.Size = New System.Drawing.Size(384, 20)
        Me.cbSaveWindowsSizeandPositionOnExit.TabIndex = 3
        Me.cbSaveWindowsSizeandPositionOnExit.Text = "Save window size and position on exit"
        '
        'cbAutoSaveWhenExit
        '
        Me.cbAutoSaveWhenExit.Location = New System.Drawing.Point(8, 104)
        Me.cbAutoSaveWhenExit.Name = "cbAutoSaveWhenExit"
        Me.cbAutoSaveWhenExit.Size = New System.Drawing.Size(384, 20)
        Me.cbAutoSaveWhenExit.TabIndex = 4
        Me.cbAutoSaveWhenExit.Text = "Save the file automatically on exit"
        '
        'cbConfirmDeleteSecret
        '
        Me.cbConfirmDeleteSecret.Location = New System.Drawing.Point(8, 128)
        Me.cbConfirmDeleteSecret.Name = "cbConfirmDeleteSecret"
        Me.cbConfirmDeleteSecret.Size = New System.Drawing.Size(384, 20)
        Me.cbConfirmDeleteSecret.TabIndex = 5
        Me.cbConfirmDeleteSecret.Text = "Confirm before deleting a secret"
        '
        'cbConfirmProgramExit
        '
        Me.cbConfirmProgramExit.Location = New System.Drawing.Point(8, 152)
        Me.cbConfirmProgramExit.Name = "cbConfirmProgramExit"
        Me.cbConfirmProgramExit.Size = New System.Drawing.Size(384, 20)
        Me.cbConfirmProgramExit.TabIndex = 6
        Me.cbConfirmProgramExit.Text = "Confirm before exiting the program"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 191)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(152, 16)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Double-click action:"
        '
        'cbDoubleClickAction
        '
        Me.cbDoubleClickAction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbDoubleClickAction.Location = New System.Drawing.Point(168, 188)
        Me.cbDoubleClickAction.Name = "cbDoubleClickAction"
        Me.cbDoubleClickAction.Size = New System.Drawing.Size(224, 21)
        Me.cbDoubleClickAction.TabIndex = 8
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 219)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(152, 16)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Escape key action:"
        '
        'cbEscapeKeypressAction
        '
        Me.cbEscapeKeypressAction.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbEscapeKeypressAction.Location = New System.Drawing.Point(168, 216)
        Me.cbEscapeKeypressAction.Name = "cbEscapeKeypressAction"
        Me.cbEscapeKeypressAction.Size = New System.Drawing.Size(224, 21)
        Me.cbEscapeKeypressAction.TabIndex = 10
        '
        'tpSecurity
        '
        Me.tpSecurity.Controls.Add(Me.GroupBox3)
        Me.tpSecurity.Controls.Add(Me.cbMinimizeOnAutoComplete)
        Me.tpSecurity.Controls.Add(Me.cbMinimizeOnOpenURL)
        Me.tpSecurity.Controls.Add(Me.cbMinimizeOnLock)
        Me.tpSecurity.Controls.Add(Me.cbLockWhenMinimized)
        Me.tpSecurity.Location = New System.Drawing.Point(4, 22)
        Me.tpSecurity.Name = "tpSecurity"
        Me.tpSecurity.Size = New System.Drawing.Size(400, 302)
        Me.tpSecurity.TabIndex = 1
        Me.tpSecurity.Text = "Security"
        Me.tpSecurity.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.cbClearClipboardOnExit)
        Me.GroupBox3.Controls.Add(Me.cbClearClipboardAfterSec)
        Me.GroupBox3.Controls.Add(Me.nudClearClipboardSeconds)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Location = New System.Drawing.Point(8, 8)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(384, 80)
        Me.GroupBox3.TabIndex = 0
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Clipboard"
        '
        'cbClearClipboardOnExit
        '
        Me.cbClearClipboardOnExit.Location = New System.Drawing.Point(8, 20)
        Me.cbClearClipboardOnExit.Name = "cbClearClipboardOnExit"
        Me.cbClearClipboardOnExit.Size = New System.Drawing.Size(368, 20)
        Me.cbClearClipboardOnExit.TabIndex = 0
        Me.cbClearClipboardOnExit.Text = "Clear the clipboard on exit"
        '
        'cbClearClipboardAfterSec
        '
        Me.cbClearClipboardAfterSec.Location = New System.Drawing.Point(8, 46)
        Me.cbClearClipboardAfterSec.Name = "cbClearClipboardAfterSec"
        Me.cbClearClipboardAfterSec.Size = New System.Drawing.Size(168, 20)
        Me.cbClearClipboardAfterSec.TabIndex = 1
        Me.cbClearClipboardAfterSec.Text = "Clear the clipboard after"
        '
        'nudClearClipboardSeconds
        '
        Me.nudClearClipboardSeconds.Enabled = False
        Me.nudClearClipboardSeconds.Location = New System.Drawing.Point(184, 46)
        Me.nudClearClipboardSeconds.Maximum = New Decimal(New Integer() {86400, 0, 0, 0})
        Me.nudClearClipboardSeconds.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudClearClipboardSeconds.Name = "nudClearClipboardSeconds"
        Me.nudClearClipboardSeconds.Size = New System.Drawing.Size(72, 20)
        Me.nudClearClipboardSeconds.TabIndex = 2
        Me.nudClearClipboardSeconds.Value = New Decimal(New Integer() {120, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(264, 49)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(104, 16)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "seconds"
        '
        'cbMinimizeOnAutoComplete
        '
        Me.cbMinimizeOnAutoComplete.Location = New System.Drawing.Point(8, 100)
        Me.cbMinimizeOnAutoComplete.Name = "cbMinimizeOnAutoComplete"
        Me.cbMinimizeOnAutoComplete.Size = New System.Drawing.Size(384, 20)
        Me.cbMinimizeOnAutoComplete.TabIndex = 1
        Me.cbMinimizeOnAutoComplete.Text = "Minimize when an action is complete"
        '
        'cbMinimizeOnOpenURL
        '
        Me.cbMinimizeOnOpenURL.Location = New System.Drawing.Point(8, 124)
        Me.cbMinimizeOnOpenURL.Name = "cbMinimizeOnOpenURL"
        Me.cbMinimizeOnOpenURL.Size = New System.Drawing.Size(384, 20)
        Me.cbMinimizeOnOpenURL.TabIndex = 2
        Me.cbMinimizeOnOpenURL.Text = "Minimize when a URL is opened"
        '
        'cbMinimizeOnLock
        '
        Me.cbMinimizeOnLock.Location = New System.Drawing.Point(8, 148)
        Me.cbMinimizeOnLock.Name = "cbMinimizeOnLock"
        Me.cbMinimizeOnLock.Size = New System.Drawing.Size(384, 20)
        Me.cbMinimizeOnLock.TabIndex = 3
        Me.cbMinimizeOnLock.Text = "Minimize when the workspace is locked"
        '
        'cbLockWhenMinimized
        '
        Me.cbLockWhenMinimized.Location = New System.Drawing.Point(8, 172)
        Me.cbLockWhenMinimized.Name = "cbLockWhenMinimized"
        Me.cbLockWhenMinimized.Size = New System.Drawing.Size(384, 20)
        Me.cbLockWhenMinimized.TabIndex = 4
        Me.cbLockWhenMinimized.Text = "Lock the workspace when minimized"
        '
        'tpView
        '
        Me.tpView.Controls.Add(Me.cbShowToolbar)
        Me.tpView.Controls.Add(Me.cbShowStatusbar)
        Me.tpView.Controls.Add(Me.cbShowSensitiveInformation)
        Me.tpView.Controls.Add(Me.GroupBox1)
        Me.tpView.Location = New System.Drawing.Point(4, 22)
        Me.tpView.Name = "tpView"
        Me.tpView.Size = New System.Drawing.Size(400, 302)
        Me.tpView.TabIndex = 2
        Me.tpView.Text = "View"
        Me.tpView.UseVisualStyleBackColor = True
        '
        'cbShowToolbar
        '
        Me.cbShowToolbar.Location = New System.Drawing.Point(8, 8)
        Me.cbShowToolbar.Name = "cbShowToolbar"
        Me.cbShowToolbar.Size = New System.Drawing.Size(384, 20)
        Me.cbShowToolbar.TabIndex = 0
        Me.cbShowToolbar.Text = "Show the toolbar"
        '
        'cbShowStatusbar
        '
        Me.cbShowStatusbar.Location = New System.Drawing.Point(8, 32)
        Me.cbShowStatusbar.Name = "cbShowStatusbar"
        Me.cbShowStatusbar.Size = New System.Drawing.Size(384, 20)
        Me.cbShowStatusbar.TabIndex = 1
        Me.cbShowStatusbar.Text = "Show the status bar"
        '
        'cbShowSensitiveInformation
        '
        Me.cbShowSensitiveInformation.Location = New System.Drawing.Point(8, 56)
        Me.cbShowSensitiveInformation.Name = "cbShowSensitiveInformation"
        Me.cbShowSensitiveInformation.Size = New System.Drawing.Size(384, 20)
        Me.cbShowSensitiveInformation.TabIndex = 2
        Me.cbShowSensitiveInformation.Text = "Show passwords in the list"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cbColumn_SecretName)
        Me.GroupBox1.Controls.Add(Me.cbColumn_Username)
        Me.GroupBox1.Controls.Add(Me.cbColumn_Password)
        Me.GroupBox1.Controls.Add(Me.cbColumn_URL)
        Me.GroupBox1.Controls.Add(Me.cbColumn_ValidDays)
        Me.GroupBox1.Controls.Add(Me.cbColumn_Created)
        Me.GroupBox1.Controls.Add(Me.cbColumn_LastModfied)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 88)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(384, 196)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Columns"
        '
        'cbColumn_SecretName
        '
        Me.cbColumn_SecretName.Location = New System.Drawing.Point(16, 20)
        Me.cbColumn_SecretName.Name = "cbColumn_SecretName"
        Me.cbColumn_SecretName.Size = New System.Drawing.Size(352, 20)
        Me.cbColumn_SecretName.TabIndex = 0
        Me.cbColumn_SecretName.Text = "Secret name"
        '
        'cbColumn_Username
        '
        Me.cbColumn_Username.Location = New System.Drawing.Point(16, 44)
        Me.cbColumn_Username.Name = "cbColumn_Username"
        Me.cbColumn_Username.Size = New System.Drawing.Size(352, 20)
        Me.cbColumn_Username.TabIndex = 1
        Me.cbColumn_Username.Text = "Username"
        '
        'cbColumn_Password
        '
        Me.cbColumn_Password.Location = New System.Drawing.Point(16, 68)
        Me.cbColumn_Password.Name = "cbColumn_Password"
        Me.cbColumn_Password.Size = New System.Drawing.Size(352, 20)
        Me.cbColumn_Password.TabIndex = 2
        Me.cbColumn_Password.Text = "Password"
        '
        'cbColumn_URL
        '
        Me.cbColumn_URL.Location = New System.Drawing.Point(16, 92)
        Me.cbColumn_URL.Name = "cbColumn_URL"
        Me.cbColumn_URL.Size = New System.Drawing.Size(352, 20)
        Me.cbColumn_URL.TabIndex = 3
        Me.cbColumn_URL.Text = "URL"
        '
        'cbColumn_ValidDays
        '
        Me.cbColumn_ValidDays.Location = New System.Drawing.Point(16, 116)
        Me.cbColumn_ValidDays.Name = "cbColumn_ValidDays"
        Me.cbColumn_ValidDays.Size = New System.Drawing.Size(352, 20)
        Me.cbColumn_ValidDays.TabIndex = 4
        Me.cbColumn_ValidDays.Text = "Valid days"
        '
        'cbColumn_Created
        '
        Me.cbColumn_Created.Location = New System.Drawing.Point(16, 140)
        Me.cbColumn_Created.Name = "cbColumn_Created"
        Me.cbColumn_Created.Size = New System.Drawing.Size(352, 20)
        Me.cbColumn_Created.TabIndex = 5
        Me.cbColumn_Created.Text = "Created"
        '
        'cbColumn_LastModfied
        '
        Me.cbColumn_LastModfied.Location = New System.Drawing.Point(16, 164)
        Me.cbColumn_LastModfied.Name = "cbColumn_LastModfied"
        Me.cbColumn_LastModfied.Size = New System.Drawing.Size(352, 20)
        Me.cbColumn_LastModfied.TabIndex = 6
        Me.cbColumn_LastModfied.Text = "Last modified"
        '
        'tpColors
        '
        Me.tpColors.Controls.Add(Me.Label4)
        Me.tpColors.Controls.Add(Me.btnExpiredPasswordColor)
        Me.tpColors.Controls.Add(Me.Label5)
        Me.tpColors.Controls.Add(Me.btnExpiredWarningPasswordColor)
        Me.tpColors.Controls.Add(Me.Label6)
        Me.tpColors.Controls.Add(Me.nudPasswordExpireWarningDays)
        Me.tpColors.Location = New System.Drawing.Point(4, 22)
        Me.tpColors.Name = "tpColors"
        Me.tpColors.Size = New System.Drawing.Size(400, 302)
        Me.tpColors.TabIndex = 3
        Me.tpColors.Text = "Colors"
        Me.tpColors.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(8, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(200, 16)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = "Expired passwords:"
        '
        'btnExpiredPasswordColor
        '
        Me.btnExpiredPasswordColor.BackColor = System.Drawing.Color.Red
        Me.btnExpiredPasswordColor.Location = New System.Drawing.Point(216, 8)
        Me.btnExpiredPasswordColor.Name = "btnExpiredPasswordColor"
        Me.btnExpiredPasswordColor.Size = New System.Drawing.Size(56, 23)
        Me.btnExpiredPasswordColor.TabIndex = 1
        Me.btnExpiredPasswordColor.Text = ""
        Me.btnExpiredPasswordColor.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(8, 45)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(200, 16)
        Me.Label5.TabIndex = 2
        Me.Label5.Text = "Passwords about to expire:"
        '
        'btnExpiredWarningPasswordColor
        '
        Me.btnExpiredWarningPasswordColor.BackColor = System.Drawing.Color.Orange
        Me.btnExpiredWarningPasswordColor.Location = New System.Drawing.Point(216, 40)
        Me.btnExpiredWarningPasswordColor.Name = "btnExpiredWarningPasswordColor"
        Me.btnExpiredWarningPasswordColor.Size = New System.Drawing.Size(56, 23)
        Me.btnExpiredWarningPasswordColor.TabIndex = 3
        Me.btnExpiredWarningPasswordColor.Text = ""
        Me.btnExpiredWarningPasswordColor.UseVisualStyleBackColor = False
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 77)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(200, 16)
        Me.Label6.TabIndex = 4
        Me.Label6.Text = "Days before expiry to warn:"
        '
        'nudPasswordExpireWarningDays
        '
        Me.nudPasswordExpireWarningDays.Location = New System.Drawing.Point(216, 74)
        Me.nudPasswordExpireWarningDays.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.nudPasswordExpireWarningDays.Name = "nudPasswordExpireWarningDays"
        Me.nudPasswordExpireWarningDays.Size = New System.Drawing.Size(72, 20)
        Me.nudPasswordExpireWarningDays.TabIndex = 5
        Me.nudPasswordExpireWarningDays.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'tpDefaultValues
        '
        Me.tpDefaultValues.Controls.Add(Me.Label7)
        Me.tpDefaultValues.Controls.Add(Me.tbDefault_Username)
        Me.tpDefaultValues.Controls.Add(Me.Label8)
        Me.tpDefaultValues.Controls.Add(Me.tbDefault_Password)
        Me.tpDefaultValues.Controls.Add(Me.cbDefault_GeneratePassword)
        Me.tpDefaultValues.Controls.Add(Me.cbDefault_NeverExpire)
        Me.tpDefaultValues.Controls.Add(Me.Label9)
        Me.tpDefaultValues.Controls.Add(Me.nudDefault_Days)
        Me.tpDefaultValues.Location = New System.Drawing.Point(4, 22)
        Me.tpDefaultValues.Name = "tpDefaultValues"
        Me.tpDefaultValues.Size = New System.Drawing.Size(400, 302)
        Me.tpDefaultValues.TabIndex = 4
        Me.tpDefaultValues.Text = "Default Values"
        Me.tpDefaultValues.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(8, 11)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(120, 16)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "Username:"
        '
        'tbDefault_Username
        '
        Me.tbDefault_Username.Location = New System.Drawing.Point(136, 8)
        Me.tbDefault_Username.Name = "tbDefault_Username"
        Me.tbDefault_Username.Size = New System.Drawing.Size(256, 20)
        Me.tbDefault_Username.TabIndex = 1
        Me.tbDefault_Username.Text = ""
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(8, 39)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(120, 16)
        Me.Label8.TabIndex = 2
        Me.Label8.Text = "Password:"
        '
        'tbDefault_Password
        '
        Me.tbDefault_Password.Location = New System.Drawing.Point(136, 36)
        Me.tbDefault_Password.Name = "tbDefault_Password"
        Me.tbDefault_Password.PasswordChar = "*"c
        Me.tbDefault_Password.Size = New System.Drawing.Size(256, 20)
        Me.tbDefault_Password.TabIndex = 3
        Me.tbDefault_Password.Text = ""
        '
        'cbDefault_GeneratePassword
        '
        Me.cbDefault_GeneratePassword.Location = New System.Drawing.Point(136, 62)
        Me.cbDefault_GeneratePassword.Name = "cbDefault_GeneratePassword"
        Me.cbDefault_GeneratePassword.Size = New System.Drawing.Size(256, 20)
        Me.cbDefault_GeneratePassword.TabIndex = 4
        Me.cbDefault_GeneratePassword.Text = "Generate a random password"
        '
        'cbDefault_NeverExpire
        '
        Me.cbDefault_NeverExpire.Location = New System.Drawing.Point(136, 86)
        Me.cbDefault_NeverExpire.Name = "cbDefault_NeverExpire"
        Me.cbDefault_NeverExpire.Size = New System.Drawing.Size(256, 20)
        Me.cbDefault_NeverExpire.TabIndex = 5
        Me.cbDefault_NeverExpire.Text = "Never expires"
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(8, 119)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(120, 16)
        Me.Label9.TabIndex = 6
        Me.Label9.Text = "Days to live:"
        '
        'nudDefault_Days
        '
        Me.nudDefault_Days.Location = New System.Drawing.Point(136, 116)
        Me.nudDefault_Days.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.nudDefault_Days.Name = "nudDefault_Days"
        Me.nudDefault_Days.Size = New System.Drawing.Size(72, 20)
        Me.nudDefault_Days.TabIndex = 7
        Me.nudDefault_Days.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'tpStartup
        '
        Me.tpStartup.Controls.Add(Me.cbLoadOnStartup)
        Me.tpStartup.Controls.Add(Me.GroupBox2)
        Me.tpStartup.Location = New System.Drawing.Point(4, 22)
        Me.tpStartup.Name = "tpStartup"
        Me.tpStartup.Size = New System.Drawing.Size(400, 302)
        Me.tpStartup.TabIndex = 5
        Me.tpStartup.Text = "Startup"
        Me.tpStartup.UseVisualStyleBackColor = True
        '
        'cbLoadOnStartup
        '
        Me.cbLoadOnStartup.Location = New System.Drawing.Point(8, 8)
        Me.cbLoadOnStartup.Name = "cbLoadOnStartup"
        Me.cbLoadOnStartup.Size = New System.Drawing.Size(384, 20)
        Me.cbLoadOnStartup.TabIndex = 0
        Me.cbLoadOnStartup.Text = "Start with Windows"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.rbDoNotLoadFile)
        Me.GroupBox2.Controls.Add(Me.rbReloadLastUsedFile)
        Me.GroupBox2.Controls.Add(Me.rbAlwaysLoadThisFile)
        Me.GroupBox2.Controls.Add(Me.tbAlwaysLoadFile)
        Me.GroupBox2.Controls.Add(Me.btnBrowseAlwaysLoadFile)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 36)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(384, 128)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "File to open at startup"
        '
        'rbDoNotLoadFile
        '
        Me.rbDoNotLoadFile.Location = New System.Drawing.Point(16, 20)
        Me.rbDoNotLoadFile.Name = "rbDoNotLoadFile"
        Me.rbDoNotLoadFile.Size = New System.Drawing.Size(352, 20)
        Me.rbDoNotLoadFile.TabIndex = 0
        Me.rbDoNotLoadFile.Text = "Do not open a file"
        '
        'rbReloadLastUsedFile
        '
        Me.rbReloadLastUsedFile.Location = New System.Drawing.Point(16, 44)
        Me.rbReloadLastUsedFile.Name = "rbReloadLastUsedFile"
        Me.rbReloadLastUsedFile.Size = New System.Drawing.Size(352, 20)
        Me.rbReloadLastUsedFile.TabIndex = 1
        Me.rbReloadLastUsedFile.Text = "Reopen the last used file"
        '
        'rbAlwaysLoadThisFile
        '
        Me.rbAlwaysLoadThisFile.Location = New System.Drawing.Point(16, 68)
        Me.rbAlwaysLoadThisFile.Name = "rbAlwaysLoadThisFile"
        Me.rbAlwaysLoadThisFile.Size = New System.Drawing.Size(352, 20)
        Me.rbAlwaysLoadThisFile.TabIndex = 2
        Me.rbAlwaysLoadThisFile.Text = "Always open this file:"
        '
        'tbAlwaysLoadFile
        '
        Me.tbAlwaysLoadFile.Location = New System.Drawing.Point(32, 94)
        Me.tbAlwaysLoadFile.Name = "tbAlwaysLoadFile"
        Me.tbAlwaysLoadFile.Size = New System.Drawing.Size(304, 20)
        Me.tbAlwaysLoadFile.TabIndex = 3
        Me.tbAlwaysLoadFile.Text = ""
        '
        'btnBrowseAlwaysLoadFile
        '
        Me.btnBrowseAlwaysLoadFile.Enabled = False
        Me.btnBrowseAlwaysLoadFile.Location = New System.Drawing.Point(344, 93)
        Me.btnBrowseAlwaysLoadFile.Name = "btnBrowseAlwaysLoadFile"
        Me.btnBrowseAlwaysLoadFile.Size = New System.Drawing.Size(28, 22)
        Me.btnBrowseAlwaysLoadFile.TabIndex = 4
        Me.btnBrowseAlwaysLoadFile.Text = "..."
        '
        'btnHelp
        '
        Me.btnHelp.Location = New System.Drawing.Point(8, 344)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(24, 23)
        Me.btnHelp.TabIndex = 3
        Me.btnHelp.Text = "?"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(248, 344)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 23)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "&OK"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(336, 344)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(80, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "&Cancel"
        '
        'frmOptions
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(424, 376)
        Me.Controls.Add(Me.tcOptions)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmOptions"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Options"
        CType(Me.nudClearClipboardSeconds, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudPasswordExpireWarningDays, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudDefault_Days, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tcOptions.ResumeLayout(False)
        Me.tpGeneral.ResumeLayout(False)
        Me.tpSecurity.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.tpView.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.tpColors.ResumeLayout(False)
        Me.tpDefaultValues.ResumeLayout(False)
        Me.tpStartup.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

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
    Friend WithEvents btnBrowseAlwaysLoadFile As System.Windows.Forms.Button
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
