Partial Class frmGeneratePassword
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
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
        Me.btnHelp = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.cbCanContainSpaces = New System.Windows.Forms.CheckBox
        Me.btnGenerate = New System.Windows.Forms.Button
        Me.nudMustContainCharacters = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.cbMustStartWithACharacter = New System.Windows.Forms.CheckBox
        Me.cbCanContainSymbols = New System.Windows.Forms.CheckBox
        Me.cbCanContainDigits = New System.Windows.Forms.CheckBox
        Me.rbUpperCase = New System.Windows.Forms.RadioButton
        Me.rbLowerCase = New System.Windows.Forms.RadioButton
        Me.rbMixedCase = New System.Windows.Forms.RadioButton
        Me.cbCanContainCharacters = New System.Windows.Forms.CheckBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.tbPassword = New System.Windows.Forms.TextBox
        Me.epGeneratePassword = New System.Windows.Forms.ErrorProvider
        Me.hpGeneratePassword = New System.Windows.Forms.HelpProvider
        Me.GroupBox1.SuspendLayout()
        CType(Me.nudMustContainCharacters, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnHelp
        '
        Me.btnHelp.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnHelp.Location = New System.Drawing.Point(232, 254)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.TabIndex = 3
        Me.btnHelp.Text = "Help"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(152, 254)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Cancel"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(72, 254)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.AddRange(New System.Windows.Forms.Control() {Me.cbCanContainSpaces, Me.btnGenerate, Me.nudMustContainCharacters, Me.Label2, Me.Label1, Me.cbMustStartWithACharacter, Me.cbCanContainSymbols, Me.cbCanContainDigits, Me.rbUpperCase, Me.rbLowerCase, Me.rbMixedCase, Me.cbCanContainCharacters})
        Me.GroupBox1.Location = New System.Drawing.Point(3, 4)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(304, 212)
        Me.GroupBox1.TabIndex = 6
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "This password..."
        '
        'cbCanContainSpaces
        '
        Me.cbCanContainSpaces.Location = New System.Drawing.Point(16, 120)
        Me.cbCanContainSpaces.Name = "cbCanContainSpaces"
        Me.cbCanContainSpaces.Size = New System.Drawing.Size(152, 24)
        Me.cbCanContainSpaces.TabIndex = 6
        Me.cbCanContainSpaces.Text = "...can contain spaces"
        '
        'btnGenerate
        '
        Me.btnGenerate.Location = New System.Drawing.Point(224, 184)
        Me.btnGenerate.Name = "btnGenerate"
        Me.btnGenerate.TabIndex = 11
        Me.btnGenerate.Text = "Generate"
        '
        'nudMustContainCharacters
        '
        Me.nudMustContainCharacters.Location = New System.Drawing.Point(94, 176)
        Me.nudMustContainCharacters.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.nudMustContainCharacters.Name = "nudMustContainCharacters"
        Me.nudMustContainCharacters.Size = New System.Drawing.Size(50, 20)
        Me.nudMustContainCharacters.TabIndex = 8
        Me.nudMustContainCharacters.Value = New Decimal(New Integer() {8, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(144, 184)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 13)
        Me.Label2.TabIndex = 10
        Me.Label2.Text = "characters"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(16, 184)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(78, 13)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "...must contain"
        '
        'cbMustStartWithACharacter
        '
        Me.cbMustStartWithACharacter.Location = New System.Drawing.Point(16, 144)
        Me.cbMustStartWithACharacter.Name = "cbMustStartWithACharacter"
        Me.cbMustStartWithACharacter.Size = New System.Drawing.Size(184, 24)
        Me.cbMustStartWithACharacter.TabIndex = 7
        Me.cbMustStartWithACharacter.Text = "...must start with a character"
        '
        'cbCanContainSymbols
        '
        Me.cbCanContainSymbols.Location = New System.Drawing.Point(16, 96)
        Me.cbCanContainSymbols.Name = "cbCanContainSymbols"
        Me.cbCanContainSymbols.Size = New System.Drawing.Size(144, 24)
        Me.cbCanContainSymbols.TabIndex = 5
        Me.cbCanContainSymbols.Text = "...can contain Symbols"
        '
        'cbCanContainDigits
        '
        Me.cbCanContainDigits.Location = New System.Drawing.Point(16, 72)
        Me.cbCanContainDigits.Name = "cbCanContainDigits"
        Me.cbCanContainDigits.Size = New System.Drawing.Size(152, 24)
        Me.cbCanContainDigits.TabIndex = 4
        Me.cbCanContainDigits.Text = "...can contain Digits"
        '
        'rbUpperCase
        '
        Me.rbUpperCase.Location = New System.Drawing.Point(208, 48)
        Me.rbUpperCase.Name = "rbUpperCase"
        Me.rbUpperCase.Size = New System.Drawing.Size(88, 24)
        Me.rbUpperCase.TabIndex = 3
        Me.rbUpperCase.Text = "Upper case"
        '
        'rbLowerCase
        '
        Me.rbLowerCase.Location = New System.Drawing.Point(120, 48)
        Me.rbLowerCase.Name = "rbLowerCase"
        Me.rbLowerCase.Size = New System.Drawing.Size(88, 24)
        Me.rbLowerCase.TabIndex = 2
        Me.rbLowerCase.Text = "Lower case"
        '
        'rbMixedCase
        '
        Me.rbMixedCase.Checked = True
        Me.rbMixedCase.Location = New System.Drawing.Point(32, 48)
        Me.rbMixedCase.Name = "rbMixedCase"
        Me.rbMixedCase.Size = New System.Drawing.Size(88, 24)
        Me.rbMixedCase.TabIndex = 1
        Me.rbMixedCase.TabStop = True
        Me.rbMixedCase.Text = "Mixed case"
        '
        'cbCanContainCharacters
        '
        Me.cbCanContainCharacters.Checked = True
        Me.cbCanContainCharacters.CheckState = System.Windows.Forms.CheckState.Checked
        Me.cbCanContainCharacters.Location = New System.Drawing.Point(16, 24)
        Me.cbCanContainCharacters.Name = "cbCanContainCharacters"
        Me.cbCanContainCharacters.Size = New System.Drawing.Size(160, 24)
        Me.cbCanContainCharacters.TabIndex = 0
        Me.cbCanContainCharacters.Text = "...can contain Characters"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(16, 224)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(57, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Password:"
        '
        'tbPassword
        '
        Me.tbPassword.Enabled = False
        Me.tbPassword.Location = New System.Drawing.Point(80, 224)
        Me.tbPassword.Name = "tbPassword"
        Me.tbPassword.ReadOnly = True
        Me.tbPassword.Size = New System.Drawing.Size(208, 20)
        Me.tbPassword.TabIndex = 0
        Me.tbPassword.Text = ""
        '
        'epGeneratePassword
        '
        Me.epGeneratePassword.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.epGeneratePassword.DataMember = Nothing
        '
        'frmGeneratePassword
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(314, 280)
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.tbPassword, Me.Label3, Me.GroupBox1, Me.btnHelp, Me.btnCancel, Me.btnOK})
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmGeneratePassword"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Generate Password"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.nudMustContainCharacters, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents hpGeneratePassword As System.Windows.Forms.HelpProvider
    Friend WithEvents cbCanContainCharacters As System.Windows.Forms.CheckBox
    Friend WithEvents rbMixedCase As System.Windows.Forms.RadioButton
    Friend WithEvents rbLowerCase As System.Windows.Forms.RadioButton
    Friend WithEvents rbUpperCase As System.Windows.Forms.RadioButton
    Friend WithEvents cbCanContainDigits As System.Windows.Forms.CheckBox
    Friend WithEvents cbCanContainSymbols As System.Windows.Forms.CheckBox
    Friend WithEvents cbMustStartWithACharacter As System.Windows.Forms.CheckBox
    Friend WithEvents nudMustContainCharacters As System.Windows.Forms.NumericUpDown
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents btnGenerate As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents tbPassword As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents epGeneratePassword As System.Windows.Forms.ErrorProvider
    Friend WithEvents cbCanContainSpaces As System.Windows.Forms.CheckBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label

End Class
