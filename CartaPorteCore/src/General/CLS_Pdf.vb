Imports System.IO
Imports System.Text

Namespace General

    ''' <summary>
    ''' A plain PDF writer: A4 pages with lines of text in the standard Helvetica fonts
    ''' (WinAnsi, Latin-1 text) and filled squares (QR modules). Lines flow onto new pages.
    ''' </summary>
    Friend Class CLS_Pdf

        ''' <summary>
        ''' Page size in PDF points (A4 is 595 × 842) with a 40-point margin on every side; y counts
        ''' up from the bottom edge.
        ''' </summary>
        Private Const Width As Double = 595, Height As Double = 842, Margin As Double = 40
        Private ReadOnly _pages As New List(Of StringBuilder)
        ''' <summary>
        ''' Baseline of the last written line; it starts at the top margin (842 - 40 = 802) and
        ''' decreases as lines are added.
        ''' </summary>
        Private _y As Double

        Public Sub New()
            NewPage()
        End Sub

        Private ReadOnly Property Page As StringBuilder
            Get
                ' Always the last page; the constructor adds the first one, so the list is never
                ' empty.
                Return _pages(_pages.Count - 1)
            End Get
        End Property

        Private Sub NewPage()
            _pages.Add(New StringBuilder())
            _y = Height - Margin
        End Sub

        Private Shared Function N(value As Double) As String
            ' Invariant culture keeps "." as the decimal separator on any locale, as PDF operators
            ' need; for example 12.345 is written 12.35 and 40 is written 40.
            Return value.ToString("0.##", Globalization.CultureInfo.InvariantCulture)
        End Function

        ''' <summary>Writes one line (cut to the page width) and moves down.</summary>
        Public Sub Line(text As String, Optional size As Double = 9, Optional bold As Boolean = False, Optional indent As Double = 0)
            ' Starts a new page before a line that would cross the bottom margin. Space makes no
            ' such check, so the next Line catches the overflow.
            If _y - size < Margin Then NewPage()
            _y -= size + 3
            ' Rough fit that takes an average glyph as half the font size wide: at size 9 with no
            ' indent, (595 - 80) / 4.5 = 114.4, which rounds to 114 characters.
            Dim maxChars = CInt((Width - 2 * Margin - indent) / (size * 0.5))
            text = If(text, "")
            If text.Length > maxChars Then text = text.Substring(0, maxChars)
            ' The backslash is escaped first, so the backslashes added for the parentheses are not
            ' doubled again; these three characters have special meaning inside a PDF literal
            ' string.
            Dim escaped = text.Replace("\", "\\").Replace("(", "\(").Replace(")", "\)")
            ' F1 and F2 name the regular and bold Helvetica resources that Save declares on every
            ' page.
            Page.AppendFormat("BT /{0} {1} Tf {2} {3} Td ({4}) Tj ET", If(bold, "F2", "F1"), N(size), N(Margin + indent), N(_y), escaped).Append(vbLf)
        End Sub

        Public Sub Space(Optional height As Double = 6)
            _y -= height
        End Sub

        ''' <summary>Draws a QR code (modules True = dark) with its top right corner at the page's top right margin.</summary>
        Public Sub QRCode(modules As List(Of BitArray), size As Double)
            Dim count = modules.Count
            ' Example: 25 modules over 100 points give 4-point cells, with the left edge at 595 -
            ' 40 - 100 = 455.
            Dim cell = size / count
            Dim left = Width - Margin - size, top = Height - Margin
            Page.Append("0 g").Append(vbLf)
            For r = 0 To count - 1
                For c = 0 To count - 1
                    ' Rows are drawn downward from the top, so row r's lower edge is top - (r + 1)
                    ' * cell, because PDF y grows upward.
                    If modules(r)(c) Then Page.AppendFormat("{0} {1} {2} {2} re", N(left + c * cell), N(top - (r + 1) * cell), N(cell)).Append(vbLf)
                Next
            Next
            ' All the squares form one path, filled once in the black set by "0 g".
            Page.Append("f").Append(vbLf)
        End Sub

        Public Sub Save(path As String)
            Dim latin1 = Encoding.GetEncoding("ISO-8859-1")
            Dim objects As New List(Of String)
            ' 1 catalog, 2 pages, 3 and 4 fonts, then a page and its content for each page.
            Dim kids = String.Join(" ", _pages.Select(Function(p, i) (5 + 2 * i) & " 0 R"))
            objects.Add("<< /Type /Catalog /Pages 2 0 R >>")
            ' With two pages the kids are "5 0 R 7 0 R", and their contents are objects 6 and 8.
            objects.Add(String.Format("<< /Type /Pages /Kids [{0}] /Count {1} >>", kids, _pages.Count))
            objects.Add("<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica /Encoding /WinAnsiEncoding >>")
            objects.Add("<< /Type /Font /Subtype /Type1 /BaseFont /Helvetica-Bold /Encoding /WinAnsiEncoding >>")
            For i = 0 To _pages.Count - 1
                Dim content = _pages(i).ToString()
                objects.Add(String.Format("<< /Type /Page /Parent 2 0 R /MediaBox [0 0 {0} {1}] /Resources << /Font << /F1 3 0 R /F2 4 0 R >> >> /Contents {2} 0 R >>", N(Width), N(Height), 6 + 2 * i))
                ' Length is the stream's byte count in Latin-1, the same encoding used to write
                ' it. Each content line already ends in a line feed, so "endstream" starts on its
                ' own line.
                objects.Add(String.Format("<< /Length {0} >>" & vbLf & "stream" & vbLf & "{1}endstream", latin1.GetByteCount(content), content))
            Next
            Using ms As New MemoryStream()
                Dim write = Sub(s As String)
                                Dim bytes = latin1.GetBytes(s)
                                ms.Write(bytes, 0, bytes.Length)
                            End Sub
                write("%PDF-1.4" & vbLf)
                Dim offsets As New List(Of Long)
                For i = 0 To objects.Count - 1
                    ' These offsets are byte positions; they match character positions because
                    ' Latin-1 writes one byte per character.
                    offsets.Add(ms.Position)
                    write(String.Format("{0} 0 obj" & vbLf & "{1}" & vbLf & "endobj" & vbLf, i + 1, objects(i)))
                Next
                Dim xref = ms.Position
                ' Entry 0 is the head of the free list that the format requires; the object
                ' entries follow in object order.
                write(String.Format("xref" & vbLf & "0 {0}" & vbLf & "0000000000 65535 f " & vbLf, objects.Count + 1))
                For Each o In offsets
                    ' Each entry is ten digits, generation 00000 and "n", 20 bytes with the line
                    ' feed, as the fixed-width cross-reference table expects.
                    write(o.ToString("0000000000") & " 00000 n " & vbLf)
                Next
                ' startxref holds the byte offset of the "xref" keyword recorded above.
                write(String.Format("trailer" & vbLf & "<< /Size {0} /Root 1 0 R >>" & vbLf & "startxref" & vbLf & "{1}" & vbLf & "%%EOF" & vbLf, objects.Count + 1, xref))
                File.WriteAllBytes(path, ms.ToArray())
            End Using
        End Sub

    End Class

End Namespace
