''' <summary>
''' Lets a user build an auto-complete action sequence as text. A caller can set ActionSequence,
''' show the form modally, then read CancelPressed and ActionSequence after it closes. The combo box
''' lists action tokens, and picking one turns the parameter box on or off. The add button writes
''' the matching token at the caret of the sequence box, replacing any selected text. OK and Cancel
''' set CancelPressed before closing, and help opens a topic named after the form.
''' </summary>
Public Class frmAutoCompleteSequence
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' F1 help uses the file from GetHelpFilePath and opens the topic named after the form plus
        ' ".htm".
        hpAutoCompleteSequence.HelpNamespace = GetHelpFilePath()
        hpAutoCompleteSequence.SetHelpNavigator(Me, HelpNavigator.Topic)
        hpAutoCompleteSequence.SetHelpKeyword(Me, Me.Name & ".htm")

        ' The order of these items must match the Case indexes in cbActions_SelectedIndexChanged
        ' and btnAddAction_Click, so inserting or reordering one shifts every index there.
        cbActions.Items.Add("<tab>")
        cbActions.Items.Add("<enter>")
        cbActions.Items.Add("<username>")
        cbActions.Items.Add("<password>")
        cbActions.Items.Add("<wait=?>")
        cbActions.Items.Add("<?>")
        cbActions.Items.Add("<up>")
        cbActions.Items.Add("<down>")
        cbActions.Items.Add("<left>")
        cbActions.Items.Add("<right>")
        ' Selecting index 0 runs cbActions_SelectedIndexChanged, so the parameter box starts
        ' disabled for <tab>.
        cbActions.SelectedIndex = 0
        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    ''' <summary>
    ''' Starts as True, so closing the form any way other than OK counts as a cancel.
    ''' </summary>
    Public CancelPressed As Boolean = True

    Public Property ActionSequence() As String
        Get
            Return tbActions.Text
        End Get
        Set(ByVal Value As String)
            ' An empty value is replaced by a default sequence, so the dialog never opens with an
            ' empty box, though the user can still clear it.
            If Value = "" Then
                tbActions.Text = "<wait=5><tab><tab><tab><username><tab><password><tab><enter>"
            Else
                tbActions.Text = Value
            End If
        End Set
    End Property

    Private Sub cbActions_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbActions.SelectedIndexChanged
        ' Only <wait=?> and <?> take a parameter, so these are the only cases that enable the
        ' parameter box.
        Select Case cbActions.SelectedIndex
            Case 0
                tbParameter.Enabled = False
            Case 1 ' <enter>
                tbParameter.Enabled = False
            Case 2 ' <username>
                tbParameter.Enabled = False
            Case 3 ' <password>
                tbParameter.Enabled = False
            Case 4 ' <wait=?>
                tbParameter.Enabled = True
            Case 5 ' <?>
                tbParameter.Enabled = True
            Case 6 ' <up>
                tbParameter.Enabled = False
            Case 7 ' <down>
                tbParameter.Enabled = False
            Case 8 ' <left>
                tbParameter.Enabled = False
            Case 9 ' <right>
                tbParameter.Enabled = False
        End Select
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        CancelPressed = False
        ' Closing a modal dialog does not dispose it, so the caller can still read ActionSequence;
        ' unlike Hide, it also enables the calling window again on Mono.
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        CancelPressed = True
        Me.Close()
    End Sub

    Private Sub btnAutoSequenceInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAutoSequenceInfo.Click
        Dim s As String

        s = "The 'Auto Complete Sequence' starts immediatly when the browser is launched. This means that there is a delay between launching the browser and loading of the web page. " & vbCrLf & vbCrLf & "You must take that delay into account, because otherwise the 'Actions' will be send to soon to the browser, having no effect at all." & vbCrLf & vbCrLf & "Example: '<wait=5><tab><tab><tab><username><tab>password<tab><enter>'"

        MessageBox.Show(s, "Auto Sequence Info", MessageBoxButtons.OK, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1)
    End Sub

    Private Sub btnAddAction_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddAction.Click
        Dim i As Integer
        Select Case cbActions.SelectedIndex
            Case 0
                ' <tab>
                tbActions.SelectedText = "<tab>"
            Case 1
                ' <enter>
                tbActions.SelectedText = "<enter>"
            Case 2
                ' <username>
                tbActions.SelectedText = "<username>"
            Case 3
                ' <password>
                tbActions.SelectedText = "<password>"
            Case 4
                ' <wait=?>
                i = CInt(Val(tbParameter.Text))
                tbActions.SelectedText = "<wait=" & i.ToString & ">"
            Case 5
                ' <?>
                tbActions.SelectedText = "<" & tbParameter.Text & ">"
            Case 6
                ' <up>
                tbActions.SelectedText = "<up>"
            Case 7
                ' <down>
                tbActions.SelectedText = "<down>"
            Case 8
                ' <left>
                tbActions.SelectedText = "<left>"
            Case 9
                ' <right>
                tbActions.SelectedText = "<right>"
        End Select
        ' Cleared after every add, so each parameterised action needs a new entry.
        tbParameter.Text = ""
    End Sub

    Private Sub btnHelp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnHelp.Click
        ' Opens the same topic that F1 reaches through the settings made in the constructor.
        ShowHelp(btnHelp, HelpNavigator.Topic, Me.Name & ".htm")
    End Sub
End Class
