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
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager("WindowsApplication1.Resources", GetType(Resources).Assembly)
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

        Friend ReadOnly Property Backgrounds_3D() As String
            Get
                Return ResourceManager.GetString("Backgrounds_3D", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property basichome_weather() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("basichome_weather", resourceCulture)
                Return CType(obj, Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property DE() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("DE", resourceCulture)
                Return CType(obj, Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property F37() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("F37", resourceCulture)
                Return CType(obj, Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property L37() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("L37", resourceCulture)
                Return CType(obj, Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Linked_Weather_ALL() As String
            Get
                Return ResourceManager.GetString("Linked_Weather_ALL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Linked_Weather_AMD() As String
            Get
                Return ResourceManager.GetString("Linked_Weather_AMD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Linked_Weather_Full_ALL() As String
            Get
                Return ResourceManager.GetString("Linked_Weather_Full_ALL", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property Linked_Weather_Full_AMD() As String
            Get
                Return ResourceManager.GetString("Linked_Weather_Full_AMD", resourceCulture)
            End Get
        End Property

        Friend ReadOnly Property MP_Banner_small() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("MP_Banner_small", resourceCulture)
                Return CType(obj, Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Snow_Occasional() As Global.System.Drawing.Icon
            Get
                Dim obj As Object = ResourceManager.GetObject("Snow_Occasional", resourceCulture)
                Return CType(obj, Global.System.Drawing.Icon)
            End Get
        End Property

        Friend ReadOnly Property UK() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("UK", resourceCulture)
                Return CType(obj, Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property US() As Global.System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject("US", resourceCulture)
                Return CType(obj, Global.System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property weather_background() As String
            Get
                Return ResourceManager.GetString("weather_background", resourceCulture)
            End Get
        End Property

    End Module
End Namespace
