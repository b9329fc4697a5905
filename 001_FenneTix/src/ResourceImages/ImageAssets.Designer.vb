Option Strict On
Option Explicit On

Namespace ResourceImages

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "15.0.0.0"),  _
     Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.Microsoft.VisualBasic.HideModuleNameAttribute()>  _
    Friend Module ImageAssets

        Private resourceMan As Global.System.Resources.ResourceManager

        Private resourceCulture As Global.System.Globalization.CultureInfo

        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend ReadOnly Property ResourceManager() As Global.System.Resources.ResourceManager
            Get
                Return Nothing
            End Get
        End Property

        <Global.System.ComponentModel.EditorBrowsableAttribute(Global.System.ComponentModel.EditorBrowsableState.Advanced)>  _
        Friend Property Culture() As Global.System.Globalization.CultureInfo
            Get
                Return Nothing
            End Get
            Set
            End Set
        End Property

        Friend Function BitmapResource01() As System.Drawing.Bitmap
            Return Nothing
        End Function

        Friend Function BitmapResource02() As System.Drawing.Bitmap
            Return Nothing
        End Function

        Friend Function BitmapResource03() As System.Drawing.Bitmap
            Return Nothing
        End Function

        Friend Function BitmapResource04() As System.Drawing.Bitmap
            Return Nothing
        End Function

        Friend ReadOnly Property Calculate() As System.Drawing.Bitmap
            Get
                Return Nothing
            End Get
        End Property

        Friend Function BitmapResource05() As System.Drawing.Bitmap
            Return Nothing
        End Function

        Friend Function BitmapResource06() As System.Drawing.Bitmap
            Return Nothing
        End Function

        Friend Function BitmapResource07() As System.Drawing.Bitmap
            Return Nothing
        End Function

        Friend Function BitmapResource08() As System.Drawing.Bitmap
            Return Nothing
        End Function

        Friend Function BitmapResource09() As System.Drawing.Bitmap
            Return Nothing
        End Function

        Friend Function BitmapResource10() As System.Drawing.Bitmap
            Return Nothing
        End Function

        Friend Function BitmapResource11() As System.Drawing.Bitmap
            Return Nothing
        End Function

        Friend Function BitmapResource12() As System.Drawing.Bitmap
            Return Nothing
        End Function

        Friend Function BitmapResource13() As System.Drawing.Bitmap
            Return Nothing
        End Function

        Friend Function BitmapResource14() As System.Drawing.Bitmap
            Return Nothing
        End Function

        Friend Function BitmapResource15() As System.Drawing.Bitmap
            Return Nothing
        End Function

        Friend Function BitmapResource16() As System.Drawing.Bitmap
            Return Nothing
        End Function

        Friend Function BitmapResource17() As System.Drawing.Bitmap
            Return Nothing
        End Function

        Friend Function BitmapResource18() As System.Drawing.Bitmap
            Return Nothing
        End Function

        Friend Function BitmapResource19() As System.Drawing.Bitmap
            Return Nothing
        End Function

        Friend Function BitmapResource20() As System.Drawing.Bitmap
            Return Nothing
        End Function

        Friend Function BitmapResource21() As System.Drawing.Bitmap
            Return Nothing
        End Function

        Friend Function BitmapResource22() As System.Drawing.Bitmap
            Return Nothing
        End Function

        Friend Function BitmapResource23() As System.Drawing.Bitmap
            Return Nothing
        End Function

        Friend Function BitmapResource24() As System.Drawing.Bitmap
            Return Nothing
        End Function

        Friend Function BitmapResource25() As System.Drawing.Bitmap
            Return Nothing
        End Function

        Friend Function BitmapResource26() As System.Drawing.Bitmap
            Return Nothing
        End Function

        Friend Function StringResource01() As String
            Return Nothing
        End Function

        Friend Function StringResource02() As String
            Return Nothing
        End Function

        Friend Function StringResource03() As String
            Return Nothing
        End Function

        Friend Function StringResource04() As String
            Return Nothing
        End Function

        Friend Function StringResource05() As String
            Return Nothing
        End Function

        Friend Function StringResource06() As String
            Return Nothing
        End Function

        Friend Function BitmapResource27() As System.Drawing.Bitmap
            Return Nothing
        End Function

        Friend Function BitmapResource28() As System.Drawing.Bitmap
            Return Nothing
        End Function

        Friend Function BitmapResource29() As System.Drawing.Bitmap
            Return Nothing
        End Function

        Friend Function BitmapResource30() As System.Drawing.Bitmap
            Return Nothing
        End Function

        Friend Function BitmapResource31() As System.Drawing.Bitmap
            Return Nothing
        End Function

        Friend Function BitmapResource32() As System.Drawing.Bitmap
            Return Nothing
        End Function

        Friend Function BitmapResource33() As System.Drawing.Bitmap
            Return Nothing
        End Function

        Friend Function BitmapResource34() As System.Drawing.Bitmap
            Return Nothing
        End Function

        Friend Function BitmapResource35() As System.Drawing.Bitmap
            Return Nothing
        End Function

        Friend Function BitmapResource36() As System.Drawing.Bitmap
            Return Nothing
        End Function

        Friend ReadOnly Property Save() As System.Drawing.Bitmap
            Get
                Return Nothing
            End Get
        End Property

        Friend Function BitmapResource37() As System.Drawing.Bitmap
            Return Nothing
        End Function

        Friend Function BitmapResource38() As System.Drawing.Bitmap
            Return Nothing
        End Function

        Friend Function BitmapResource39() As System.Drawing.Bitmap
            Return Nothing
        End Function

        Friend Function BitmapResource40() As System.Drawing.Bitmap
            Return Nothing
        End Function

        Friend Function BitmapResource41() As System.Drawing.Bitmap
            Return Nothing
        End Function

        Friend Function BitmapResource42() As System.Drawing.Bitmap
            Return Nothing
        End Function

        Friend Function BitmapResource43() As System.Drawing.Bitmap
            Return Nothing
        End Function

        Friend Function BitmapResource44() As System.Drawing.Bitmap
            Return Nothing
        End Function

        Friend Function BitmapResource45() As System.Drawing.Bitmap
            Return Nothing
        End Function

        Friend Function BitmapResource46() As System.Drawing.Bitmap
            Return Nothing
        End Function

        Friend Function BitmapResource47() As System.Drawing.Bitmap
            Return Nothing
        End Function
    End Module
End Namespace
