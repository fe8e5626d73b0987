<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.msMain = New System.Windows.Forms.MenuStrip
        Me.mnuFile = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileNew = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileOpen = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileSave = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileSaveAs = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileMRUSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.mnuFileSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuFileSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuFileLock = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileExitSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.mnuFileExit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileExport = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileExportHTML = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileExportXML = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFileExportCSV = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFilePrintPreview = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuFilePrint = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuToolsOptions = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpRegister = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelpAbout = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSecret = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSecretNew = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSecretEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSecretDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSecretSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.mnuSecretCopyUserName = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSecretCopyPassword = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSecretOpenURL = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuSecretAutoComplete = New System.Windows.Forms.ToolStripMenuItem
        Me.tsbNew = New System.Windows.Forms.ToolStripButton
        Me.tsbEdit = New System.Windows.Forms.ToolStripButton
        Me.tsbDelete = New System.Windows.Forms.ToolStripButton
        Me.tsbSeparator = New System.Windows.Forms.ToolStripSeparator
        Me.tsbCopyUserName = New System.Windows.Forms.ToolStripButton
        Me.tsbCopyPassword = New System.Windows.Forms.ToolStripButton
        Me.tsbOpenURL = New System.Windows.Forms.ToolStripButton
        Me.tsbAutoComplete = New System.Windows.Forms.ToolStripButton
        Me.mnuTools = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuHelp = New System.Windows.Forms.ToolStripMenuItem
        Me.tsMain = New System.Windows.Forms.ToolStrip
        Me.lvSecrets = New System.Windows.Forms.ListView
        Me.ssMain = New System.Windows.Forms.StatusStrip
        Me.tsslMessage = New System.Windows.Forms.ToolStripStatusLabel
        Me.niMain = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.tmrStatus = New System.Windows.Forms.Timer(Me.components)
        Me.ofdMain = New System.Windows.Forms.OpenFileDialog
        Me.sfdMain = New System.Windows.Forms.SaveFileDialog
        Me.sfdExport = New System.Windows.Forms.SaveFileDialog
        Me.ppdMain = New System.Windows.Forms.PrintPreviewDialog
        Me.pdMain = New System.Windows.Forms.PrintDialog
        Me.msMain.SuspendLayout()
        Me.ssMain.SuspendLayout()
        Me.SuspendLayout()
        '
        'msMain
        '
        Me.msMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFile, Me.mnuSecret, Me.mnuTools, Me.mnuHelp})
        Me.msMain.Location = New System.Drawing.Point(0, 0)
        Me.msMain.Name = "msMain"
        Me.msMain.Size = New System.Drawing.Size(632, 24)
        Me.msMain.TabIndex = 0
        '
        'mnuFile
        '
        Me.mnuFile.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileNew, Me.mnuFileOpen, Me.mnuFileSave, Me.mnuFileSaveAs, Me.mnuFileSeparator1, Me.mnuFileExport, Me.mnuFilePrintPreview, Me.mnuFilePrint, Me.mnuFileSeparator2, Me.mnuFileLock, Me.mnuFileMRUSeparator, Me.mnuFileExitSeparator, Me.mnuFileExit})
        Me.mnuFile.Name = "mnuFile"
        Me.mnuFile.Text = "&File"
        '
        'mnuFileNew
        '
        Me.mnuFileNew.Name = "mnuFileNew"
        Me.mnuFileNew.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.mnuFileNew.Text = "&New"
        '
        'mnuFileOpen
        '
        Me.mnuFileOpen.Name = "mnuFileOpen"
        Me.mnuFileOpen.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.mnuFileOpen.Text = "&Open..."
        '
        'mnuFileSave
        '
        Me.mnuFileSave.Name = "mnuFileSave"
        Me.mnuFileSave.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.mnuFileSave.Text = "&Save"
        '
        'mnuFileSaveAs
        '
        Me.mnuFileSaveAs.Name = "mnuFileSaveAs"
        Me.mnuFileSaveAs.Text = "Save &As..."
        '
        'mnuFileMRUSeparator
        '
        Me.mnuFileMRUSeparator.Name = "mnuFileMRUSeparator"
        '
        'mnuFileSeparator1
        '
        Me.mnuFileSeparator1.Name = "mnuFileSeparator1"
        '
        'mnuFileExport
        '
        Me.mnuFileExport.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuFileExportHTML, Me.mnuFileExportXML, Me.mnuFileExportCSV})
        Me.mnuFileExport.Name = "mnuFileExport"
        Me.mnuFileExport.Text = "&Export"
        '
        'mnuFileExportHTML
        '
        Me.mnuFileExportHTML.Name = "mnuFileExportHTML"
        Me.mnuFileExportHTML.Text = "&HTML..."
        '
        'mnuFileExportXML
        '
        Me.mnuFileExportXML.Name = "mnuFileExportXML"
        Me.mnuFileExportXML.Text = "&XML..."
        '
        'mnuFileExportCSV
        '
        Me.mnuFileExportCSV.Name = "mnuFileExportCSV"
        Me.mnuFileExportCSV.Text = "&CSV..."
        '
        'mnuFilePrintPreview
        '
        Me.mnuFilePrintPreview.Name = "mnuFilePrintPreview"
        Me.mnuFilePrintPreview.Text = "Print Pre&view..."
        '
        'mnuFilePrint
        '
        Me.mnuFilePrint.Name = "mnuFilePrint"
        Me.mnuFilePrint.Text = "&Print..."
        '
        'mnuToolsOptions
        '
        Me.mnuToolsOptions.Name = "mnuToolsOptions"
        Me.mnuToolsOptions.Text = "&Options..."
        '
        'mnuHelpRegister
        '
        Me.mnuHelpRegister.Name = "mnuHelpRegister"
        Me.mnuHelpRegister.Text = "&Register..."
        '
        'mnuHelpAbout
        '
        Me.mnuHelpAbout.Name = "mnuHelpAbout"
        Me.mnuHelpAbout.Text = "&About..."
        '
        'mnuFileSeparator2
        '
        Me.mnuFileSeparator2.Name = "mnuFileSeparator2"
        '
        'mnuFileLock
        '
        Me.mnuFileLock.Name = "mnuFileLock"
        Me.mnuFileLock.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.mnuFileLock.Text = "&Lock"
        '
        'mnuFileExitSeparator
        '
        Me.mnuFileExitSeparator.Name = "mnuFileExitSeparator"
        '
        'mnuFileExit
        '
        Me.mnuFileExit.Name = "mnuFileExit"
        Me.mnuFileExit.Text = "E&xit"
        '
        'mnuSecret
        '
        Me.mnuSecret.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuSecretNew, Me.mnuSecretEdit, Me.mnuSecretDelete, Me.mnuSecretSeparator, Me.mnuSecretCopyUserName, Me.mnuSecretCopyPassword, Me.mnuSecretOpenURL, Me.mnuSecretAutoComplete})
        Me.mnuSecret.Name = "mnuSecret"
        Me.mnuSecret.Text = "&Secret"
        '
        'mnuSecretNew
        '
        Me.mnuSecretNew.Name = "mnuSecretNew"
        Me.mnuSecretNew.ShortcutKeys = System.Windows.Forms.Keys.Insert
        Me.mnuSecretNew.Text = "&New..."
        '
        'mnuSecretEdit
        '
        Me.mnuSecretEdit.Name = "mnuSecretEdit"
        Me.mnuSecretEdit.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.mnuSecretEdit.Text = "&Edit..."
        '
        'mnuSecretDelete
        '
        Me.mnuSecretDelete.Name = "mnuSecretDelete"
        Me.mnuSecretDelete.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.mnuSecretDelete.Text = "&Delete"
        '
        'mnuSecretSeparator
        '
        Me.mnuSecretSeparator.Name = "mnuSecretSeparator"
        '
        'mnuSecretCopyUserName
        '
        Me.mnuSecretCopyUserName.Name = "mnuSecretCopyUserName"
        Me.mnuSecretCopyUserName.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.U), System.Windows.Forms.Keys)
        Me.mnuSecretCopyUserName.Text = "Copy &User Name"
        '
        'mnuSecretCopyPassword
        '
        Me.mnuSecretCopyPassword.Name = "mnuSecretCopyPassword"
        Me.mnuSecretCopyPassword.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.mnuSecretCopyPassword.Text = "Copy &Password"
        '
        'mnuSecretOpenURL
        '
        Me.mnuSecretOpenURL.Name = "mnuSecretOpenURL"
        Me.mnuSecretOpenURL.Text = "&Open URL"
        '
        'mnuSecretAutoComplete
        '
        Me.mnuSecretAutoComplete.Name = "mnuSecretAutoComplete"
        Me.mnuSecretAutoComplete.Text = "&Auto Complete"
        '
        'mnuTools
        '
        Me.mnuTools.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuToolsOptions})
        Me.mnuTools.Name = "mnuTools"
        Me.mnuTools.Text = "&Tools"
        '
        'mnuHelp
        '
        Me.mnuHelp.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuHelpRegister, Me.mnuHelpAbout})
        Me.mnuHelp.Name = "mnuHelp"
        Me.mnuHelp.Text = "&Help"
        '
        'tsMain
        '
        Me.tsMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsbNew, Me.tsbEdit, Me.tsbDelete, Me.tsbSeparator, Me.tsbCopyUserName, Me.tsbCopyPassword, Me.tsbOpenURL, Me.tsbAutoComplete})
        Me.tsMain.Location = New System.Drawing.Point(0, 24)
        Me.tsMain.Name = "tsMain"
        Me.tsMain.Size = New System.Drawing.Size(632, 25)
        Me.tsMain.TabIndex = 1
        '
        'tsbNew
        '
        Me.tsbNew.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbNew.Name = "tsbNew"
        Me.tsbNew.Text = "New"
        '
        'tsbEdit
        '
        Me.tsbEdit.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbEdit.Name = "tsbEdit"
        Me.tsbEdit.Text = "Edit"
        '
        'tsbDelete
        '
        Me.tsbDelete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbDelete.Name = "tsbDelete"
        Me.tsbDelete.Text = "Delete"
        '
        'tsbSeparator
        '
        Me.tsbSeparator.Name = "tsbSeparator"
        '
        'tsbCopyUserName
        '
        Me.tsbCopyUserName.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbCopyUserName.Name = "tsbCopyUserName"
        Me.tsbCopyUserName.Text = "Copy User Name"
        '
        'tsbCopyPassword
        '
        Me.tsbCopyPassword.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbCopyPassword.Name = "tsbCopyPassword"
        Me.tsbCopyPassword.Text = "Copy Password"
        '
        'tsbOpenURL
        '
        Me.tsbOpenURL.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbOpenURL.Name = "tsbOpenURL"
        Me.tsbOpenURL.Text = "Open URL"
        '
        'tsbAutoComplete
        '
        Me.tsbAutoComplete.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Text
        Me.tsbAutoComplete.Name = "tsbAutoComplete"
        Me.tsbAutoComplete.Text = "Auto Complete"
        '
        'lvSecrets
        '
        Me.lvSecrets.Dock = System.Windows.Forms.DockStyle.Fill
        Me.lvSecrets.FullRowSelect = True
        Me.lvSecrets.HideSelection = False
        Me.lvSecrets.Location = New System.Drawing.Point(0, 49)
        Me.lvSecrets.MultiSelect = False
        Me.lvSecrets.Name = "lvSecrets"
        Me.lvSecrets.Size = New System.Drawing.Size(632, 375)
        Me.lvSecrets.TabIndex = 2
        Me.lvSecrets.View = System.Windows.Forms.View.Details
        '
        'ssMain
        '
        Me.ssMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.tsslMessage})
        Me.ssMain.Location = New System.Drawing.Point(0, 424)
        Me.ssMain.Name = "ssMain"
        Me.ssMain.Size = New System.Drawing.Size(632, 22)
        Me.ssMain.TabIndex = 3
        '
        'tsslMessage
        '
        Me.tsslMessage.Name = "tsslMessage"
        Me.tsslMessage.Spring = True
        Me.tsslMessage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'niMain
        '
        Me.niMain.Icon = CType(resources.GetObject("niMain.Icon"), System.Drawing.Icon)
        Me.niMain.Text = "Secret Caretaker"
        '
        'tmrStatus
        '
        Me.tmrStatus.Enabled = True
        Me.tmrStatus.Interval = 1000
        '
        'ofdMain
        '
        Me.ofdMain.Filter = "Secret files (*.sct)|*.sct|All files (*.*)|*.*"
        '
        'sfdMain
        '
        Me.sfdMain.DefaultExt = "sct"
        Me.sfdMain.Filter = "Secret files (*.sct)|*.sct|All files (*.*)|*.*"
        '
        'sfdExport
        '
        Me.sfdExport.Title = "Export"
        '
        'ppdMain
        '
        Me.ppdMain.ClientSize = New System.Drawing.Size(600, 500)
        Me.ppdMain.Name = "ppdMain"
        Me.ppdMain.Text = "Print Preview"
        '
        'frmMain
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(632, 446)
        Me.Controls.Add(Me.lvSecrets)
        Me.Controls.Add(Me.ssMain)
        Me.Controls.Add(Me.tsMain)
        Me.Controls.Add(Me.msMain)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.msMain
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.msMain.ResumeLayout(False)
        Me.msMain.PerformLayout()
        Me.ssMain.ResumeLayout(False)
        Me.ssMain.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents msMain As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileSave As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileSaveAs As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileMRUSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuFileSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuFileExport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileExportHTML As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileExportXML As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileExportCSV As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFilePrintPreview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFilePrint As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuToolsOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpRegister As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelpAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuFileLock As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileExitSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuFileExit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSecret As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSecretNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSecretEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSecretDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSecretSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuSecretCopyUserName As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSecretCopyPassword As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSecretOpenURL As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSecretAutoComplete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuTools As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents tsMain As System.Windows.Forms.ToolStrip
    Friend WithEvents tsbNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbEdit As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents tsbCopyUserName As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbCopyPassword As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbOpenURL As System.Windows.Forms.ToolStripButton
    Friend WithEvents tsbAutoComplete As System.Windows.Forms.ToolStripButton
    Friend WithEvents lvSecrets As System.Windows.Forms.ListView
    Friend WithEvents ssMain As System.Windows.Forms.StatusStrip
    Friend WithEvents tsslMessage As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents niMain As System.Windows.Forms.NotifyIcon
    Friend WithEvents tmrStatus As System.Windows.Forms.Timer
    Friend WithEvents ofdMain As System.Windows.Forms.OpenFileDialog
    Friend WithEvents sfdMain As System.Windows.Forms.SaveFileDialog
    Friend WithEvents sfdExport As System.Windows.Forms.SaveFileDialog
    Friend WithEvents ppdMain As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents pdMain As System.Windows.Forms.PrintDialog

End Class
