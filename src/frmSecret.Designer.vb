<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSecret
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSecret))
        Me.Label9 = New System.Windows.Forms.Label
        Me.ttSecret = New System.Windows.Forms.ToolTip(Me.components)
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnGo = New System.Windows.Forms.Button
        Me.epSecret = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.tbURL = New System.Windows.Forms.TextBox
        Me.tbAutoCompleteSequence = New System.Windows.Forms.TextBox
        Me.cbNeverExpire = New System.Windows.Forms.CheckBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.nudDaysToLive = New System.Windows.Forms.NumericUpDown
        Me.dtpStartDate = New System.Windows.Forms.DateTimePicker
        Me.tbExpirationDate = New System.Windows.Forms.TextBox
        Me.tbUserName = New System.Windows.Forms.TextBox
        Me.btnSetAutoCompleteSequence = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.btnGoWithAutoComplete = New System.Windows.Forms.Button
        Me.tbPassword = New System.Windows.Forms.TextBox
        Me.labCreated = New System.Windows.Forms.Label
        Me.tbSecretName = New System.Windows.Forms.TextBox
        Me.hpSecret = New System.Windows.Forms.HelpProvider
        Me.btnGenerate = New System.Windows.Forms.Button
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnHelp = New System.Windows.Forms.Button
        Me.tbNota = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.btnCancel = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.btnUserNameCopy = New System.Windows.Forms.Button
        Me.btnPasswordCopy = New System.Windows.Forms.Button
        CType(Me.epSecret, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.nudDaysToLive, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(16, 128)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(128, 16)
        Me.Label9.TabIndex = 36
        Me.Label9.Text = "Start Date:"
        '
        'ttSecret
        '
        Me.ttSecret.AutoPopDelay = 2500
        Me.ttSecret.InitialDelay = 500
        Me.ttSecret.ReshowDelay = 100
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 296)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(128, 40)
        Me.Label1.TabIndex = 25
        Me.Label1.Text = "Auto Complete Sequence:"
        '
        'btnGo
        '
        Me.hpSecret.SetHelpKeyword(Me.btnGo, Nothing)
        Me.hpSecret.SetHelpNavigator(Me.btnGo, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnGo.Location = New System.Drawing.Point(400, 112)
        Me.btnGo.Name = "btnGo"
        Me.hpSecret.SetShowHelp(Me.btnGo, False)
        Me.btnGo.Size = New System.Drawing.Size(64, 23)
        Me.btnGo.TabIndex = 4
        Me.btnGo.Text = "Go"
        Me.ttSecret.SetToolTip(Me.btnGo, "Click here to open this site in default browser.")
        '
        'epSecret
        '
        Me.epSecret.BlinkRate = 250
        Me.epSecret.ContainerControl = Me
        '
        'tbURL
        '
        Me.tbURL.AccessibleDescription = "This is a field in user profile."
        Me.tbURL.AccessibleName = ""
        Me.hpSecret.SetHelpKeyword(Me.tbURL, Nothing)
        Me.hpSecret.SetHelpNavigator(Me.tbURL, System.Windows.Forms.HelpNavigator.Topic)
        Me.tbURL.Location = New System.Drawing.Point(160, 112)
        Me.tbURL.Name = "tbURL"
        Me.hpSecret.SetShowHelp(Me.tbURL, False)
        Me.tbURL.Size = New System.Drawing.Size(224, 20)
        Me.tbURL.TabIndex = 3
        Me.tbURL.Text = "http://"
        '
        'tbAutoCompleteSequence
        '
        Me.hpSecret.SetHelpKeyword(Me.tbAutoCompleteSequence, Nothing)
        Me.hpSecret.SetHelpNavigator(Me.tbAutoCompleteSequence, System.Windows.Forms.HelpNavigator.Topic)
        Me.tbAutoCompleteSequence.Location = New System.Drawing.Point(160, 296)
        Me.tbAutoCompleteSequence.Multiline = True
        Me.tbAutoCompleteSequence.Name = "tbAutoCompleteSequence"
        Me.tbAutoCompleteSequence.ReadOnly = True
        Me.hpSecret.SetShowHelp(Me.tbAutoCompleteSequence, False)
        Me.tbAutoCompleteSequence.Size = New System.Drawing.Size(224, 64)
        Me.tbAutoCompleteSequence.TabIndex = 8
        '
        'cbNeverExpire
        '
        Me.hpSecret.SetHelpKeyword(Me.cbNeverExpire, Nothing)
        Me.hpSecret.SetHelpNavigator(Me.cbNeverExpire, System.Windows.Forms.HelpNavigator.Topic)
        Me.cbNeverExpire.Location = New System.Drawing.Point(160, 200)
        Me.cbNeverExpire.Name = "cbNeverExpire"
        Me.hpSecret.SetShowHelp(Me.cbNeverExpire, False)
        Me.cbNeverExpire.Size = New System.Drawing.Size(232, 32)
        Me.cbNeverExpire.TabIndex = 17
        Me.cbNeverExpire.Text = "Never Expires:"
        Me.ttSecret.SetToolTip(Me.cbNeverExpire, "Set this if a secret never expires.")
        '
        'btnOK
        '
        Me.hpSecret.SetHelpKeyword(Me.btnOK, Nothing)
        Me.hpSecret.SetHelpNavigator(Me.btnOK, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnOK.Location = New System.Drawing.Point(281, 409)
        Me.btnOK.Name = "btnOK"
        Me.hpSecret.SetShowHelp(Me.btnOK, False)
        Me.btnOK.Size = New System.Drawing.Size(80, 23)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "&OK"
        '
        'nudDaysToLive
        '
        Me.hpSecret.SetHelpKeyword(Me.nudDaysToLive, Nothing)
        Me.hpSecret.SetHelpNavigator(Me.nudDaysToLive, System.Windows.Forms.HelpNavigator.Topic)
        Me.nudDaysToLive.Location = New System.Drawing.Point(160, 168)
        Me.nudDaysToLive.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.nudDaysToLive.Name = "nudDaysToLive"
        Me.hpSecret.SetShowHelp(Me.nudDaysToLive, False)
        Me.nudDaysToLive.Size = New System.Drawing.Size(56, 21)
        Me.nudDaysToLive.TabIndex = 16
        Me.nudDaysToLive.Value = New Decimal(New Integer() {365, 0, 0, 0})
        '
        'dtpStartDate
        '
        Me.hpSecret.SetHelpKeyword(Me.dtpStartDate, Nothing)
        Me.hpSecret.SetHelpNavigator(Me.dtpStartDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.dtpStartDate.Location = New System.Drawing.Point(160, 139)
        Me.dtpStartDate.Name = "dtpStartDate"
        Me.hpSecret.SetShowHelp(Me.dtpStartDate, False)
        Me.dtpStartDate.Size = New System.Drawing.Size(206, 21)
        Me.dtpStartDate.TabIndex = 35
        Me.dtpStartDate.Value = New Date(2005, 12, 17, 13, 17, 14, 843)
        '
        'tbExpirationDate
        '
        Me.hpSecret.SetHelpKeyword(Me.tbExpirationDate, Nothing)
        Me.hpSecret.SetHelpNavigator(Me.tbExpirationDate, System.Windows.Forms.HelpNavigator.Topic)
        Me.tbExpirationDate.Location = New System.Drawing.Point(160, 253)
        Me.tbExpirationDate.Name = "tbExpirationDate"
        Me.tbExpirationDate.ReadOnly = True
        Me.hpSecret.SetShowHelp(Me.tbExpirationDate, False)
        Me.tbExpirationDate.Size = New System.Drawing.Size(232, 21)
        Me.tbExpirationDate.TabIndex = 37
        '
        'tbUserName
        '
        Me.hpSecret.SetHelpKeyword(Me.tbUserName, Nothing)
        Me.hpSecret.SetHelpNavigator(Me.tbUserName, System.Windows.Forms.HelpNavigator.Topic)
        Me.tbUserName.Location = New System.Drawing.Point(160, 36)
        Me.tbUserName.Name = "tbUserName"
        Me.hpSecret.SetShowHelp(Me.tbUserName, False)
        Me.tbUserName.Size = New System.Drawing.Size(256, 21)
        Me.tbUserName.TabIndex = 1
        Me.tbUserName.Text = ""
        '
        'btnSetAutoCompleteSequence
        '
        Me.hpSecret.SetHelpKeyword(Me.btnSetAutoCompleteSequence, Nothing)
        Me.hpSecret.SetHelpNavigator(Me.btnSetAutoCompleteSequence, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnSetAutoCompleteSequence.Location = New System.Drawing.Point(400, 288)
        Me.btnSetAutoCompleteSequence.Name = "btnSetAutoCompleteSequence"
        Me.hpSecret.SetShowHelp(Me.btnSetAutoCompleteSequence, False)
        Me.btnSetAutoCompleteSequence.Size = New System.Drawing.Size(32, 23)
        Me.btnSetAutoCompleteSequence.TabIndex = 9
        Me.btnSetAutoCompleteSequence.Text = "Tbd"
        Me.ttSecret.SetToolTip(Me.btnSetAutoCompleteSequence, "Click here to enter the sequence of events needed to sign in automatically.")
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 344)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(128, 40)
        Me.Label2.TabIndex = 27
        Me.Label2.Text = "Last Modification Date:"
        '
        'btnGoWithAutoComplete
        '
        Me.hpSecret.SetHelpKeyword(Me.btnGoWithAutoComplete, Nothing)
        Me.hpSecret.SetHelpNavigator(Me.btnGoWithAutoComplete, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnGoWithAutoComplete.Location = New System.Drawing.Point(400, 328)
        Me.btnGoWithAutoComplete.Name = "btnGoWithAutoComplete"
        Me.hpSecret.SetShowHelp(Me.btnGoWithAutoComplete, False)
        Me.btnGoWithAutoComplete.Size = New System.Drawing.Size(64, 32)
        Me.btnGoWithAutoComplete.TabIndex = 10
        Me.btnGoWithAutoComplete.Text = "Go with Auto Complete"
        Me.ttSecret.SetToolTip(Me.btnGoWithAutoComplete, "Click here to go to the website to run the auto complete sequence.")
        '
        'tbPassword
        '
        Me.hpSecret.SetHelpKeyword(Me.tbPassword, Nothing)
        Me.hpSecret.SetHelpNavigator(Me.tbPassword, System.Windows.Forms.HelpNavigator.Topic)
        Me.tbPassword.Location = New System.Drawing.Point(160, 60)
        Me.tbPassword.Name = "tbPassword"
        Me.hpSecret.SetShowHelp(Me.tbPassword, False)
        Me.tbPassword.Size = New System.Drawing.Size(256, 21)
        Me.tbPassword.TabIndex = 2
        Me.tbPassword.Text = ""
        '
        'labCreated
        '
        Me.hpSecret.SetHelpKeyword(Me.labCreated, Nothing)
        Me.hpSecret.SetHelpNavigator(Me.labCreated, System.Windows.Forms.HelpNavigator.Topic)
        Me.labCreated.Location = New System.Drawing.Point(160, 352)
        Me.labCreated.Name = "labCreated"
        Me.hpSecret.SetShowHelp(Me.labCreated, False)
        Me.labCreated.Size = New System.Drawing.Size(64, 16)
        Me.labCreated.TabIndex = 29
        '
        'tbSecretName
        '
        Me.hpSecret.SetHelpKeyword(Me.tbSecretName, Nothing)
        Me.hpSecret.SetHelpNavigator(Me.tbSecretName, System.Windows.Forms.HelpNavigator.Topic)
        Me.tbSecretName.Location = New System.Drawing.Point(160, 12)
        Me.tbSecretName.Name = "tbSecretName"
        Me.hpSecret.SetShowHelp(Me.tbSecretName, False)
        Me.tbSecretName.Size = New System.Drawing.Size(256, 21)
        Me.tbSecretName.TabIndex = 0
        Me.tbSecretName.Text = ""
        '
        'hpSecret
        '
        Me.hpSecret.HelpNamespace = Nothing
        '
        'btnGenerate
        '
        Me.hpSecret.SetHelpKeyword(Me.btnGenerate, Nothing)
        Me.hpSecret.SetHelpNavigator(Me.btnGenerate, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnGenerate.Location = New System.Drawing.Point(424, 60)
        Me.btnGenerate.Name = "btnGenerate"
        Me.hpSecret.SetShowHelp(Me.btnGenerate, False)
        Me.btnGenerate.Size = New System.Drawing.Size(40, 21)
        Me.btnGenerate.TabIndex = 7
        Me.btnGenerate.Text = "Gen."
        Me.ttSecret.SetToolTip(Me.btnGenerate, "Click here to generate a new random password")
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 323)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(32, 16)
        Me.Label3.TabIndex = 28
        Me.Label3.Text = "Nota"
        '
        'btnHelp
        '
        Me.hpSecret.SetHelpKeyword(Me.btnHelp, Nothing)
        Me.hpSecret.SetHelpNavigator(Me.btnHelp, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnHelp.Image = CType(resources.GetObject("btnHelp.Image"), System.Drawing.Image)
        Me.btnHelp.Location = New System.Drawing.Point(222, 382)
        Me.btnHelp.Name = "btnHelp"
        Me.hpSecret.SetShowHelp(Me.btnHelp, False)
        Me.btnHelp.Size = New System.Drawing.Size(24, 21)
        Me.btnHelp.TabIndex = 40
        Me.ttSecret.SetToolTip(Me.btnHelp, "Click here for help.")
        '
        'tbNota
        '
        Me.hpSecret.SetHelpKeyword(Me.tbNota, Nothing)
        Me.hpSecret.SetHelpNavigator(Me.tbNota, System.Windows.Forms.HelpNavigator.Topic)
        Me.tbNota.Location = New System.Drawing.Point(48, 320)
        Me.tbNota.Multiline = True
        Me.tbNota.Name = "tbNota"
        Me.hpSecret.SetShowHelp(Me.tbNota, False)
        Me.tbNota.Size = New System.Drawing.Size(344, 72)
        Me.tbNota.TabIndex = 11
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(16, 171)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(128, 16)
        Me.Label8.TabIndex = 39
        Me.Label8.Text = "Days to Live:"
        '
        'btnCancel
        '
        Me.btnCancel.CausesValidation = False
        Me.hpSecret.SetHelpKeyword(Me.btnCancel, Nothing)
        Me.hpSecret.SetHelpNavigator(Me.btnCancel, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnCancel.Location = New System.Drawing.Point(371, 409)
        Me.btnCancel.Name = "btnCancel"
        Me.hpSecret.SetShowHelp(Me.btnCancel, False)
        Me.btnCancel.Size = New System.Drawing.Size(80, 23)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "&Cancel"
        '
        'GroupBox2
        '
        Me.hpSecret.SetHelpKeyword(Me.GroupBox2, Nothing)
        Me.hpSecret.SetHelpNavigator(Me.GroupBox2, System.Windows.Forms.HelpNavigator.Topic)
        Me.GroupBox2.Location = New System.Drawing.Point(4, 315)
        Me.GroupBox2.Name = "GroupBox2"
        Me.hpSecret.SetShowHelp(Me.GroupBox2, False)
        Me.GroupBox2.Size = New System.Drawing.Size(444, 2)
        Me.GroupBox2.TabIndex = 34
        Me.GroupBox2.TabStop = False
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(16, 114)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(128, 16)
        Me.Label7.TabIndex = 30
        Me.Label7.Text = "URL:"
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(16, 63)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(128, 16)
        Me.Label6.TabIndex = 33
        Me.Label6.Text = "Password:"
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(16, 38)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(128, 16)
        Me.Label5.TabIndex = 32
        Me.Label5.Text = "Username:"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(16, 15)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(128, 16)
        Me.Label4.TabIndex = 31
        Me.Label4.Text = "Secret Name:"
        '
        'btnUserNameCopy
        '
        Me.hpSecret.SetHelpKeyword(Me.btnUserNameCopy, Nothing)
        Me.hpSecret.SetHelpNavigator(Me.btnUserNameCopy, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnUserNameCopy.Location = New System.Drawing.Point(424, 36)
        Me.btnUserNameCopy.Name = "btnUserNameCopy"
        Me.hpSecret.SetShowHelp(Me.btnUserNameCopy, False)
        Me.btnUserNameCopy.Size = New System.Drawing.Size(40, 21)
        Me.btnUserNameCopy.TabIndex = 41
        Me.btnUserNameCopy.Text = "Copy"
        Me.ttSecret.SetToolTip(Me.btnUserNameCopy, "Click here to copy info onto the cliboard.")
        '
        'btnPasswordCopy
        '
        Me.hpSecret.SetHelpKeyword(Me.btnPasswordCopy, Nothing)
        Me.hpSecret.SetHelpNavigator(Me.btnPasswordCopy, System.Windows.Forms.HelpNavigator.Topic)
        Me.btnPasswordCopy.Location = New System.Drawing.Point(424, 84)
        Me.btnPasswordCopy.Name = "btnPasswordCopy"
        Me.hpSecret.SetShowHelp(Me.btnPasswordCopy, False)
        Me.btnPasswordCopy.Size = New System.Drawing.Size(40, 21)
        Me.btnPasswordCopy.TabIndex = 42
        Me.btnPasswordCopy.Text = "Copy"
        Me.ttSecret.SetToolTip(Me.btnPasswordCopy, "Click here to copy info onto the cliboard.")
        '
        'frmSecret
        '
        Me.AcceptButton = Me.btnOK
        Me.AccessibleDescription = "Use is to enter/edit a secret"
        Me.AccessibleName = "Secret"
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(464, 440)
        Me.Controls.Add(Me.btnPasswordCopy)
        Me.Controls.Add(Me.btnUserNameCopy)
        Me.Controls.Add(Me.btnHelp)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.nudDaysToLive)
        Me.Controls.Add(Me.dtpStartDate)
        Me.Controls.Add(Me.tbExpirationDate)
        Me.Controls.Add(Me.btnGenerate)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnSetAutoCompleteSequence)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnGoWithAutoComplete)
        Me.Controls.Add(Me.tbNota)
        Me.Controls.Add(Me.tbAutoCompleteSequence)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cbNeverExpire)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.btnGo)
        Me.Controls.Add(Me.labCreated)
        Me.Controls.Add(Me.tbURL)
        Me.Controls.Add(Me.tbPassword)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.tbSecretName)
        Me.Controls.Add(Me.tbUserName)
        Me.hpSecret.SetHelpKeyword(Me, "frmSecret.htm")
        Me.hpSecret.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.Topic)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmSecret"
        Me.hpSecret.SetShowHelp(Me, True)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Secret"
        CType(Me.epSecret, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.nudDaysToLive, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ttSecret As System.Windows.Forms.ToolTip
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnGo As System.Windows.Forms.Button
    Friend WithEvents epSecret As System.Windows.Forms.ErrorProvider
    Friend WithEvents tbURL As System.Windows.Forms.TextBox
    Friend WithEvents tbAutoCompleteSequence As System.Windows.Forms.TextBox
    Friend WithEvents cbNeverExpire As CheckBox
    Friend WithEvents btnOK As Button
    Friend WithEvents nudDaysToLive As NumericUpDown
    Friend WithEvents dtpStartDate As DateTimePicker
    Friend WithEvents tbExpirationDate As TextBox
    Friend WithEvents tbUserName As TextBox
    Friend WithEvents btnSetAutoCompleteSequence As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents btnGoWithAutoComplete As Button
    Friend WithEvents tbPassword As TextBox
    Friend WithEvents labCreated As Label
    Friend WithEvents tbSecretName As TextBox
    Friend WithEvents hpSecret As HelpProvider
    Friend WithEvents btnGenerate As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents btnHelp As Button
    Friend WithEvents tbNota As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents btnCancel As Button
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents btnUserNameCopy As Button
    Friend WithEvents btnPasswordCopy As Button

End Class
