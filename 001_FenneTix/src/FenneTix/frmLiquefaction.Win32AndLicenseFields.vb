' Adds the form's license state and visual-styling fields to a partial form class, alongside
' window-capture interop declarations that are not compiled.
Imports Microsoft.Win32
Imports System.Runtime.InteropServices

Namespace FenneTix
Partial Public Class frmLiquefaction
    Inherits System.Windows.Forms.Form

#Region "Captured Windows"

#Region "CaptureWindow"
#If False Then ' declared in frmLiquefaction.vb
    ''' <summary>
    ''' The constant #If False condition keeps both declarations out of compilation; BitBlt would
    ''' copy a pixel rectangle from hdcSrc to hdcDest using raster operation dwRop.
    ''' </summary>
    Private Declare Auto Function BitBlt Lib "gdi32.dll" (ByVal hdcDest As IntPtr, ByVal nXDest As Integer, ByVal nYDest As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal hdcSrc As IntPtr, ByVal nXSrc As Integer, ByVal nYSrc As Integer, ByVal dwRop As Integer) As Boolean
    <System.Runtime.InteropServices.DllImportAttribute("user32", EntryPoint:="GetWindowDC", ExactSpelling:=True, CharSet:=System.Runtime.InteropServices.CharSet.Ansi, SetLastError:=True)> _
    Public Shared Function GetWindowDC( _
    ByVal hwnd As IntPtr) As System.IntPtr
    End Function
#End If
#End Region

#End Region

#Region "License"
    ''' <summary>
    ''' As a Boolean field it starts False until code assigns it.
    ''' </summary>
    Private licenseValid As Boolean
    Private license As clsLiqCalculationParameters
    Private visualStyler As SkinSoft.VisualStyler.VisualStyler
#End Region


End Class
End Namespace
