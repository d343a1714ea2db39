Imports System.Drawing.Imaging
Imports System.IO
Imports InfoMédias
Imports Xunit

' Windows Forms under Mono keeps shared state (the printer table among it): the test classes run one after the other.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Drives the real Form1 as a user does: path typed in TextBox1, CheckBox2 checked, Button1 clicked.
''' </summary>
Public Class AnalyseTests
    ''' <summary>
    ''' Each report writes this line before its general stream's section, so the tests count reports
    ''' by counting it and compare its position with the stream headers that follow it.
    ''' </summary>
    Private Const Général As String = "--------------general--------------"

    ' Half a second of silence, mono, 16 bits at 22050 Hz, written byte by byte.
    Friend Shared Function FichierWav() As String
        ' The path is fixed, so every call overwrites the same file in the temp folder.
        Dim Chemin As String = Path.Combine(Path.GetTempPath(), "essai-infomedias.wav")
        ' There are 22050 zero bytes, which make 11025 silent 16-bit samples, or half a second at
        ' 22050 Hz.
        Dim Données(22049) As Byte
        ' BinaryWriter writes each Integer as four little-endian bytes and each Short as two. The
        ' RIFF size of 36 plus the data length covers "WAVE", the 8-byte fmt header with its
        ' 16-byte body, and the 8-byte data header. The byte rate of 44100 is 22050 samples times
        ' 2 bytes times 1 channel.
        Using Écrivain As New BinaryWriter(File.Create(Chemin))
            Écrivain.Write("RIFF".ToCharArray())
            Écrivain.Write(36 + Données.Length)
            Écrivain.Write("WAVEfmt ".ToCharArray())
            Écrivain.Write(16)
            Écrivain.Write(CShort(1))
            Écrivain.Write(CShort(1))
            Écrivain.Write(22050)
            Écrivain.Write(44100)
            Écrivain.Write(CShort(2))
            Écrivain.Write(CShort(16))
            Écrivain.Write("data".ToCharArray())
            Écrivain.Write(Données.Length)
            Écrivain.Write(Données)
        End Using
        Return Chemin
    End Function

    ''' <summary>
    ''' The order matters because Button1 reads the path, the checkbox and the method as it runs. It
    ''' returns whatever TextBox2 holds afterwards, which can include earlier reports when CheckBox1
    ''' keeps them.
    ''' </summary>
    Friend Shared Function Analyser(Fenêtre As Form1, Chemin As String, Méthode As Integer) As String
        Fenêtre.Show()
        Fenêtre.CheckBox2.Checked = True
        Fenêtre.TextBox1.Text = Chemin
        Fenêtre.NumericUpDown1.Value = Méthode
        Fenêtre.Button1.PerformClick()
        Return Fenêtre.TextBox2.Text
    End Function

    <Fact>
    Sub Méthode1_ÉcritLeTitreLeGénéralPuisLeFluxAudioAvecSesValeurs()
        Using Fenêtre As New Form1
            Dim Chemin As String = FichierWav()
            Dim Texte As String = Analyser(Fenêtre, Chemin, 1)
            ' A method 1 report begins with the analysed path.
            Assert.StartsWith(Chemin, Texte)
            Assert.True(Texte.IndexOf(Général) < Texte.IndexOf("--------------audio--------------"))
            Assert.Contains("SamplingRate : 22050", Texte)
            Assert.Contains("Channels : 1", Texte)
            ' Both lines are checked: "Channels" comes from the named field and "Channel(s)" from
            ' the raw property list.
            Assert.Contains("Channel(s) : 1", Texte)
            ' The title is selected so that SelectionFont reports its font.
            Fenêtre.TextBox2.Select(0, Chemin.Length)
            Assert.Equal(16, Fenêtre.TextBox2.SelectionFont.Size)
            ' Find selects the heading it finds, so the next assertion checks that the heading is
            ' bold.
            Assert.True(Fenêtre.TextBox2.Find("--------------Propriétés--------------") > 0)
            Assert.True(Fenêtre.TextBox2.SelectionFont.Bold)
        End Using
    End Sub

    <Fact>
    Sub Méthode2_ÉcritChaqueFluxEtSesPropriétés()
        Dim Chemin As String = Path.Combine(Path.GetTempPath(), "essai-infomedias.png")
        Using Image As New Bitmap(4, 3)
            Image.Save(Chemin, ImageFormat.Png)
        End Using
        Using Fenêtre As New Form1
            Dim Texte As String = Analyser(Fenêtre, Chemin, 2)
            ' Method 2 writes stream kinds in capitals, so the lowercase header must be absent.
            Assert.True(Texte.IndexOf(Général) < Texte.IndexOf("--------------IMAGE--------------"))
            Assert.Contains("StreamType : Image", Texte)
            Assert.Contains("Width : 4", Texte)
            Assert.DoesNotContain("--------------image--------------", Texte)
        End Using
    End Sub

    ' A MOV with one video stream and one timecode stream, which MediaInfo lists as "Other" and
    ' the program as chapters; it holds no audio stream.
    <Fact>
    Sub Méthode1_LesChapitresSontLusDansLeursPropresFlux()
        Using Fenêtre As New Form1
            ' The MOV is read from the test output folder, next to the test assembly.
            Dim Chemin As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "essai-chapitres.mov")
            Dim Texte As String = Analyser(Fenêtre, Chemin, 1)
            ' Substring throws if the header is missing, because IndexOf then returns -1, so a
            ' missing chapters section fails the test here.
            Dim Chapitres As String = Texte.Substring(Texte.IndexOf("--------------chapters--------------"))
            ' MediaFile fills StreamType from "StreamKind", and its Chapters list holds
            ' MediaInfo's "Other" streams.
            Assert.Contains("StreamType : Other", Chapitres)
        End Using
    End Sub

    <Fact>
    Sub AnnulerLeDialogueNAnalyseRien()
        ' With CheckBox2 left unchecked, the click opens another form. Tick runs on the UI thread
        ' inside that form's modal loop while PerformClick is still blocked.
        Using Fenêtre As New Form1, Minuterie As New Timer With {.Interval = 500}
            Fenêtre.Show()
            AddHandler Minuterie.Tick, Sub()
                                           Minuterie.Stop()
                                           ' The forms are copied with ToList because closing a
                                           ' form changes Application.OpenForms during the loop.
                                           For Each Dialogue As Form In Application.OpenForms.Cast(Of Form).ToList()
                                               If Dialogue IsNot Fenêtre Then Dialogue.Close()
                                           Next
                                       End Sub
            ' The timer must start before the click, since the click does not return until the
            ' dialog closes.
            Minuterie.Start()
            Fenêtre.Button1.PerformClick()
            Assert.Equal(String.Empty, Fenêtre.TextBox2.Text)
        End Using
    End Sub

    <Fact>
    Sub CheckBox1_GardeLesRapportsPrécédents_SinonLesRemplace()
        Using Fenêtre As New Form1
            Dim Chemin As String = FichierWav()
            Fenêtre.CheckBox1.Checked = True
            Analyser(Fenêtre, Chemin, 1)
            Dim Texte As String = Analyser(Fenêtre, Chemin, 1)
            ' Split gives one more piece than there are separators, so two reports give three
            ' pieces and a count of 2.
            Assert.Equal(2, Texte.Split({Général}, StringSplitOptions.None).Length - 1)
            Fenêtre.CheckBox1.Checked = False
            Texte = Analyser(Fenêtre, Chemin, 1)
            Assert.Equal(1, Texte.Split({Général}, StringSplitOptions.None).Length - 1)
        End Using
    End Sub
End Class

Public Class DémarrageTests
    <Fact>
    Sub LeProgrammeOuvreSaFenêtreEtTourne()
        Dim Programme As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "InfoMdias.exe")
        ' The program runs under mono as its own process. Five seconds later it should still be
        ' alive, and it is killed so that it doesn't linger.
        Using Processus As Process = Process.Start("mono", """" & Programme & """")
            Threading.Thread.Sleep(5000)
            Dim Tourne As Boolean = Not Processus.HasExited
            If Tourne Then Processus.Kill()
            Assert.True(Tourne)
        End Using
    End Sub
End Class
