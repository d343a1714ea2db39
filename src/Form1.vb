' Opens a media file through the MediaInfoNET library and writes a formatted report of its general
' section and its streams into the rich text box TextBox2, which can then be printed. A click on
' Button1 picks the file, writes its path as a large header and passes the MediaFile to one of two
' layouts chosen by NumericUpDown1. Méthode1 walks each stream kind in a fixed order, while
' Méthode2 walks every stream in the library's own order. Both begin with General and rely on
' SectionEntête for bold headers and SectionPropriétés for the raw key/value pairs. Printing
' shares the checkPrint field, which BeginPrint resets and PrintPage advances page by page, and
' Option Compare Text makes this file's string comparisons case-insensitive.
Option Compare Text
Imports System.IO
Imports MediaInfoNET
Imports System.Drawing.Printing
Public Class Form1
    ''' <summary>
    ''' Index of the next character of TextBox2 to print. BeginPrint sets it to 0 and each PrintPage
    ''' call replaces it with the value returned by TextBox2.Print, so nothing else should change it
    ''' during a print job.
    ''' </summary>
    Private checkPrint As Integer
    ''' <summary>
    ''' Path of the file being analysed. Button1_Click fills it from TextBox1 or from the open
    ''' dialog, and an empty value means no path has been chosen yet.
    ''' </summary>
    Private NomFichier As String = String.Empty
    ''' <summary>
    ''' A single line break. It only produces a blank line when the text already ends with a break.
    ''' </summary>
    Private UneLigneVide As String = vbCrLf
    Private DeuxLignesVides As String = vbCrLf & vbCrLf
    Private LigneDeTraits As String = "--------------"
    ''' <summary>
    ''' Header written before every properties block: the localized resource text framed by two runs
    ''' of dashes.
    ''' </summary>
    Private DébutPropriété As String = LigneDeTraits & My.Resources.propertieslc & LigneDeTraits
    ''' <summary>
    ''' 14-point bold font for section headers such as the general section and each stream. LaFonte1
    ''' (12 pt) marks properties headers and LaFonte2 (16 pt) marks the file path at the top of a
    ''' report.
    ''' </summary>
    Dim LaFonte As New Font("Arial", 14, FontStyle.Bold, GraphicsUnit.Point)
    Dim LaFonte1 As New Font("Arial", 12, FontStyle.Bold, GraphicsUnit.Point)
    Dim LaFonte2 As New Font("Arial", 16, FontStyle.Bold, GraphicsUnit.Point)
    ''' <summary>
    ''' Scratch text reused by General for its localized section and name labels.
    ''' </summary>
    Dim untexte As String = String.Empty
    ''' <summary>
    ''' Labels shared by General, Méthode1 and Méthode2. Each is a localized resource followed by "
    ''' : " so that a value can be appended to it directly.
    ''' </summary>
    Private TexteFormat As String = My.Resources.Format & " : "
    Private TexteDurée As String = My.Resources.DurationString & " : "
    Private TexteBitrate As String = My.Resources.Bitrate & " : "
    Private TexteCodec As String = My.Resources.CodecID & " : "
    Private TexteID As String = My.Resources.ID & " : "
    Private TexteIDFormat As String = My.Resources.FormatID & " : "
    Private TexteTypeeFlux As String = My.Resources.StreamType & " : "
    Private TexteTailleFlux As String = My.Resources.StreamSize & " : "
    ''' <summary>
    ''' Holds the properties dictionary of the stream Méthode1 is currently writing. It is
    ''' overwritten for each stream and is only needed until SectionPropriétés has printed it.
    ''' </summary>
    Dim ToutCela As Dictionary(Of String, String) = Nothing

    ''' <summary>
    ''' Builds one report. It resolves the file path, optionally clears the previous report, writes
    ''' the path as the top header, then delegates to the layout chosen in NumericUpDown1.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' With CheckBox2 ticked, the path typed in TextBox1 is used. Otherwise the path is reset
        ' so that the open dialog always appears, and a ticked box with an empty TextBox1 also
        ' falls through to the dialog.
        If CheckBox2.Checked = True Then
            NomFichier = TextBox1.Text
        Else
            NomFichier = String.Empty
        End If
        If String.IsNullOrEmpty(NomFichier) Then
            With OpenFileDialog1
                .InitialDirectory = My.Computer.FileSystem.SpecialDirectories.MyDocuments
                ' Any extension is accepted, so deciding what the file holds is left entirely to
                ' MediaFile.
                .Filter = "Tous les fichiers|*.*"
                ' Cancelling the dialog analyses nothing and leaves the report as it was.
                If .ShowDialog() <> System.Windows.Forms.DialogResult.OK Then Exit Sub
                NomFichier = .FileName
                ' Echoing the chosen path into TextBox1 lets a later click reuse it when CheckBox2
                ' is ticked.
                TextBox1.Text = .FileName
            End With
        End If
        ' With CheckBox1 ticked, the new report is appended after the old one instead of replacing
        ' it. General opens with two line breaks so the two reports stay apart.
        If CheckBox1.Checked = False Then
            TextBox2.Text = String.Empty
        End If
        ' The path header is written before the file is opened, so it is already in the box even
        ' if constructing the MediaFile fails.
        SectionEntête(NomFichier, LaFonte2)
        ' The MediaFile is handed to both layouts as Object, so the member calls made on it there
        ' are resolved at run time.
        Dim UnFichier As New MediaFile(NomFichier)
        ' NumericUpDown1 is read-only with a range of 1 to 2, so these are the only two values it
        ' can reach.
        With Me.NumericUpDown1
            Select Case .Value
                Case 1
                    Méthode1(UnFichier)
                Case 2
                    Méthode2(UnFichier)
            End Select
        End With
    End Sub
    ''' <summary>
    ''' Writes the report grouped by stream kind: General first, then audio, video, image, menu,
    ''' text and chapter streams in that order. Each stream gets a 14-point header, its labelled
    ''' fields, a properties header and its raw properties. Because UnFichier is typed Object, every
    ''' member access here is late-bound, and the passed object must expose these collections and
    ''' fields.
    ''' </summary>
    Public Sub Méthode1(ByVal UnFichier As Object)
        General(UnFichier)
        ' texte Flux audio 
        Dim TexteStreamAudio As String
        ' texte Flux video
        Dim TexteStreamVideo As String
        ' texte flux image
        Dim TexteStreamImage As String
        ' texte flux text
        Dim TexteStreamText As String
        ' texte flux menu
        Dim TexteStreamMenu As String
        ' texte chapitres
        Dim TexteChapitres As String
        ' texte : Numéro du flux
        Dim TexteNuméroFlux As String = My.Resources.Stream & " " & My.Resources.number & " : "
        ' texte facteur de conditionnement 
        Dim TexteFacteurConditionnement As String = My.Resources.SamplingRate & " : "
        ' texte Channels
        Dim TexteChannels As String = My.Resources.Channels & " : "
        ' texte description
        Dim TexteDescription As String = My.Resources.Description & " : "
        ' texte framerate
        Dim TexteFramerate As String = My.Resources.FrameRate & " : "
        ' texte Duréé chaine
        Dim TexteDuréeMillis As String = My.Resources.DurationMillis & " : "
        ' texte Durée précise
        Dim TexteDuréePrécise As String = My.Resources.DurationStringAccurate & " : "
        ' Texte format frame image
        Dim TexteFormatImage As String = My.Resources.FrameSizeImage & " : "
        ' Texte format frame video
        Dim TexteFormatVideo As String = My.Resources.FrameSizeVideo & " : "
        ' texte: identifiant Mplayer
        Dim TexteIDMPLAYER As String = My.Resources.MPlayerID & " : "
        ' Texte taille de l'image
        Dim TexteHauteur As String = My.Resources.Height & " : "
        ' longeur de l'image
        Dim TexteLargeur As String = My.Resources.Width & " : "
        ' balayage entrelacé
        Dim TexteEntrelacé As String = My.Resources.Isinterlaced & " : "
        ' format de la trame vidéo
        Dim TextePixelFormat As String = My.Resources.PixelFormat & " : "
        ' résolution
        Dim TexteResolution As String = My.Resources.Resolution & " : "
        ' texte la langue
        Dim TexteLangue As String = My.Resources.Language & " : "
        ' nombre de flux de type audio
        Dim NombreStreamAudio As Int16 = UnFichier.audio.count
        ' nombre de flux de type vidéo
        Dim NombreStreamVidéo As Int16 = UnFichier.video.count
        ' nombre de flux de type image
        Dim NombreStreamImage As Int16 = UnFichier.Image.count
        ' nombre de flux de type text
        Dim NombreStreamText As Int16 = UnFichier.text.count
        ' nombre de flux de type menu
        Dim NombreStreamMenu As Int16 = UnFichier.menu.count
        ' nombre de chapitres
        Dim NombreStreamChapitre As Int16 = UnFichier.chapters.count
        'flux audio
        If NombreStreamAudio > 0 Then
            ' The counts were read into Int16 before the sections, and each loop visits indices 0
            ' to count - 1. Example: two audio streams give two audio headers, with stream numbers
            ' 0 and 1.
            For Compteur As Int16 = 0 To NombreStreamAudio - 1
                TexteStreamAudio = LigneDeTraits & My.Resources.audio & LigneDeTraits
                SectionEntête(TexteStreamAudio, LaFonte)
                ' The stream number is the position within this kind only, not within the whole
                ' file. Audio uses the localized label, while the other kinds below print a fixed
                ' French label.
                TextBox2.AppendText(TexteNuméroFlux & Compteur.ToString)
                TextBox2.AppendText(UneLigneVide)
                TextBox2.AppendText(TexteFormat & UnFichier.Audio(Compteur).Format & vbCrLf)
                TextBox2.AppendText(TexteBitrate & UnFichier.Audio(Compteur).Bitrate.ToString & vbCrLf)
                TextBox2.AppendText(TexteFacteurConditionnement & UnFichier.Audio(Compteur).SamplingRate.ToString & vbCrLf)
                TextBox2.AppendText(TexteChannels & UnFichier.Audio(Compteur).Channels & vbCrLf)
                TextBox2.AppendText(TexteCodec & UnFichier.Audio(Compteur).CodecId.ToString & vbCrLf)
                TextBox2.AppendText(TexteDescription & UnFichier.Audio(Compteur).description & vbCrLf)
                TextBox2.AppendText(TexteDurée & UnFichier.Audio(Compteur).durationstring & vbCrLf)
                TextBox2.AppendText(TexteDuréeMillis & UnFichier.Audio(Compteur).durationmillis & vbCrLf)
                TextBox2.AppendText(TexteDuréePrécise & UnFichier.Audio(Compteur).durationstringaccurate & vbCrLf)
                TextBox2.AppendText(TexteIDFormat & UnFichier.Audio(Compteur).FormatID & vbCrLf)
                TextBox2.AppendText(TexteTailleFlux & UnFichier.Audio(Compteur).StreamSize & vbCrLf)
                TextBox2.AppendText(TexteTypeeFlux & UnFichier.Audio(Compteur).streamtype & vbCrLf)
                TextBox2.AppendText(TexteID & UnFichier.Audio(Compteur).ID & vbCrLf)
                TextBox2.AppendText(TexteIDMPLAYER & UnFichier.Audio(Compteur).MPlayerID & vbCrLf)
                TextBox2.AppendText(UneLigneVide)
                ' Properties header, then the stream's full property dictionary, then two line
                ' breaks to separate this stream from the next.
                SectionEntête(DébutPropriété, LaFonte1)
                ToutCela = UnFichier.Audio(Compteur).properties
                SectionPropriétés(ToutCela)
                TextBox2.AppendText(DeuxLignesVides)
            Next Compteur
        End If
        ' flux vidéo
        If NombreStreamVidéo > 0 Then
            ' Same layout as the audio loop; only the list of fields differs.
            For Compteur As Int16 = 0 To NombreStreamVidéo - 1
                TexteStreamVideo = LigneDeTraits & My.Resources.video & LigneDeTraits
                SectionEntête(TexteStreamVideo, LaFonte)
                TextBox2.AppendText("Flux numéro : " & Compteur.ToString)
                TextBox2.AppendText(UneLigneVide)
                TextBox2.AppendText(TexteFormat & UnFichier.Video(Compteur).Format & vbCrLf)
                TextBox2.AppendText(TexteBitrate & UnFichier.Video(Compteur).Bitrate.ToString & vbCrLf)
                TextBox2.AppendText(TexteFramerate & UnFichier.Video(Compteur).FrameRate.ToString & vbCrLf)
                TextBox2.AppendText(TexteFormatVideo & UnFichier.Video(Compteur).FrameSize.ToString & vbCrLf)
                TextBox2.AppendText(TexteCodec & UnFichier.Video(Compteur).CodecId.ToString & vbCrLf)
                TextBox2.AppendText(TexteDescription & UnFichier.Video(Compteur).description & vbCrLf)
                TextBox2.AppendText(TexteDurée & UnFichier.Video(Compteur).durationstring & vbCrLf)
                TextBox2.AppendText(TexteDuréeMillis & UnFichier.Video(Compteur).durationmillis & vbCrLf)
                TextBox2.AppendText(TexteDuréePrécise & UnFichier.Video(Compteur).durationstringaccurate & vbCrLf)
                TextBox2.AppendText(TexteIDFormat & UnFichier.Video(Compteur).FormatID & vbCrLf)
                TextBox2.AppendText(TexteHauteur & UnFichier.Video(Compteur).Height & vbCrLf)
                TextBox2.AppendText(TexteLargeur & UnFichier.Video(Compteur).Width & vbCrLf)
                TextBox2.AppendText(TexteTailleFlux & UnFichier.Video(Compteur).StreamSize & vbCrLf)
                TextBox2.AppendText(TexteTypeeFlux & UnFichier.Video(Compteur).streamtype & vbCrLf)
                TextBox2.AppendText(TexteID & UnFichier.Video(Compteur).ID & vbCrLf)
                TextBox2.AppendText(TexteEntrelacé & UnFichier.Video(Compteur).IsInterlaced & vbCrLf)
                TextBox2.AppendText(TexteIDMPLAYER & UnFichier.Video(Compteur).MPlayerID & vbCrLf)
                TextBox2.AppendText(TextePixelFormat & UnFichier.Video(Compteur).PixelFormat.ToString & vbCrLf)
                TextBox2.AppendText(TexteResolution & UnFichier.Video(Compteur).Resolution.ToString & vbCrLf)
                TextBox2.AppendText(UneLigneVide)
                SectionEntête(DébutPropriété, LaFonte1)
                ToutCela = UnFichier.Video(Compteur).properties
                SectionPropriétés(ToutCela)
                TextBox2.AppendText(DeuxLignesVides)
            Next Compteur
        End If
        ' flux image
        If NombreStreamImage > 0 Then
            ' Image and menu entries write extra line breaks around the stream number, so their
            ' first field sits further below the header than in audio or video entries.
            For Compteur As Int16 = 0 To NombreStreamImage - 1
                TexteStreamImage = LigneDeTraits & My.Resources.image & LigneDeTraits
                SectionEntête(TexteStreamImage, LaFonte)
                TextBox2.AppendText(UneLigneVide)
                TextBox2.AppendText("Flux numéro : " & Compteur.ToString)
                TextBox2.AppendText(UneLigneVide)
                TextBox2.AppendText(vbCrLf)
                TextBox2.AppendText(TexteFormat & UnFichier.Image(Compteur).Format & vbCrLf)
                TextBox2.AppendText(TexteIDFormat & UnFichier.Image(Compteur).FormatID & vbCrLf)
                TextBox2.AppendText(TexteHauteur & UnFichier.Image(Compteur).Height.ToString & vbCrLf)
                TextBox2.AppendText(TextePixelFormat & UnFichier.Image(Compteur).PixelFormat.ToString & vbCrLf)
                TextBox2.AppendText(TexteResolution & UnFichier.Image(Compteur).Resolution.ToString & vbCrLf)
                TextBox2.AppendText(TexteLargeur & UnFichier.Image(Compteur).Width.ToString & vbCrLf)
                TextBox2.AppendText(TexteCodec & UnFichier.Image(Compteur).CodecId.ToString & vbCrLf)
                TextBox2.AppendText(TexteDescription & UnFichier.Image(Compteur).description & vbCrLf)
                TextBox2.AppendText(TexteFormatImage & UnFichier.image(Compteur).FrameSize.ToString & vbCrLf)
                TextBox2.AppendText(TexteID & UnFichier.Image(Compteur).ID & vbCrLf)
                TextBox2.AppendText(TexteTailleFlux & UnFichier.Image(Compteur).StreamSize & vbCrLf)
                TextBox2.AppendText(TexteTypeeFlux & UnFichier.Image(Compteur).streamtype & vbCrLf)
                TextBox2.AppendText(UneLigneVide)
                SectionEntête(DébutPropriété, LaFonte1)
                ToutCela = UnFichier.Image(Compteur).properties
                SectionPropriétés(ToutCela)
                TextBox2.AppendText(DeuxLignesVides)
            Next Compteur
        End If
        ' flux menu
        If NombreStreamMenu > 0 Then
            For Compteur As Int16 = 0 To NombreStreamMenu - 1
                TexteStreamMenu = LigneDeTraits & My.Resources.menu & LigneDeTraits
                SectionEntête(TexteStreamMenu, LaFonte)
                TextBox2.AppendText(UneLigneVide)
                TextBox2.AppendText("Flux numéro : " & Compteur.ToString)
                TextBox2.AppendText(UneLigneVide)
                TextBox2.AppendText(vbCrLf)
                TextBox2.AppendText(TexteBitrate & UnFichier.Menu(Compteur).Bitrate.ToString & vbCrLf)
                TextBox2.AppendText(TexteFormat & UnFichier.Menu(Compteur).Format & vbCrLf)
                TextBox2.AppendText(TexteIDFormat & UnFichier.Menu(Compteur).FormatID & vbCrLf)
                TextBox2.AppendText(TexteCodec & UnFichier.Menu(Compteur).CodecId.ToString & vbCrLf)
                TextBox2.AppendText(TexteDescription & UnFichier.Menu(Compteur).description & vbCrLf)
                TextBox2.AppendText(TexteID & UnFichier.Menu(Compteur).ID & vbCrLf)
                TextBox2.AppendText(TexteTailleFlux & UnFichier.Menu(Compteur).StreamSize & vbCrLf)
                TextBox2.AppendText(TexteTypeeFlux & UnFichier.Menu(Compteur).streamtype & vbCrLf)
                TextBox2.AppendText(UneLigneVide)
                SectionEntête(DébutPropriété, LaFonte1)
                ToutCela = UnFichier.Menu(Compteur).properties
                SectionPropriétés(ToutCela)
                TextBox2.AppendText(DeuxLignesVides)
            Next Compteur
        End If
        ' flux text
        If NombreStreamText > 0 Then
            ' Each text stream shows two numbers: the loop index right after its header, and the
            ' library's StreamTypeIndex near the end of the entry.
            For Compteur As Int16 = 0 To NombreStreamText - 1
                TexteStreamText = LigneDeTraits & My.Resources.text & LigneDeTraits
                SectionEntête(TexteStreamText, LaFonte)
                TextBox2.AppendText("Flux numéro : " & Compteur.ToString)
                TextBox2.AppendText(UneLigneVide)
                TextBox2.AppendText(TexteFormat & UnFichier.Text(Compteur).Format & vbCrLf)
                TextBox2.AppendText(TexteBitrate & UnFichier.Text(Compteur).Bitrate.ToString & vbCrLf)
                TextBox2.AppendText(TexteLangue & UnFichier.Text(Compteur).Language.ToString & vbCrLf)
                TextBox2.AppendText(TexteIDMPLAYER & UnFichier.Text(Compteur).MPlayerID.ToString & vbCrLf)
                TextBox2.AppendText(TexteCodec & UnFichier.Text(Compteur).CodecId.ToString & vbCrLf)
                TextBox2.AppendText(TexteDescription & UnFichier.Text(Compteur).description & vbCrLf)
                TextBox2.AppendText(TexteDurée & UnFichier.Text(Compteur).durationstring & vbCrLf)
                TextBox2.AppendText(TexteDuréeMillis & UnFichier.Text(Compteur).durationmillis & vbCrLf)
                TextBox2.AppendText(TexteDuréePrécise & UnFichier.Text(Compteur).durationstringaccurate & vbCrLf)
                TextBox2.AppendText(TexteIDFormat & UnFichier.Text(Compteur).FormatID & vbCrLf)
                TextBox2.AppendText(TexteTailleFlux & UnFichier.Text(Compteur).StreamSize & vbCrLf)
                TextBox2.AppendText(TexteTypeeFlux & UnFichier.Text(Compteur).streamtype & vbCrLf)
                TextBox2.AppendText(TexteID & UnFichier.Text(Compteur).ID & vbCrLf)
                ' StreamTypeIndex comes from the library itself, so it can be compared with the
                ' loop counter printed at the top of this entry.
                TextBox2.AppendText(TexteNuméroFlux & UnFichier.Text(Compteur).StreamTypeIndex & vbCrLf)
                TextBox2.AppendText(UneLigneVide)
                SectionEntête(DébutPropriété, LaFonte1)
                ToutCela = UnFichier.text(Compteur).properties
                SectionPropriétés(ToutCela)
                TextBox2.AppendText(DeuxLignesVides)
            Next Compteur
        End If
        ' section Chapitre
        If NombreStreamChapitre > 0 Then
            ' Chapters are read from the chapters collection and reuse the same field names as the
            ' stream kinds above.
            For Compteur As Int16 = 0 To NombreStreamChapitre - 1
                TexteChapitres = LigneDeTraits & My.Resources.chapters & LigneDeTraits
                SectionEntête(TexteChapitres, LaFonte)
                TextBox2.AppendText(UneLigneVide)
                TextBox2.AppendText("Flux numéro : " & Compteur.ToString)
                TextBox2.AppendText(UneLigneVide)
                TextBox2.AppendText(TexteDuréeMillis & UnFichier.Chapters(Compteur).durationmillis & vbCrLf)
                TextBox2.AppendText(TexteDuréePrécise & UnFichier.Chapters(Compteur).durationstringaccurate & vbCrLf)
                TextBox2.AppendText(TexteDurée & UnFichier.Chapters(Compteur).durationstring & vbCrLf)
                TextBox2.AppendText(TexteDescription & UnFichier.Chapters(Compteur).description & vbCrLf)

                TextBox2.AppendText(TexteCodec & UnFichier.Chapters(Compteur).codecid & vbCrLf)
                TextBox2.AppendText(TexteTailleFlux & UnFichier.Chapters(Compteur).StreamSize & vbCrLf)
                TextBox2.AppendText(TexteID & UnFichier.Chapters(Compteur).ID & vbCrLf)
                TextBox2.AppendText(TexteIDFormat & UnFichier.Chapters(Compteur).FormatID & vbCrLf)
                TextBox2.AppendText(TexteFormat & UnFichier.Chapters(Compteur).Format & vbCrLf)
                TextBox2.AppendText(TexteBitrate & UnFichier.Chapters(Compteur).Bitrate.ToString & vbCrLf)
                TextBox2.AppendText(TexteTypeeFlux & UnFichier.Chapters(Compteur).streamtype & vbCrLf)
                TextBox2.AppendText(UneLigneVide)
                SectionEntête(DébutPropriété, LaFonte1)
                ToutCela = UnFichier.Chapters(Compteur).properties
                SectionPropriétés(ToutCela)
                TextBox2.AppendText(DeuxLignesVides)
            Next Compteur
        End If
        ' Two closing line breaks keep a report appended later apart from this one.
        TextBox2.AppendText(DeuxLignesVides)
    End Sub
    ' sub section propriétés
    Public Sub SectionPropriétés(ByVal UnDictionnaire As Dictionary(Of String, String))
        Dim LInformation As String

        For Each kvp As KeyValuePair(Of String, String) In UnDictionnaire
            LInformation = kvp.Key & " : " & kvp.Value & vbCrLf
            TextBox2.AppendText(LInformation)
        Next
    End Sub
    ' sub section entête
    Public Sub SectionEntête(ByVal TexteEntête As String, LaFonte As Font)
        Dim total1 As Integer = TextBox2.Lines.Count
        TextBox2.AppendText(TexteEntête)
        Dim total2 As Integer = TextBox2.Lines.Count
        ' When the header lands on the line that was already last, the count does not grow, and
        ' the selection starts at the first character of the line holding the caret. When the
        ' count grows, as when the box was empty (0 lines before, 1 after), Find searches for the
        ' header starting TexteEntête.Length characters before the end, which is where the
        ' appended copy begins.
        If total2 - total1 < 1 Then
            TextBox2.SelectionStart = TextBox2.GetFirstCharIndexOfCurrentLine()
        Else
            TextBox2.SelectionStart = TextBox2.Find(TexteEntête, TextBox2.TextLength - TexteEntête.Length, RichTextBoxFinds.None)
        End If
        TextBox2.SelectionLength = TexteEntête.Length
        ' SelectionFont changes only the selected header characters.
        TextBox2.SelectionFont = LaFonte
        ' The header must be selected and formatted before this break is appended. Clearing the
        ' selection length afterwards leaves no text selected.
        TextBox2.AppendText(UneLigneVide)
        TextBox2.SelectionLength = 0
    End Sub
    ''' <summary>
    ''' Writes the report in the library's own stream order: General, then one block per entry of
    ''' AllStreams. Each block is titled with its upper-cased stream type and lists the fields
    ''' common to every kind, plus the stream's raw properties.
    ''' </summary>
    Public Sub Méthode2(ByVal UnFichier As Object)
        Dim TexteFormatID As String = My.Resources.FormatID & " : "
        ' These locals shadow the form fields of the same names for the rest of this method. They
        ' are built from the same resources, so the labels match.
        Dim TexteBitrate As String = My.Resources.Bitrate & " : "
        Dim TexteCodec As String = My.Resources.CodecID & " : "
        Dim TexteDurée As String = My.Resources.DurationString & " : "
        Dim TexteID As String = My.Resources.ID & " : "
        Dim TexteStreamSize As String = My.Resources.StreamSize & " : "
        Dim TexteTypeDeFlux As String = My.Resources.StreamType & " : "
        ' texte description
        Dim TexteDescription As String = My.Resources.Description & " : "
        Dim TexteDuréeMillis As String = My.Resources.DurationMillis & " : "
        Dim TexteDuréePrécise As String = My.Resources.DurationStringAccurate & " : "
        ' The stream list is fetched before General writes anything. Its element type is fixed to
        ' MediaInfo_Stream, so the loop below uses early-bound members.
        Dim AllStreams As List(Of MediaInfoNET.MediaInfo_Stream) = UnFichier.AllStreams
        Dim TexteStreamTitle As String = String.Empty
        Dim TexteStreamType As String = String.Empty
        General(UnFichier)
        For Each Stream As MediaInfoNET.MediaInfo_Stream In AllStreams
            TexteStreamType = Stream.StreamType
            ' Example: a stream whose StreamType is "Audio" gets the header
            ' "--------------AUDIO--------------".
            TexteStreamTitle = LigneDeTraits & TexteStreamType.ToUpper & LigneDeTraits
            SectionEntête(TexteStreamTitle, LaFonte)
            TextBox2.AppendText(UneLigneVide)
            TextBox2.AppendText(TexteDescription & Stream.Description & vbCrLf)
            TextBox2.AppendText(TexteFormat & Stream.Format & vbCrLf)
            TextBox2.AppendText(TexteDurée & Stream.DurationString & vbCrLf)
            TextBox2.AppendText(TexteDuréePrécise & Stream.DurationStringAccurate & vbCrLf)
            TextBox2.AppendText(TexteDuréeMillis & Stream.DurationMillis & vbCrLf)
            TextBox2.AppendText(TexteCodec & Stream.CodecID & vbCrLf)
            TextBox2.AppendText(TexteBitrate & Stream.Bitrate & vbCrLf)
            TextBox2.AppendText(TexteFormatID & Stream.FormatID & vbCrLf)
            TextBox2.AppendText(TexteID & Stream.ID & vbCrLf)
            TextBox2.AppendText(TexteStreamSize & Stream.StreamSize & vbCrLf)
            TextBox2.AppendText(TexteTypeDeFlux & Stream.StreamType & vbCrLf)
            TextBox2.AppendText(UneLigneVide)
            SectionEntête(DébutPropriété, LaFonte1)
            SectionPropriétés(Stream.Properties)
            ' Only one line break closes each block here, unlike the two used per stream in
            ' Méthode1.
            TextBox2.AppendText(UneLigneVide)
        Next
    End Sub

    ''' <summary>
    ''' Runs before the first page of each print job, so every job restarts from character 0.
    ''' </summary>
    Private Sub PrintDocument1_BeginPrint(sender As Object, e As PrintEventArgs) Handles PrintDocument1.BeginPrint
        ' Start at the beginning of the text
        checkPrint = 0
    End Sub

    Private Sub PrintDocument1_PrintPage(sender As Object, e As PrintPageEventArgs) Handles PrintDocument1.PrintPage
        ' Print the content of the RichTextBox. Store the last character printed.
        checkPrint = TextBox2.Print(checkPrint, TextBox2.TextLength, e)
        ' Check for more pages
        If checkPrint < TextBox2.TextLength Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False
        End If

    End Sub

    Private Sub btnPageSetup_Click(sender As Object, e As EventArgs) Handles btnPageSetup.Click
        ' Shows the page setup dialog modally; its result is not examined here.
        PageSetupDialog1.ShowDialog()
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        ' Printing starts only when the print dialog is confirmed; cancelling it prints nothing.
        If PrintDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            PrintDocument1.Print()
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        PrintPreviewDialog1.ShowDialog()
    End Sub

    ''' <summary>
    ''' Writes the general section used by both layouts. It starts with two line breaks to separate
    ''' it from earlier text, then a 14-point header, the file name, the general fields and the
    ''' general properties. The parameter is typed MediaFile, so the Object passed by Méthode1 and
    ''' Méthode2 is converted at the call.
    ''' </summary>
    Public Sub General(ByVal unfichier As MediaFile)
        TextBox2.AppendText(DeuxLignesVides)
        untexte = My.Resources.general

        Dim TexteFichier As String = LigneDeTraits & untexte & LigneDeTraits
        SectionEntête(TexteFichier, LaFonte)
        ' nom du fichier
        untexte = My.Resources.Name
        ' The name comes from the MediaFile itself, while the path header at the top of the report
        ' came from NomFichier.
        TextBox2.AppendText(untexte & " : " & unfichier.Name & vbCrLf)
        TextBox2.AppendText(TexteFormat & unfichier.General.Format & vbCrLf)
        TextBox2.AppendText(TexteDurée & unfichier.General.DurationString & vbCrLf)
        TextBox2.AppendText(TexteBitrate & unfichier.General.Bitrate & vbCrLf)
        TextBox2.AppendText(TexteCodec & unfichier.General.CodecID & vbCrLf)
        TextBox2.AppendText(TexteIDFormat & unfichier.General.FormatID & vbCrLf)
        TextBox2.AppendText(TexteID & unfichier.General.ID & vbCrLf)
        TextBox2.AppendText(TexteTailleFlux & unfichier.General.StreamSize & vbCrLf)
        TextBox2.AppendText(TexteTypeeFlux & unfichier.General.StreamType & vbCrLf)
        TextBox2.AppendText(UneLigneVide)
        SectionEntête(DébutPropriété, LaFonte1)
        SectionPropriétés(unfichier.General.Properties)
        TextBox2.AppendText(DeuxLignesVides)

    End Sub
    Private Sub Form1_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Me.Close()
    End Sub
End Class
