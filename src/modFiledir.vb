Option Strict On
Option Explicit On 

Imports System.IO


Module modFileDir

    ''' <summary>
    ''' Keeps the first and last segments and fills the middle with folders while the middle text
    ''' fits iMaxLength. Each folder that does not fit becomes its own "\...", and that text counts
    ''' toward later checks. For "C:\a\b\c\f.txt" with a limit of 4, "\a" and "\a\b" fit but
    ''' "\a\b\c" does not, giving "C:\a\b\...\f.txt".
    ''' </summary>
    Public Function GetShortFileName(ByVal sFileName As String, ByVal iMaxLength As Integer) As String
        If sFileName.Trim.Length = 0 Then Return sFileName
        ' Paths that begin with a backslash are returned unchanged.
        If sFileName.IndexOf("\") = 0 Then Return sFileName
        ' Double backslashes are masked as "??" so Split does not cut them apart, and they are
        ' restored before returning.
        sFileName = Replace(sFileName, "\\", "??")
        Dim sParts() As String = Split(sFileName, "\")
        ' Starts as Nothing, which string concatenation treats as empty.
        Dim sShort As String
        ' Paths with four or fewer segments are left whole.
        If UBound(sParts) > 2 Then
            Dim sBeg As String = sParts(0)
            Dim sEnd As String = "\" & sParts(UBound(sParts))
            Dim iLoop As Integer
            For iLoop = 1 To UBound(sParts) - 1
                If (sShort & "\" & sParts(iLoop)).Length <= iMaxLength Then
                    sShort &= "\" & sParts(iLoop)
                Else
                    sShort &= "\..."
                End If
            Next
            sShort = sBeg & sShort & sEnd
        Else
            sShort = sFileName
        End If

        sShort = Replace(sShort, "??", "\\")
        Return sShort
    End Function

    '-----------------------------------------------
    Public Sub SaveStringToFile(ByVal sFileName As String, ByVal sString As String)
        Try
            ' Opening with False overwrites any existing file rather than appending to it.
            Using sw As New StreamWriter(sFileName, False)
                sw.Write(sString)
                sw.Flush()
            End Using
        Catch ex As Exception
            MessageBox.Show("A problem occured while saving to a file:" & ControlChars.CrLf & ControlChars.CrLf & ex.Message, _
                            "File Save", MessageBoxButtons.OK, MessageBoxIcon.Error, MessageBoxDefaultButton.Button1)
        End Try
    End Sub


End Module
