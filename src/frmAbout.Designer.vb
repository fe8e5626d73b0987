Partial Class frmAbout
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
        Me.components = New System.ComponentModel.Container
        Me.hpAbout = New System.Windows.Forms.HelpProvider
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lbTitle = New System.Windows.Forms.Label
        Me.lbVersion = New System.Windows.Forms.Label
        Me.lbCopyright = New System.Windows.Forms.Label
        Me.labShareware = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.llBravetroBE = New System.Windows.Forms.LinkLabel
        Me.Label2 = New System.Windows.Forms.Label
        Me.llBravetroPandorabe = New System.Windows.Forms.LinkLabel
        Me.Label3 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.PictureBox2 = New System.Windows.Forms.PictureBox
        Me.lbWarning = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(8, 8)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(48, 48)
        Me.PictureBox1.TabIndex = 3
        Me.PictureBox1.TabStop = False
        '
        'lbTitle
        '
        Me.lbTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbTitle.Location = New System.Drawing.Point(64, 8)
        Me.lbTitle.Name = "lbTitle"
        Me.lbTitle.Size = New System.Drawing.Size(328, 20)
        Me.lbTitle.TabIndex = 4
        Me.lbTitle.Text = "Bravetro Secret Caretaker"
        '
        'lbVersion
        '
        Me.lbVersion.Location = New System.Drawing.Point(64, 32)
        Me.lbVersion.Name = "lbVersion"
        Me.lbVersion.Size = New System.Drawing.Size(328, 16)
        Me.lbVersion.TabIndex = 5
        Me.lbVersion.Text = "Version"
        '
        'lbCopyright
        '
        Me.lbCopyright.Location = New System.Drawing.Point(64, 50)
        Me.lbCopyright.Name = "lbCopyright"
        Me.lbCopyright.Size = New System.Drawing.Size(328, 16)
        Me.lbCopyright.TabIndex = 6
        Me.lbCopyright.Text = "Copyright"
        '
        'labShareware
        '
        Me.labShareware.Location = New System.Drawing.Point(64, 68)
        Me.labShareware.Name = "labShareware"
        Me.labShareware.Size = New System.Drawing.Size(328, 16)
        Me.labShareware.TabIndex = 7
        Me.labShareware.Text = "SHAREWARE"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(64, 94)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 16)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Web site:"
        '
        'llBravetroBE
        '
        Me.llBravetroBE.Location = New System.Drawing.Point(136, 94)
        Me.llBravetroBE.Name = "llBravetroBE"
        Me.llBravetroBE.Size = New System.Drawing.Size(256, 16)
        Me.llBravetroBE.TabIndex = 1
        Me.llBravetroBE.TabStop = True
        Me.llBravetroBE.Text = "www.vendor-site.example"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(64, 114)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 16)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "Feedback:"
        '
        'llBravetroPandorabe
        '
        Me.llBravetroPandorabe.Location = New System.Drawing.Point(136, 114)
        Me.llBravetroPandorabe.Name = "llBravetroPandorabe"
        Me.llBravetroPandorabe.Size = New System.Drawing.Size(256, 16)
        Me.llBravetroPandorabe.TabIndex = 2
        Me.llBravetroPandorabe.TabStop = True
        Me.llBravetroPandorabe.Text = "feedback@vendor-site.example"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 142)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(384, 16)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Thank you for using this program."
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.PictureBox2)
        Me.GroupBox1.Controls.Add(Me.lbWarning)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 166)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(384, 116)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Legal notice"
        '
        'PictureBox2
        '
        Me.PictureBox2.Location = New System.Drawing.Point(8, 20)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox2.TabIndex = 0
        Me.PictureBox2.TabStop = False
        '
        'lbWarning
        '
        Me.lbWarning.Location = New System.Drawing.Point(48, 18)
        Me.lbWarning.Name = "lbWarning"
        Me.lbWarning.Size = New System.Drawing.Size(328, 90)
        Me.lbWarning.TabIndex = 1
        Me.lbWarning.Text = "Warning"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(312, 292)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(80, 23)
        Me.btnOK.TabIndex = 0
        Me.btnOK.Text = "&OK"
        '
        'frmAbout
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.btnOK
        Me.ClientSize = New System.Drawing.Size(400, 324)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.lbTitle)
        Me.Controls.Add(Me.lbVersion)
        Me.Controls.Add(Me.lbCopyright)
        Me.Controls.Add(Me.labShareware)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.llBravetroBE)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.llBravetroPandorabe)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmAbout"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "About"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents hpAbout As System.Windows.Forms.HelpProvider
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents lbWarning As System.Windows.Forms.Label
    Friend WithEvents lbCopyright As System.Windows.Forms.Label
    Friend WithEvents labShareware As System.Windows.Forms.Label
    Friend WithEvents lbTitle As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents lbVersion As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents llBravetroBE As System.Windows.Forms.LinkLabel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents llBravetroPandorabe As System.Windows.Forms.LinkLabel
End Class
