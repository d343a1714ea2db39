Imports System.Drawing.Printing
Imports System.Reflection
Imports InfoMédias
Imports Xunit

Public Class ImpressionTests
    <Fact>
    Sub PrintDocument1_ImprimeLeRapportSurPlusieursPagesSansTrou_EtRepartDuDébutÀChaqueFois()
        Using Fenêtre As New Form1
            ' Keeping three reports makes the text long enough to need more than one page.
            Fenêtre.CheckBox1.Checked = True
            For Fois As Integer = 1 To 3
                AnalyseTests.Analyser(Fenêtre, AnalyseTests.FichierWav(), 1)
            Next
            Dim Texte As String = Fenêtre.TextBox2.Text
            ' After each page, checkPrint holds the first character left for the next one.
            Dim Suivant As FieldInfo = GetType(Form1).GetField("checkPrint", BindingFlags.NonPublic Or BindingFlags.Instance)
            Dim Fins As New List(Of Integer)
            ' This handler is added after the form is built, so it runs after any PrintPage
            ' handler attached there and reads checkPrint once that page is drawn.
            AddHandler Fenêtre.PrintDocument1.PrintPage, Sub(s, e) Fins.Add(CInt(Suivant.GetValue(Fenêtre)))
            Dim Pages(1) As Integer
            For Passage As Integer = 0 To 1
                Fins.Clear()
                ' The preview controller draws pages into images, so no printer is needed.
                Dim Aperçu As New PreviewPrintController()
                Fenêtre.PrintDocument1.PrintController = Aperçu
                Fenêtre.PrintDocument1.Print()
                Pages(Passage) = Aperçu.GetPreviewPageInfo().Length
                Assert.Equal(Pages(Passage), Fins.Count)
                ' The last page must end at the end of the text, so no character is skipped.
                Assert.Equal(Texte.Length, Fins.Last())
                ' Each page but the last ends after a whole line, so the next one starts on a new line.
                For Each Fin As Integer In Fins.Take(Fins.Count - 1)
                    Assert.Equal(ControlChars.Lf, Texte(Fin - 1))
                Next
            Next
            Assert.True(Pages(0) > 1)
            ' A second print giving the same page count shows that printing restarts from the
            ' first character.
            Assert.Equal(Pages(0), Pages(1))
        End Using
    End Sub

    <Fact>
    Sub Print_RendLaFinDeLaPlage_QuandElleEstVideOuTientSurLaPage()
        Using Boîte As New RichTextBoxImprimable.RichTextBoxImprimable.RichTextBoxImprimable,
              Page As New Bitmap(850, 1100), Dessin As Graphics = Graphics.FromImage(Page)
            Boîte.Text = "Une ligne" & vbLf & "Une autre ligne"
            Dim e As New PrintPageEventArgs(Dessin, New Rectangle(100, 100, 650, 900), New Rectangle(0, 0, 850, 1100), New PageSettings())
            ' An empty range leaves the loop unrun, so Print returns charFrom, which here equals
            ' charTo, 4.
            Assert.Equal(4, Boîte.Print(4, 4, e))
            ' Two short lines fit within the 900-high margin, so the whole text prints and Print
            ' returns TextLength.
            Assert.Equal(Boîte.TextLength, Boîte.Print(0, Boîte.TextLength, e))
        End Using
    End Sub
End Class
