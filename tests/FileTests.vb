Public Class FileTests

    Private Function TwoSecrets() As Secrets
        Dim aSecrets As New Secrets
        Dim i As Integer
        For i = 1 To 2
            Dim oSecret As Secret = NewSecret("site" & i, 10 * i)
            oSecret.URL = "http://site" & i & ".example/login"
            oSecret.Nota = "note " & i & vbCrLf & "line two"
            oSecret.AutoCompleteSequence = "<tab><username><tab><password>"
            oSecret.NeverExpires = (i = 2)
            oSecret.DaysToLive = 40 + i
            oSecret.Created = New Date(2025, 1, i)
            oSecret.LastModified = New Date(2025, 2, i)
            aSecrets.Add(oSecret.SecretName, oSecret)
        Next
        Return aSecrets
    End Function

    <Fact>
    Public Sub SavedWorkspaceOpensWithEveryField()
        Dim aMain As frmMain = StartMain()
        Dim sFile As String = TempFile("roundtrip.sct")
        Dim aSaved As Secrets = TwoSecrets()
        aMain.Workspace = aSaved
        AnswerPassword("correct horse")
        Assert.True(aMain.SaveFileAs(sFile))
        Dim sText As String = File.ReadAllText(sFile)
        Assert.DoesNotContain("site1-pass", sText)
        Assert.DoesNotContain("site1", sText)
        Assert.Equal(Application.ProductName & " - " & sFile, aMain.Text)

        aMain.mnuFileNew.PerformClick()
        Assert.Equal(0, aMain.lvSecrets.Items.Count)
        AnswerPassword("correct horse")
        Assert.True(aMain.OpenFile(sFile))
        Assert.Equal(2, aMain.Workspace.Count)
        Dim i As Integer
        For i = 0 To 1
            Dim a As Secret = aSaved(i)
            Dim b As Secret = aMain.Workspace(a.SecretName)
            Assert.Equal({a.UserName, a.Password, a.URL, a.Nota, a.AutoCompleteSequence},
                         {b.UserName, b.Password, b.URL, b.Nota, b.AutoCompleteSequence})
            Assert.Equal(a.NeverExpires, b.NeverExpires)
            Assert.Equal(a.DaysToLive, b.DaysToLive)
            Assert.Equal({a.StartDate.Date, a.Created, a.LastModified}, {b.StartDate, b.Created, b.LastModified})
        Next
        Assert.Equal(2, aMain.lvSecrets.Items.Count)
        aMain.Dispose()
    End Sub

    <Fact>
    Public Sub WrongPasswordOrForeignFileLeavesTheWorkspace()
        Dim aMain As frmMain = StartMain()
        Dim sFile As String = TempFile("wrong.sct")
        aMain.Workspace = TwoSecrets()
        AnswerPassword("right")
        aMain.SaveFileAs(sFile)

        AnswerPassword("wrong")
        Dim aTitle As Func(Of String) = AnswerMessage("OK")
        Assert.False(aMain.OpenFile(sFile))
        Assert.Equal("File Open", aTitle())

        Dim sForeign As String = TempFile("plain.sct")
        File.WriteAllText(sForeign, "<secretcaretaker><secret><secretname>x</secretname></secret></secretcaretaker>")
        AnswerPassword("right")
        aTitle = AnswerMessage("OK")
        Assert.False(aMain.OpenFile(sForeign))
        Assert.Equal("File Open", aTitle())

        Assert.Equal(2, aMain.Workspace.Count)
        Assert.Equal(2, aMain.lvSecrets.Items.Count)
        Assert.Equal(Application.ProductName & " - " & sFile, aMain.Text)
        aMain.Dispose()
    End Sub

    <Fact>
    Public Sub RecentFileOpensMovesToTheTopAndSavesToItsOwnName()
        Dim aMain As frmMain = StartMain()
        Dim sFirst As String = TempFile("First.sct")
        Dim sSecond As String = TempFile("second.sct")
        aMain.Workspace = TwoSecrets()
        AnswerPassword("one")
        aMain.SaveFileAs(sFirst)
        aMain.Workspace = New Secrets
        AnswerPassword("two")
        aMain.SaveFileAs(sSecond)

        Dim aItems As ToolStripItemCollection = aMain.mnuFile.DropDownItems
        Dim iTop As Integer = aItems.IndexOf(aMain.mnuFileMRUSeparator) + 1
        Assert.Equal({sSecond.ToLower, sFirst.ToLower}, {CStr(aItems(iTop).Tag), CStr(aItems(iTop + 1).Tag)})
        AnswerPassword("one")
        aItems(iTop + 1).PerformClick()
        Assert.Equal(2, aMain.Workspace.Count)
        Assert.Equal({sFirst.ToLower, sSecond.ToLower}, {CStr(aItems(iTop).Tag), CStr(aItems(iTop + 1).Tag)})
        Assert.Equal(sFirst, GetSetting(Application.ProductName, "Settings", "Startup_LastUsedFile"))
        aMain.mnuFileSave.PerformClick()
        Assert.DoesNotContain(sFirst.ToLower, Directory.GetFiles(Path.GetDirectoryName(sFirst)))

        File.Delete(sSecond)
        AnswerMessage("OK")
        aItems(iTop + 1).PerformClick()
        Assert.DoesNotContain(sSecond.ToLower, aItems.Cast(Of ToolStripItem).Select(Function(x) CStr(x.Tag)))
        aMain.Dispose()
    End Sub

End Class
