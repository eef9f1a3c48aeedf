Option Strict On
Option Explicit On

Namespace My.Resources

    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''  The images are kept as their file bytes and made into an Icon or a Bitmap when read.
    '''</summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
     Global.System.Runtime.CompilerServices.CompilerGeneratedAttribute(), _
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
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("TxtReaderXpress.Resources", GetType(Resources).Assembly)
                    resourceMan = temp
                End If
                Return resourceMan
            End Get
        End Property

        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)> _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return resourceCulture
            End Get
            Set(ByVal value As Global.System.Globalization.CultureInfo)
                resourceCulture = value
            End Set
        End Property

        Private Function GetStream(ByVal name As String) As Global.System.IO.MemoryStream
            Return New Global.System.IO.MemoryStream(CType(ResourceManager.GetObject(name, resourceCulture), Byte()))
        End Function

        Friend ReadOnly Property blue() As Global.System.Drawing.Bitmap
            Get
                Return New Global.System.Drawing.Bitmap(GetStream("blue"))
            End Get
        End Property

        Friend ReadOnly Property connected() As Global.System.Drawing.Icon
            Get
                Return New Global.System.Drawing.Icon(GetStream("connected"))
            End Get
        End Property

        Friend ReadOnly Property ConnectedText() As String
            Get
                Return ResourceManager.GetString("ConnectedText", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property disconnected() As Global.System.Drawing.Icon
            Get
                Return New Global.System.Drawing.Icon(GetStream("disconnected"))
            End Get
        End Property

        Friend ReadOnly Property DisconnectedText() As String
            Get
                Return ResourceManager.GetString("DisconnectedText", resourceCulture)
            End Get
        End Property
    End Module
End Namespace
