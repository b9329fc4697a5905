' Stand-in for the SkinSoft VisualStyler skinning engine, which is not to be had: it keeps the settings and the
' style file the program gives it and leaves the windows in their standard look.
Namespace SkinSoft.VisualStyler
    Public Enum ToolStripRenderStyle
        Office2003
    End Enum

    Public Enum ShadowStyle
        ExtendedWindows
    End Enum

    Public Class VisualStyler
        Public License As Licensing.VisualStylerLicense
        Public HookSystemColors, HookSystemDrawing, HookVisualStyles, TextShadowVisible, CustomBackgroundPaint As Boolean
        Public ToolStripStyle As ToolStripRenderStyle
        Public ShadowStyle As ShadowStyle
        ' No skinning here: loading a style and shutting the styler down both leave the standard look.
        Public Sub LoadVisualStyle(ByVal path As String)
        End Sub

        Public Sub Shutdown()
        End Sub
    End Class
End Namespace

Namespace SkinSoft.VisualStyler.Licensing
    Public Class VisualStylerLicense
        Public ReadOnly Key As String

        Public Sub New(ByVal key As String)
            Me.Key = key
        End Sub
    End Class
End Namespace
