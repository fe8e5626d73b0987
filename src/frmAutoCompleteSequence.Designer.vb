<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class frmAutoCompleteSequence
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
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnAutoSequenceInfo As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents tbParameter As System.Windows.Forms.TextBox
    Friend WithEvents btnAddAction As System.Windows.Forms.Button
    Friend WithEvents hpAutoCompleteSequence As System.Windows.Forms.HelpProvider
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents cbActions As System.Windows.Forms.ComboBox
    Friend WithEvents btnHelp As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents tbActions As System.Windows.Forms.TextBox

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAutoCompleteSequence))
        Me.Label1 = New System.Windows.Forms.Label
        Me.btnAutoSequenceInfo = New System.Windows.Forms.Button
        Me.btnOK = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.tbParameter = New System.Windows.Forms.TextBox
        Me.btnAddAction = New System.Windows.Forms.Button
        Me.hpAutoCompleteSequence = New System.Windows.Forms.HelpProvider
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.cbActions = New System.Windows.Forms.ComboBox
        Me.btnHelp = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.tbActions = New System.Windows.Forms.TextBox
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(432, 32)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "The 'Auto Complete Sequence' completes passwords and RDP screen sizes automaticly" & _
        "."
        '
        'btnAutoSequenceInfo
        '
        Me.btnAutoSequenceInfo.Location = New System.Drawing.Point(16, 56)
        Me.btnAutoSequenceInfo.Name = "btnAutoSequenceInfo"
        Me.btnAutoSequenceInfo.Size = New System.Drawing.Size(144, 24)
        Me.btnAutoSequenceInfo.TabIndex = 10
        Me.btnAutoSequenceInfo.Text = "Auto Sequence Info..."
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(472, 328)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(72, 24)
        Me.btnOK.TabIndex = 9
        Me.btnOK.Text = "OK"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(16, 56)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(80, 16)
        Me.Label2.TabIndex = 17
        Me.Label2.Text = "Parameter"
        '
        'tbParameter
        '
        Me.tbParameter.Location = New System.Drawing.Point(112, 56)
        Me.tbParameter.Name = "tbParameter"
        Me.tbParameter.Size = New System.Drawing.Size(176, 20)
        Me.tbParameter.TabIndex = 16
        Me.tbParameter.Text = ""
        '
        'btnAddAction
        '
        Me.btnAddAction.Location = New System.Drawing.Point(112, 120)
        Me.btnAddAction.Name = "btnAddAction"
        Me.btnAddAction.Size = New System.Drawing.Size(96, 23)
        Me.btnAddAction.TabIndex = 15
        Me.btnAddAction.Text = "Add Action"
        '
        'hpAutoCompleteSequence
        '
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.tbParameter)
        Me.GroupBox2.Controls.Add(Me.btnAddAction)
        Me.GroupBox2.Location = New System.Drawing.Point(272, 80)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(296, 160)
        Me.GroupBox2.TabIndex = 18
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Add Action"
        '
        'cbActions
        '
        Me.cbActions.Location = New System.Drawing.Point(120, 96)
        Me.cbActions.Name = "cbActions"
        Me.cbActions.Size = New System.Drawing.Size(128, 21)
        Me.cbActions.TabIndex = 17
        Me.cbActions.Text = "cbActions"
        '
        'btnHelp
        '
        Me.btnHelp.Location = New System.Drawing.Point(16, 328)
        Me.btnHelp.Name = "btnHelp"
        Me.btnHelp.Size = New System.Drawing.Size(70, 23)
        Me.btnHelp.TabIndex = 19
        Me.btnHelp.Text = "Help"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(384, 328)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(72, 24)
        Me.btnCancel.TabIndex = 26
        Me.btnCancel.Text = "Cancel"
        '
        'tbActions
        '
        Me.tbActions.Location = New System.Drawing.Point(8, 80)
        Me.tbActions.Multiline = True
        Me.tbActions.Name = "tbActions"
        Me.tbActions.Size = New System.Drawing.Size(256, 160)
        Me.tbActions.TabIndex = 27
        Me.tbActions.Text = ""
        '
        'frmAutoCompleteSequence
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 14)
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(584, 366)
        Me.ControlBox = False
        Me.Controls.Add(Me.tbActions)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnHelp)
        Me.GroupBox2.Controls.Add(Me.cbActions)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnAutoSequenceInfo)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmAutoCompleteSequence"
        Me.ShowInTaskbar = False
        Me.Text = "Auto Complete Sequence"
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
