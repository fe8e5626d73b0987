Imports System.Drawing.Printing

Public Class ToolsTests

    <Fact>
    Public Sub ConfirmedOptionsAreStoredAndShownCancelledAreNot()
        Dim aMain As frmMain = StartMain()
        aMain.Workspace.Add("a", NewSecret("a", 20))
        ' These options are confirmed with OK. A new cOptions then reads them back, so each value
        ' checked comes from the store, not from the live g_AppOptions.
        Answer(Of frmOptions)(Sub(f)
                                  f.cbConfirmDeleteSecret.Checked = False
                                  f.nudClearClipboardSeconds.Text = "45"
                                  f.btnExpiredPasswordColor.BackColor = Color.Blue
                                  f.cbColumn_URL.Checked = False
                                  f.tbDefault_Password.Text = "dflt-Secret1"
                                  f.btnOK.PerformClick()
                              End Sub)
        aMain.mnuToolsOptions.PerformClick()
        Dim aStored As New cOptions
        Assert.False(aStored.ConfirmDeleteSecret)
        Assert.Equal(45, aStored.ClearClipboardSeconds)
        Assert.Equal(Color.Blue.ToArgb, aStored.Color_ExpiredPassword.ToArgb)
        Assert.False(aStored.Column_URL)
        Assert.Equal("dflt-Secret1", aStored.Default_Password)
        ' The default password comes back intact through cOptions, but its stored setting must not
        ' hold it as plain text.
        Assert.DoesNotContain("dflt-Secret1", GetSetting(Application.ProductName, "Settings", "Default_Password"))
        ' Unchecking the URL column removes both its header and its cell from each row, leaving
        ' six subitems.
        Assert.DoesNotContain("URL", aMain.lvSecrets.Columns.Cast(Of ColumnHeader).Select(Function(c) c.Text))
        Assert.Equal(6, aMain.lvSecrets.Items(0).SubItems.Count)

        ' After boxes are changed and the dialog is cancelled, neither the live options, nor the
        ' stored ones, nor the columns may change.
        Answer(Of frmOptions)(Sub(f)
                                  f.cbConfirmDeleteSecret.Checked = True
                                  f.cbColumn_URL.Checked = True
                                  f.btnCancel.PerformClick()
                              End Sub)
        aMain.mnuToolsOptions.PerformClick()
        Assert.False(g_AppOptions.ConfirmDeleteSecret)
        Assert.False(New cOptions().Column_URL)
        Assert.Equal(6, aMain.lvSecrets.Columns.Count)
        aMain.Dispose()
    End Sub

    <Fact>
    Public Sub AboutShowsSharewareAndAWrongSerialNumberRegistersNothing()
        Dim aMain As frmMain = StartMain()
        Dim sShareware As String = Nothing
        Answer(Of frmAbout)(Sub(f)
                                sShareware = f.labShareware.Text & " " & f.lbVersion.Text
                                f.btnOK.PerformClick()
                            End Sub)
        aMain.mnuHelpAbout.PerformClick()
        Assert.Equal("SHAREWARE Version 1.0.0.0", sShareware)

        Dim aTitle As Func(Of String) = Nothing
        ' Each input answer queues the next answer before clicking OK, because the next dialog
        ' opens within that click. The name is asked first, then the key. A key that does not
        ' check out brings a box titled Register and stores neither setting.
        AnswerInput("Jane Doe", Sub() AnswerInput("QUJDREVGR0hJSktMTU5PUA==", Sub() aTitle = AnswerMessage("OK")))
        aMain.mnuHelpRegister.PerformClick()
        Assert.Equal("Register", aTitle())
        Assert.False(g_AppOptions.IsRegistered)
        Assert.Equal("", GetSetting(Application.ProductName, "Settings", "RegistrationName"))
        Assert.Equal("", GetSetting(Application.ProductName, "Settings", "RegistrationKey"))
        aMain.Dispose()
    End Sub

    <Fact>
    Public Sub ExportsWriteTheGeneratedText()
        Dim aMain As frmMain = StartMain()
        aMain.Workspace.Add("a", NewSecret("a", 20))
        aMain.Workspace("a").AutoCompleteSequence = "<tab><username>"
        ' The expected text comes from the workspace's own generators, and each exported file must
        ' match it exactly.
        Dim aExports As New Dictionary(Of ToolStripMenuItem, String) From {
            {aMain.mnuFileExportHTML, aMain.Workspace.GenerateHTML},
            {aMain.mnuFileExportXML, aMain.Workspace.GenerateXML},
            {aMain.mnuFileExportCSV, aMain.Workspace.GenerateCSV}}
        For Each aExport As KeyValuePair(Of ToolStripMenuItem, String) In aExports
            ' Substring(13) drops the 13 characters of "mnuFileExport", so mnuFileExportHTML
            ' writes export.html, and likewise for xml and csv.
            Dim sFile As String = TempFile("export." & aExport.Key.Name.Substring(13).ToLower)
            AnswerFileDialog(sFile)
            aExport.Key.PerformClick()
            Assert.Equal(aExport.Value, File.ReadAllText(sFile))
        Next
        ' The HTML export escapes the angle brackets of the auto-complete sequence.
        Assert.Contains("<td>&lt;tab&gt;&lt;username&gt;</td>", aExports(aMain.mnuFileExportHTML))
        aMain.Dispose()
    End Sub

    ' Pages printed for these secrets with this note; a print that asks for pages without end
    ' is stopped at 20.
    Private Function PageCount(ByVal iSecrets As Integer, Optional ByVal sNote As String = "") As Integer
        ' Fresh options, so values set by an earlier test do not carry into the layout.
        NewOptions()
        Dim aSecrets As New Secrets
        Dim i As Integer
        For i = 1 To iSecrets
            aSecrets.Add("s" & i, NewSecret("s" & i, 20))
            aSecrets("s" & i).Nota = sNote
        Next
        ' The preview controller keeps the pages in memory rather than sending them to a printer,
        ' and GetPreviewPageInfo gives their number.
        Dim aController As New PreviewPrintController
        Dim aDocument As New SecretsPrintDocument(aSecrets)
        aDocument.PrintController = aController
        Dim iPages As Integer = 0
        ' Counts each page printed and cancels the job on the twentieth, so a layout that keeps
        ' asking for pages still ends.
        AddHandler aDocument.PrintPage, Sub(sender, e)
                                            iPages += 1
                                            e.Cancel = iPages >= 20
                                        End Sub
        aDocument.Print()
        Return aController.GetPreviewPageInfo.Length
    End Function

    <Fact>
    Public Sub PrintMakesPagesAsTheListNeeds()
        ' Two secrets fit on one page, and twelve need more than one.
        Assert.Equal(1, PageCount(2))
        Assert.True(PageCount(12) > 1)
        ' A note's lines, its own and those wrapped at the print width, take room on the page.
        Assert.Equal(2, PageCount(4, String.Join(vbCrLf, Enumerable.Repeat("line", 12))))
        Assert.Equal(2, PageCount(3, String.Join(" ", Enumerable.Range(1, 120).Select(Function(n) "word" & n))))
        ' A record taller than a page is printed once, on one page.
        Assert.Equal(1, PageCount(1, String.Join(vbCrLf, Enumerable.Repeat("line", 90))))
    End Sub

End Class
