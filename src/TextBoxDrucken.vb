' Prints a TextBox's text one character at a time and spreads it over as many pages as it needs.
' Print must be called from every PrintPage event on the same instance, because Coll, PosInStr and
' IsPrinting carry the position from one page to the next. The first call splits the text into
' one-character strings. Each call then draws from PosInStr onward and sets HasMorePages when the
' next line would pass the bottom margin. Once the last entry is handled, the state resets so the
' instance can print again.
Imports System.Drawing.Font
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Collections.Generic

Imports System.Drawing.Brush

Public Class TextBoxDrucken

    Private PosInStr As Integer
    Private IsPrinting As Boolean

    Private Coll As New List(Of String)

    Public Sub Print(ByVal Document As PrintDocument, ByVal TextBox As System.Windows.Forms.TextBox, ByVal ForeColor As Brush, ByVal Font As String, ByVal FontSize As Integer, ByVal FontStyle As FontStyle, ByVal e As PrintPageEventArgs)
        Dim leftMargin As Decimal = Document.DefaultPageSettings.Margins.Left
        Dim RightMargin As Decimal = Document.DefaultPageSettings.Margins.Right
        Dim topMargin As Decimal = Document.DefaultPageSettings.Margins.Top
        Dim bottomMargin As Decimal = Document.DefaultPageSettings.Margins.Bottom

        ' With page bounds 850 wide and a right margin of 100, rightSpot is 750, the x limit at
        ' which a line wraps.
        Dim rightSpot As Integer = Document.DefaultPageSettings.Bounds.Width - RightMargin

        Dim bottomSpot As Integer = Document.DefaultPageSettings.Bounds.Height - bottomMargin

        Dim Rect As New Rectangle(leftMargin, topMargin, 0, 0)

        Dim drawfont As New System.Drawing.Font(Font, FontSize, FontStyle)
        ' A lone space measures zero width unless trailing spaces are measured.
        Dim MessFormat As StringFormat = CType(StringFormat.GenericTypographic().Clone(), StringFormat)
        MessFormat.FormatFlags = MessFormat.FormatFlags Or StringFormatFlags.MeasureTrailingSpaces

        ' Only the first page builds the character list; later pages skip this because IsPrinting
        ' stays True until the text is finished.
        If Not IsPrinting Then

            Dim Txt As String = TextBox.Text

            For lop As Integer = 0 To Len(Txt)
                If lop < Len(Txt) Then
                    Coll.Add(Txt.Substring(lop, 1))
                Else
                    If lop = Len(Txt) Then
                        Coll.Add(Txt.Substring(lop))
                    End If
                End If
            Next

            IsPrinting = True

        End If


        If IsPrinting Then
            For lop As Integer = PosInStr To Coll.Count - 1
                Dim sNextChar As String = Coll(lop)
                Dim size As System.Drawing.SizeF = e.Graphics.MeasureString(sNextChar, drawfont, 8, MessFormat)
                Rect.Width = size.Width
                ' A line break is not drawn: vbLf starts a new line, vbCr is skipped.
                If sNextChar <> vbCr And sNextChar <> vbLf Then e.Graphics.DrawString(sNextChar, drawfont, ForeColor, Rect.X, Rect.Y)


                ' A character is drawn before this check, so one that crosses the limit still
                ' prints. For example, at X 740 with width 12 and rightSpot 750, it is drawn at
                ' 740 and the next character starts a new line.
                If Rect.X + size.Width < rightSpot And sNextChar <> vbLf Then
                    Rect.X += size.Width
                ElseIf Rect.X + size.Width >= rightSpot Or sNextChar = vbLf Then
                    Rect.X = leftMargin
                    Rect.Y += size.Height
                End If

                ' On overflow, the index of the next character is saved so the following PrintPage
                ' call resumes there.
                If Rect.Y + size.Height > bottomSpot Then
                    PosInStr = lop + 1
                    e.HasMorePages = True
                    Exit For
                ElseIf Rect.Y + size.Height < bottomSpot Then
                    e.HasMorePages = False
                    If lop = Coll.Count - 1 Then
                        IsPrinting = False
                        Coll.Clear()
                        PosInStr = 0
                    End If
                End If

            Next lop
        End If
        drawfont.Dispose() : MessFormat.Dispose()

    End Sub

End Class
