Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Windows.Forms

Namespace RichTextBoxImprimable
    ''' <summary>
    ''' A RichTextBox that prints its own text, one page at a time, with no Windows message.
    ''' </summary>
    Public Class RichTextBoxImprimable
        Inherits RichTextBox

        ''' <summary>
        ''' Draws the whole lines of text from charFrom to charTo that fit within e.MarginBounds on
        ''' e.Graphics, and returns the index of the first character not printed (charTo when all
        ''' of it fits on the page).
        ''' </summary>
        Public Function Print(charFrom As Integer, charTo As Integer, e As PrintPageEventArgs) As Integer
            Dim Texte As String = Text
            Dim Famille As FontFamily = Font.FontFamily
            ' The font's size and line height in hundredths of an inch, the unit of MarginBounds.
            Dim Cadratin As Single = Font.SizeInPoints * 100 / 72
            Dim Interligne As Single = Cadratin * Famille.GetLineSpacing(Font.Style) / Famille.GetEmHeight(Font.Style)
            Dim Zone As Rectangle = e.MarginBounds
            Dim Haut As Single = Zone.Top
            Dim Suivant As Integer = charFrom
            ' Each line is filled as a path: on a printer page, libgdiplus draws a string at another
            ' scale than the page's, and a path at the page's.
            While Suivant < charTo
                Dim FinLigne As Integer = Texte.IndexOf(ControlChars.Lf, Suivant, charTo - Suivant)
                FinLigne = If(FinLigne < 0, charTo, FinLigne + 1)
                Dim Ligne As String = Texte.Substring(Suivant, FinLigne - Suivant).TrimEnd(ControlChars.Cr, ControlChars.Lf)
                Using Chemin As New GraphicsPath()
                    ' A line wider than the page wraps; it goes to the next page when its last part
                    ' would pass the bottom margin. The ink of a line ends near its baseline, so the
                    ' rounded ink height counts the lines it takes.
                    Chemin.AddString(Ligne, Famille, Font.Style, Cadratin, New RectangleF(Zone.Left, Haut, Zone.Width, Zone.Height), StringFormat.GenericDefault)
                    Dim Bas As Single = Haut + Interligne * Math.Max(1, Math.Floor((Chemin.GetBounds().Bottom - Haut) / Interligne + 0.5))
                    If Bas > Zone.Bottom Then Exit While
                    e.Graphics.FillPath(Brushes.Black, Chemin)
                    Haut = Bas
                End Using
                Suivant = FinLigne
            End While
            Return Suivant
        End Function
    End Class
End Namespace
