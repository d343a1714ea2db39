' Stand-in for the MediaInfoNET library, which no registry here serves. It holds only the members
' that InfoMédias calls and hands the work on to MediaInfo itself (libmediainfo.so.0, through its
' MediaInfoA_* calls). A file that MediaInfo cannot read gives empty values, never Nothing.
Imports System.IO
Imports System.Runtime.InteropServices

Friend Module LibMediaInfo
    Private Const Bibliothèque As String = "libmediainfo.so.0"
    <DllImport(Bibliothèque)> Function MediaInfoA_New() As IntPtr
    End Function
    <DllImport(Bibliothèque)> Function MediaInfoA_Option(Handle As IntPtr, Nom As String, Valeur As String) As IntPtr
    End Function
    <DllImport(Bibliothèque)> Function MediaInfoA_Open(Handle As IntPtr, NomFichier As String) As IntPtr
    End Function
    <DllImport(Bibliothèque)> Sub MediaInfoA_Delete(Handle As IntPtr)
    End Sub
    ' With StreamNumber -1 it counts the streams of a kind, else the parameters of that stream.
    <DllImport(Bibliothèque)> Function MediaInfoA_Count_Get(Handle As IntPtr, StreamKind As Integer, StreamNumber As IntPtr) As IntPtr
    End Function
    ' KindOfInfo 0 gives the parameter's name, 1 its text.
    <DllImport(Bibliothèque)> Function MediaInfoA_GetI(Handle As IntPtr, StreamKind As Integer, StreamNumber As IntPtr, Parameter As IntPtr, KindOfInfo As Integer) As IntPtr
    End Function
End Module

''' <summary>
''' What MediaInfo finds in one file: the general stream, then its streams by kind and all together.
''' </summary>
Public Class MediaFile
    Public ReadOnly Name As String
    Public ReadOnly General As MediaInfo_Stream
    Public ReadOnly Video, Audio, Text, Chapters, Image, Menu, AllStreams As New List(Of MediaInfo_Stream)

    Public Sub New(NomFichier As String)
        Name = Path.GetFileName(NomFichier)
        Dim Handle As IntPtr = MediaInfoA_New()
        MediaInfoA_Option(Handle, "CharSet", "UTF-8")
        MediaInfoA_Open(Handle, NomFichier)
        General = New MediaInfo_Stream(Handle, 0, 0)
        ' MediaInfo's stream kinds after General: Video, Audio, Text, Other (the chapters), Image, Menu.
        Dim ParType() As List(Of MediaInfo_Stream) = {Video, Audio, Text, Chapters, Image, Menu}
        For Kind As Integer = 1 To ParType.Length
            For Numéro As Integer = 0 To MediaInfoA_Count_Get(Handle, Kind, New IntPtr(-1)).ToInt32 - 1
                Dim Flux As New MediaInfo_Stream(Handle, Kind, Numéro)
                ParType(Kind - 1).Add(Flux)
                AllStreams.Add(Flux)
            Next
        Next
        MediaInfoA_Delete(Handle)
    End Sub
End Class

''' <summary>
''' One stream: every field of it that has a value in Properties, and the common ones by name.
''' </summary>
Public Class MediaInfo_Stream
    Public ReadOnly Properties As New Dictionary(Of String, String)
    Public ReadOnly Format, Bitrate, SamplingRate, Channels, CodecId, Description, DurationString, DurationMillis,
        DurationStringAccurate, FormatID, StreamSize, StreamType, ID, MPlayerID, FrameRate, FrameSize, Height, Width,
        IsInterlaced, PixelFormat, Resolution, Language, StreamTypeIndex As String

    Friend Sub New(Handle As IntPtr, Kind As Integer, Numéro As Integer)
        For Paramètre As Integer = 0 To MediaInfoA_Count_Get(Handle, Kind, New IntPtr(Numéro)).ToInt32 - 1
            Dim Valeur As String = Lire(Handle, Kind, Numéro, Paramètre, 1)
            If Valeur <> String.Empty Then Properties(Lire(Handle, Kind, Numéro, Paramètre, 0)) = Valeur
        Next
        Format = Champ("Format")
        Bitrate = Champ("BitRate")
        SamplingRate = Champ("SamplingRate")
        Channels = Champ("Channel(s)")
        CodecId = Champ("CodecID")
        Description = Champ("Title")
        DurationString = Champ("Duration/String")
        DurationMillis = Champ("Duration")
        DurationStringAccurate = Champ("Duration/String3")
        FormatID = Champ("InternetMediaType")
        StreamSize = Champ("StreamSize")
        StreamType = Champ("StreamKind")
        ID = Champ("ID")
        MPlayerID = Champ("StreamOrder")
        FrameRate = Champ("FrameRate")
        Width = Champ("Width")
        Height = Champ("Height")
        FrameSize = If(Width = String.Empty, String.Empty, Width & "x" & Height)
        IsInterlaced = Champ("ScanType")
        PixelFormat = Champ("ColorSpace")
        Resolution = Champ("BitDepth")
        Language = Champ("Language")
        StreamTypeIndex = Champ("StreamKindPos")
    End Sub

    Private Shared Function Lire(Handle As IntPtr, Kind As Integer, Numéro As Integer, Paramètre As Integer, Quoi As Integer) As String
        Return If(Marshal.PtrToStringAnsi(MediaInfoA_GetI(Handle, Kind, New IntPtr(Numéro), New IntPtr(Paramètre), Quoi)), String.Empty)
    End Function

    Private Function Champ(Nom As String) As String
        Dim Valeur As String = String.Empty
        Return If(Properties.TryGetValue(Nom, Valeur), Valeur, String.Empty)
    End Function
End Class
