Imports System.Drawing
Imports System.Drawing.Printing
Imports System.Windows.Forms

Namespace RichTextBoxImprimable
    ''' <summary>
    ''' A RichTextBox that prints its own text, one page at a time, with no Windows message.
    ''' </summary>
    Public Class RichTextBoxImprimable
        Inherits RichTextBox

        ''' <summary>
        ''' Draws the text from charFrom to charTo within e.MarginBounds on e.Graphics, and returns
        ''' the index of the first character not printed (charTo when all of it fits on the page).
        ''' </summary>
        Public Function Print(charFrom As Integer, charTo As Integer, e As PrintPageEventArgs) As Integer
            If charFrom >= charTo Then Return charTo
            Dim Reste As String = Text.Substring(charFrom, charTo - charFrom)
            Dim Zone As RectangleF = e.MarginBounds
            Dim CaractèresImprimés, LignesImprimées As Integer
            ' LineLimit keeps only whole lines on the page, so the next page starts with the first
            ' line left out.
            Using Mise As New StringFormat(StringFormatFlags.LineLimit)
                e.Graphics.MeasureString(Reste, Font, Zone.Size, Mise, CaractèresImprimés, LignesImprimées)
                e.Graphics.DrawString(Reste.Substring(0, CaractèresImprimés), Font, Brushes.Black, Zone, Mise)
            End Using
            Return charFrom + CaractèresImprimés
        End Function
    End Class
End Namespace
