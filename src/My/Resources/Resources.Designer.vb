Option Strict On
Option Explicit On


Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()> _
    Friend Module Resources

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        '''<summary>
        '''  Returns the cached ResourceManager instance used by this class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                If Object.ReferenceEquals(resourceMan, Nothing) Then
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("InfoMédias.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        '''<summary>
        '''  Overrides the current thread's CurrentUICulture property for all
        '''  resource lookups using this strongly typed resource class.
        '''</summary>
        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        '''<summary>
        '''  Recherche une chaîne localisée semblable à audio.
        '''</summary>
        Friend ReadOnly Property audio() As String
            Get
                Return ResourceManager.GetString("audio", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Recherche une chaîne localisée semblable à Bitrate.
        '''</summary>
        Friend ReadOnly Property Bitrate() As String
            Get
                Return ResourceManager.GetString("Bitrate", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Recherche une chaîne localisée semblable à Channels.
        '''</summary>
        Friend ReadOnly Property Channels() As String
            Get
                Return ResourceManager.GetString("Channels", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Recherche une chaîne localisée semblable à chapters.
        '''</summary>
        Friend ReadOnly Property chapters() As String
            Get
                Return ResourceManager.GetString("chapters", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Recherche une chaîne localisée semblable à CodecID.
        '''</summary>
        Friend ReadOnly Property CodecID() As String
            Get
                Return ResourceManager.GetString("CodecID", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Recherche une chaîne localisée semblable à Description.
        '''</summary>
        Friend ReadOnly Property Description() As String
            Get
                Return ResourceManager.GetString("Description", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Recherche une chaîne localisée semblable à DurationMillis.
        '''</summary>
        Friend ReadOnly Property DurationMillis() As String
            Get
                Return ResourceManager.GetString("DurationMillis", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Recherche une chaîne localisée semblable à DurationString.
        '''</summary>
        Friend ReadOnly Property DurationString() As String
            Get
                Return ResourceManager.GetString("DurationString", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Recherche une chaîne localisée semblable à DurationStringAccurate.
        '''</summary>
        Friend ReadOnly Property DurationStringAccurate() As String
            Get
                Return ResourceManager.GetString("DurationStringAccurate", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Recherche une chaîne localisée semblable à Extension.
        '''</summary>
        Friend ReadOnly Property Extension() As String
            Get
                Return ResourceManager.GetString("Extension", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Recherche une chaîne localisée semblable à Format.
        '''</summary>
        Friend ReadOnly Property Format() As String
            Get
                Return ResourceManager.GetString("Format", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Recherche une chaîne localisée semblable à FormatID.
        '''</summary>
        Friend ReadOnly Property FormatID() As String
            Get
                Return ResourceManager.GetString("FormatID", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Recherche une chaîne localisée semblable à FrameRate.
        '''</summary>
        Friend ReadOnly Property FrameRate() As String
            Get
                Return ResourceManager.GetString("FrameRate", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Recherche une chaîne localisée semblable à FrameSizeImage.
        '''</summary>
        Friend ReadOnly Property FrameSizeImage() As String
            Get
                Return ResourceManager.GetString("FrameSizeImage", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Recherche une chaîne localisée semblable à FrameSizeVideo.
        '''</summary>
        Friend ReadOnly Property FrameSizeVideo() As String
            Get
                Return ResourceManager.GetString("FrameSizeVideo", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Recherche une chaîne localisée semblable à general.
        '''</summary>
        Friend ReadOnly Property general() As String
            Get
                Return ResourceManager.GetString("general", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Recherche une chaîne localisée semblable à Height.
        '''</summary>
        Friend ReadOnly Property Height() As String
            Get
                Return ResourceManager.GetString("Height", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Recherche une chaîne localisée semblable à ID.
        '''</summary>
        Friend ReadOnly Property ID() As String
            Get
                Return ResourceManager.GetString("ID", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Recherche une chaîne localisée semblable à image.
        '''</summary>
        Friend ReadOnly Property image() As String
            Get
                Return ResourceManager.GetString("image", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Recherche une chaîne localisée semblable à Isinterlaced.
        '''</summary>
        Friend ReadOnly Property Isinterlaced() As String
            Get
                Return ResourceManager.GetString("Isinterlaced", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Recherche une chaîne localisée semblable à Language.
        '''</summary>
        Friend ReadOnly Property Language() As String
            Get
                Return ResourceManager.GetString("Language", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Recherche une chaîne localisée semblable à menu.
        '''</summary>
        Friend ReadOnly Property menu() As String
            Get
                Return ResourceManager.GetString("menu", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Recherche une chaîne localisée semblable à MPlayerID.
        '''</summary>
        Friend ReadOnly Property MPlayerID() As String
            Get
                Return ResourceManager.GetString("MPlayerID", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Recherche une chaîne localisée semblable à Name.
        '''</summary>
        Friend ReadOnly Property Name() As String
            Get
                Return ResourceManager.GetString("Name", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Recherche une chaîne localisée semblable à number.
        '''</summary>
        Friend ReadOnly Property number() As String
            Get
                Return ResourceManager.GetString("number", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Recherche une chaîne localisée semblable à PixelFormat.
        '''</summary>
        Friend ReadOnly Property PixelFormat() As String
            Get
                Return ResourceManager.GetString("PixelFormat", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Recherche une chaîne localisée semblable à properties.
        '''</summary>
        Friend ReadOnly Property properties() As String
            Get
                Return ResourceManager.GetString("properties", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Recherche une chaîne localisée semblable à Propriétés.
        '''</summary>
        Friend ReadOnly Property propertieslc() As String
            Get
                Return ResourceManager.GetString("propertieslc", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Recherche une chaîne localisée semblable à Resolution.
        '''</summary>
        Friend ReadOnly Property Resolution() As String
            Get
                Return ResourceManager.GetString("Resolution", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Recherche une chaîne localisée semblable à SamplingRate.
        '''</summary>
        Friend ReadOnly Property SamplingRate() As String
            Get
                Return ResourceManager.GetString("SamplingRate", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Recherche une chaîne localisée semblable à Stream.
        '''</summary>
        Friend ReadOnly Property Stream() As String
            Get
                Return ResourceManager.GetString("Stream", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Recherche une chaîne localisée semblable à StreamSize.
        '''</summary>
        Friend ReadOnly Property StreamSize() As String
            Get
                Return ResourceManager.GetString("StreamSize", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Recherche une chaîne localisée semblable à StreamType.
        '''</summary>
        Friend ReadOnly Property StreamType() As String
            Get
                Return ResourceManager.GetString("StreamType", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Recherche une chaîne localisée semblable à text.
        '''</summary>
        Friend ReadOnly Property text() As String
            Get
                Return ResourceManager.GetString("text", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Recherche une chaîne localisée semblable à video.
        '''</summary>
        Friend ReadOnly Property video() As String
            Get
                Return ResourceManager.GetString("video", resourceCulture)
            End Get
        End Property

        '''<summary>
        '''  Recherche une chaîne localisée semblable à Width.
        '''</summary>
        Friend ReadOnly Property Width() As String
            Get
                Return ResourceManager.GetString("Width", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
