' Replaces the RichTextBoxPrintCtrl library: a RichTextBox that prints its text page by page.
' Written from form2's PrintPage handler; it prints plain text in the box's font.
Imports System.Drawing.Printing

Namespace rtbPrint.RichTextBoxPrintCtrl

    Public Class RichTextBoxPrintCtrl
        Inherits RichTextBox

        ''' <summary>
        ''' Draws the text from charFrom up to charTo inside the page margins, wrapping long lines,
        ''' and returns the index of the first character that did not fit (charTo when all did).
        ''' </summary>
        Public Function Print(charFrom As Integer, charTo As Integer, e As PrintPageEventArgs) As Integer
            Dim zbytek As String = Text.Substring(charFrom, charTo - charFrom)
            Dim formát As New StringFormat(StringFormatFlags.LineLimit)
            Dim vešloSe, řádků As Integer
            e.Graphics.MeasureString(zbytek, Font, e.MarginBounds.Size, formát, vešloSe, řádků)
            e.Graphics.DrawString(zbytek.Substring(0, vešloSe), Font, Brushes.Black, e.MarginBounds, formát)
            Return charFrom + vešloSe
        End Function
    End Class

End Namespace
