Option Strict On
Option Explicit On

Imports ResourceStrings.ResourceKeys

Namespace My.Resources
    
    '''<summary>
    '''  A strongly-typed resource class, for looking up localized strings, etc.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "4.0.0.0"), _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(), _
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
                    Dim temp As Global.System.Resources.ResourceManager = New Global.System.Resources.ResourceManager(ResourceStrings.ResourceKeys.GetString(9836), GetType(Resources).Assembly)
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

        Friend ReadOnly Property Access() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.ResourceKeys.GetString(9896), resourceCulture)
                Return DirectCast(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Excel_16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.ResourceKeys.GetString(9912), resourceCulture)
                Return DirectCast(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property GAEA_Import() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.ResourceKeys.GetString(9932), resourceCulture)
                Return DirectCast(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property GeoSystem() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.ResourceKeys.GetString(9958), resourceCulture)
                Return DirectCast(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property gINTimport() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.ResourceKeys.GetString(9980), resourceCulture)
                Return DirectCast(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property help() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.ResourceKeys.GetString(10004), resourceCulture)
                Return DirectCast(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Import16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.ResourceKeys.GetString(10016), resourceCulture)
                Return DirectCast(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property open16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.ResourceKeys.GetString(10036), resourceCulture)
                Return DirectCast(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property print16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.ResourceKeys.GetString(10052), resourceCulture)
                Return DirectCast(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Refresh24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.ResourceKeys.GetString(10070), resourceCulture)
                Return DirectCast(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property Reporting16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.ResourceKeys.GetString(10092), resourceCulture)
                Return DirectCast(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property return16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.ResourceKeys.GetString(10118), resourceCulture)
                Return DirectCast(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property save16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.ResourceKeys.GetString(10138), resourceCulture)
                Return DirectCast(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SaveAsImage16() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.ResourceKeys.GetString(10154), resourceCulture)
                Return DirectCast(obj, System.Drawing.Bitmap)
            End Get
        End Property

        Friend ReadOnly Property SaveAsText24() As System.Drawing.Bitmap
            Get
                Dim obj As Object = ResourceManager.GetObject(ResourceStrings.ResourceKeys.GetString(10184), resourceCulture)
                Return DirectCast(obj, System.Drawing.Bitmap)
            End Get
        End Property
    End Module
End Namespace
