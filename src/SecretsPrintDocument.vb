Imports System.Drawing
Imports System.Drawing.Printing

''' <summary>
''' Prints each secret as a block of labelled lines with a boxed note. Records are never split
''' across pages.
''' </summary>
Public Class SecretsPrintDocument
    Inherits PrintDocument

    Private m_Header1Font As Font
    Private m_PrintFont As Font
    Private m_PrintBrush As SolidBrush
    Private m_intPrintWidth As Integer
    Private m_intPrintHeight As Integer
    Private m_intPageWidth As Integer
    Private m_intPageHeight As Integer
    Private m_intLMargin As Integer
    Private m_intRMargin As Integer
    Private m_intTMargin As Integer
    Private m_intBMargin As Integer
    Private m_PageCount As Integer
    Private m_CurrentPageNumber As Integer
    Private m_CurrentSecretIndex As Integer
    Private m_Secrets As Secrets

    Sub New(ByVal oSecrets As Secrets)
        m_Secrets = oSecrets
        Me.DocumentName = Application.ProductName
    End Sub

    ''' <summary>
    ''' Fonts and the resume position are set per print job, so a second Print starts again from the
    ''' first secret on page 1.
    ''' </summary>
    Protected Overrides Sub OnBeginPrint(ByVal e As System.Drawing.Printing.PrintEventArgs)
        MyBase.OnBeginPrint(e)

        m_Header1Font = New Font("Verdana", 12, FontStyle.Bold)
        m_PrintFont = New Font("Verdana", 12, FontStyle.Regular)
        m_PrintBrush = New SolidBrush(Color.Black)

        m_CurrentPageNumber = 1
        m_CurrentSecretIndex = 0
    End Sub

    ' The fonts and the brush of the job are released when it ends.
    Protected Overrides Sub OnEndPrint(ByVal e As System.Drawing.Printing.PrintEventArgs)
        MyBase.OnEndPrint(e)
        m_Header1Font.Dispose()
        m_PrintFont.Dispose()
        m_PrintBrush.Dispose()
    End Sub

    Protected Overrides Sub OnPrintPage(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        MyBase.OnPrintPage(e)

        Dim iLoopIndex As Integer
        Dim iLinesUsed As Integer = 0

        m_intLMargin = e.PageSettings.Margins.Left
        m_intRMargin = e.PageSettings.Margins.Right
        m_intTMargin = e.PageSettings.Margins.Top
        m_intBMargin = e.PageSettings.Margins.Bottom

        ' Sizes come from the page being printed, turned for landscape. For example, a width of
        ' 850 with margins of 100 and 100 leaves 650.
        m_intPrintWidth = e.MarginBounds.Width
        m_intPrintHeight = e.MarginBounds.Height
        m_intPageWidth = e.PageBounds.Width
        m_intPageHeight = e.PageBounds.Height

        Dim fHeight As Single = m_PrintFont.GetHeight(e.Graphics)
        ' Line budget for the page. For example, a margin height of 900 with a line height of 20
        ' gives 45 lines.
        Dim numLines As Single = e.MarginBounds.Height / fHeight

        Dim sf As New System.Drawing.StringFormat
        Dim vTotalHeight As Single
        vTotalHeight = m_intTMargin
        e.Graphics.DrawString(Application.ProductName, m_Header1Font, m_PrintBrush, m_intLMargin, vTotalHeight, sf)
        Dim oDateSize As SizeF = e.Graphics.MeasureString(Now.ToLongDateString, m_PrintFont)
        ' Right-aligns the date: left margin + print width − measured width.
        e.Graphics.DrawString(Now.ToLongDateString, m_PrintFont, m_PrintBrush, m_intLMargin + m_intPrintWidth - oDateSize.Width, vTotalHeight, sf)

        vTotalHeight += fHeight * 2
        ' The header uses two lines of the page budget.
        iLinesUsed += 2
        '' Print page number at bottom of page
        PrintPageNumber(e)

        '' Print an indivudal line of text from the document to the	
        '' page's graphics.
        If m_Secrets.Count > 0 Then
            Dim iTempLineCount As Integer
            For iLoopIndex = m_CurrentSecretIndex To m_Secrets.Count - 1
                ' Ten fixed lines are the eight fields, the "Note:" label and the trailing gap;
                ' the note's own lines are added to that. A three-line note therefore costs 13.
                ' PrintPageNumber must count the same way.
                iTempLineCount = 10 + GetLineCountForString(e, m_Secrets.Item(iLoopIndex).Nota)
                ' The first record of a page is printed even where it does not fit, as no page
                ' would hold it.
                If iLinesUsed + iTempLineCount > numLines And iLoopIndex > m_CurrentSecretIndex Then
                    '' Need to stop, store the current position,
                    '' and set the HasMorePages property to True
                    '' to request the PrintPage event be raised again.
                    m_CurrentPageNumber = m_CurrentPageNumber + 1
                    ' The next PrintPage call resumes at this record, which has not been drawn
                    ' yet.
                    m_CurrentSecretIndex = iLoopIndex
                    e.HasMorePages = True
                    Return
                Else
                    e.Graphics.DrawString("Secret Name:", m_PrintFont, m_PrintBrush, m_intLMargin, vTotalHeight, sf)
                    ' The value column starts at a fixed x of 300 page units, independent of the
                    ' left margin.
                    e.Graphics.DrawString(m_Secrets.Item(iLoopIndex).SecretName, m_PrintFont, m_PrintBrush, 300, vTotalHeight, sf)
                    vTotalHeight += fHeight
                    e.Graphics.DrawString("User Name:", m_PrintFont, m_PrintBrush, m_intLMargin, vTotalHeight, sf)
                    e.Graphics.DrawString(m_Secrets.Item(iLoopIndex).UserName, m_PrintFont, m_PrintBrush, 300, vTotalHeight, sf)
                    vTotalHeight += fHeight
                    e.Graphics.DrawString("Passoword:", m_PrintFont, m_PrintBrush, m_intLMargin, vTotalHeight, sf)
                    e.Graphics.DrawString(m_Secrets.Item(iLoopIndex).Password, m_PrintFont, m_PrintBrush, 300, vTotalHeight, sf)
                    vTotalHeight += fHeight
                    e.Graphics.DrawString("URL:", m_PrintFont, m_PrintBrush, m_intLMargin, vTotalHeight, sf)
                    e.Graphics.DrawString(m_Secrets.Item(iLoopIndex).URL, m_PrintFont, m_PrintBrush, 300, vTotalHeight, sf)
                    vTotalHeight += fHeight
                    e.Graphics.DrawString("Start Date:", m_PrintFont, m_PrintBrush, m_intLMargin, vTotalHeight, sf)
                    e.Graphics.DrawString(m_Secrets.Item(iLoopIndex).StartDate.ToShortDateString, m_PrintFont, m_PrintBrush, 300, vTotalHeight, sf)
                    vTotalHeight += fHeight
                    e.Graphics.DrawString("Never Expires:", m_PrintFont, m_PrintBrush, m_intLMargin, vTotalHeight, sf)
                    e.Graphics.DrawString(m_Secrets.Item(iLoopIndex).NeverExpires.ToString, m_PrintFont, m_PrintBrush, 300, vTotalHeight, sf)
                    vTotalHeight += fHeight
                    e.Graphics.DrawString("Created:", m_PrintFont, m_PrintBrush, m_intLMargin, vTotalHeight, sf)
                    e.Graphics.DrawString(m_Secrets.Item(iLoopIndex).Created.ToShortDateString, m_PrintFont, m_PrintBrush, 300, vTotalHeight, sf)
                    vTotalHeight += fHeight
                    e.Graphics.DrawString("Last Modified:", m_PrintFont, m_PrintBrush, m_intLMargin, vTotalHeight, sf)
                    e.Graphics.DrawString(m_Secrets.Item(iLoopIndex).LastModified.ToShortDateString, m_PrintFont, m_PrintBrush, 300, vTotalHeight, sf)
                    vTotalHeight += fHeight

                    e.Graphics.DrawString("Note:", m_PrintFont, m_PrintBrush, m_intLMargin, vTotalHeight, sf)
                    vTotalHeight += fHeight
                    PrintNote(e, m_Secrets.Item(iLoopIndex).Nota, CInt(vTotalHeight))
                    ' Advances by the same line count used in the fit check, keeping drawing and
                    ' budget in step.
                    vTotalHeight += (fHeight * GetLineCountForString(e, m_Secrets.Item(iLoopIndex).Nota))
                    vTotalHeight += fHeight
                    iLinesUsed += iTempLineCount
                End If
            Next
        End If

        ' Reached only when every remaining record fits on this page.
        e.HasMorePages = False

    End Sub

    Private Sub PrintNote(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal StringToPrint As String, ByVal iTopPosition As Integer)
        Dim olSZ As SizeF
        ' An empty note becomes a space so the box is still one line tall.
        If StringToPrint.Length = 0 Then
            StringToPrint = " "
        End If
        ' Measured at the print width, so the box is as tall as the wrapped lines.
        olSZ = e.Graphics.MeasureString(StringToPrint, m_PrintFont, m_intPrintWidth)
        e.Graphics.DrawRectangle(Pens.Black, m_intLMargin, iTopPosition, m_intPrintWidth, olSZ.Height)
        Dim rect As New RectangleF(m_intLMargin, iTopPosition, m_intPrintWidth, olSZ.Height)
        e.Graphics.DrawString(StringToPrint, m_PrintFont, m_PrintBrush, rect)
    End Sub

    ''' <summary>
    ''' The layout is the print width with no height limit, so numLines counts explicit line breaks
    ''' and wrapped lines. For example, "a" &amp; vbCrLf &amp; "b" gives 2. An empty string gives 0,
    ''' which is raised to 1 to match the one-line box in PrintNote. Mono gives 0 for every string;
    ''' there the lines are counted from the measured height.
    ''' </summary>
    Private Function GetLineCountForString(ByVal e As System.Drawing.Printing.PrintPageEventArgs, ByVal StringToPrint As String) As Integer
        Dim numChars As Integer
        Dim numLines As Integer

        '' Sets up the StringFormat to Layout the text for measure.
        Dim sf As New System.Drawing.StringFormat

        '' Create a size to pass the string to the MeasureString method along
        '' with the Font so that we can get the height and width of the string
        '' if printed in this font.  Pass the print width, where the note
        '' wraps.  Pass a zero for height as we will
        '' get the size of the string back from the method.
        Dim size As New SizeF(m_intPrintWidth, 0)

        '' Call MeasureString passing in the entire string to be printed.  We
        '' then capture the height/width of the string if it were to be printed
        '' into the given size and the characters that would and could be printed.
        size = e.Graphics.MeasureString(StringToPrint, m_PrintFont, size, sf, numChars, numLines)
        If numLines = 0 Then
            numLines = Math.Max(1, CInt(size.Height / m_PrintFont.GetHeight(e.Graphics)))
        End If
        Return numLines

    End Function

    Private Sub DrawRectangleOnPageMargin(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        '' Rectangle around the printable area
        Dim rect2 As New System.Drawing.Rectangle(m_intLMargin, m_intTMargin, m_intPrintWidth, m_intPrintHeight)
        e.Graphics.DrawRectangle(Pens.Black, rect2)
    End Sub


    ''' <summary>
    ''' The total page count is worked out once, on page 1, by replaying the page-fitting rule: two
    ''' header lines, then 10 plus the note lines for each record. Later pages reuse that total.
    ''' </summary>
    Private Sub PrintPageNumber(ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        Dim iTempLineCount As Integer
        Dim LinesPerPage As Single
        Dim iLinesUsed As Integer = 2
        If m_CurrentPageNumber = 1 Then
            Dim vStringHeight As Single = m_PrintFont.GetHeight(e.Graphics)
            ' The same unrounded line budget as in OnPrintPage. For example, 900 / 19 ≈ 47.4.
            LinesPerPage = e.MarginBounds.Height / vStringHeight
            m_PageCount = 1
            If m_Secrets.Count > 0 Then
                Dim iLoopIndex As Integer
                For iLoopIndex = 0 To m_Secrets.Count - 1
                    iTempLineCount = 10 + GetLineCountForString(e, m_Secrets.Item(iLoopIndex).Nota)
                    ' A record that does not fit opens a new page whose count restarts at the two
                    ' header lines, unless it is the first record of its page.
                    If iLinesUsed + iTempLineCount > LinesPerPage And iLinesUsed > 2 Then
                        m_PageCount += 1
                        iLinesUsed = 2
                    End If
                    iLinesUsed += iTempLineCount
                Next

            End If
        End If
        ' The footer is drawn at the bottom margin edge, just below the printable area.
        e.Graphics.DrawString("http://www.vendor.example", m_PrintFont, m_PrintBrush, m_intLMargin, m_intTMargin + m_intPrintHeight)
        ' The page label starts 100 units left of the right margin edge.
        e.Graphics.DrawString("Page " & CStr(m_CurrentPageNumber) & "/" & CStr(m_PageCount), m_PrintFont, m_PrintBrush, m_intLMargin + m_intPrintWidth - 100, m_intTMargin + m_intPrintHeight)
    End Sub


End Class
