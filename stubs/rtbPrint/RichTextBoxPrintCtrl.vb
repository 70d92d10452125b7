' Replaces the RichTextBoxPrintCtrl library: a RichTextBox that prints its text page by page.
' Written from form2's PrintPage handler; it prints plain text in the box's font.
Imports System.Drawing.Printing

Namespace rtbPrint.RichTextBoxPrintCtrl

    Public Class RichTextBoxPrintCtrl
        Inherits RichTextBox

        ''' <summary>
        ''' Draws the text from charFrom up to charTo line by line inside the page margins, wrapping long
        ''' lines, and returns the index of the first character that did not fit (charTo when all did).
        ''' </summary>
        Public Function Print(charFrom As Integer, charTo As Integer, e As PrintPageEventArgs) As Integer
            ' Mono's printer (PostScript) Graphics ignores PageUnit and draws one unit as a point (1/72 inch),
            ' while the page and its margins are in 1/100 inch; scaled, the page prints as the preview shows it.
            If Type.GetType("Mono.Runtime") IsNot Nothing AndAlso e.Graphics.DpiY = e.PageSettings.PrinterResolution.Y Then
                e.Graphics.Transform = New Drawing2D.Matrix(0.72F, 0, 0, 0.72F, 0, 0)
            End If
            Dim text As String = Me.Text
            Dim výška As Single = Font.GetHeight(e.Graphics)
            Dim formát As New StringFormat(StringFormatFlags.LineLimit)
            Dim y As Single = e.MarginBounds.Top
            Dim i As Integer = charFrom
            Do While i < charTo AndAlso y + výška <= e.MarginBounds.Bottom
                Dim konec As Integer = text.IndexOf(vbLf, i, charTo - i)
                If konec < 0 Then konec = charTo
                Dim řádek As String = text.Substring(i, konec - i).TrimEnd(ControlChars.Cr)
                Dim vešloSe, řádků As Integer
                e.Graphics.MeasureString(řádek, Font, New SizeF(e.MarginBounds.Width, výška), formát, vešloSe, řádků)
                e.Graphics.DrawString(řádek.Substring(0, vešloSe), Font, Brushes.Black, e.MarginBounds.Left, y)
                If vešloSe = řádek.Length Then i = konec + 1 Else i += vešloSe
                y += výška
            Loop
            Return Math.Min(i, charTo)
        End Function
    End Class

End Namespace
