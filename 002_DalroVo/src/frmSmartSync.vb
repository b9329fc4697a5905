' Designer half of a Windows Forms partial class: it declares the form's labels, toolbar buttons
' and status strip alongside borehole, soil layer and SPT lists and unit settings kept as form
' state, builds the controls in the constructor and frees the component container on disposal.
Imports DalroVo.SmartSync

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSmartSync
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblDU5 As System.Windows.Forms.Label
    Friend WithEvents lblCoords As System.Windows.Forms.Label
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnShowNames As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnShowCaptions As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblProject As System.Windows.Forms.Label
    Friend WithEvents btnImportGAEA As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents stBAR As System.Windows.Forms.StatusStrip
    Friend WithEvents lblFilename As System.Windows.Forms.ToolStripStatusLabel

    ''' <summary>
    ''' The three lists start empty rather than Nothing; only Boreholes is public, the others stay
    ''' private to the form.
    ''' </summary>
    Public Boreholes As New List(Of stData_Borehole)
    Dim SoilLayers As New List(Of stData_SoilLayer)
    Dim SPT As New List(Of stData_SPT)
    Dim Coordinates As stCoordinates
    Public blnConfirmed As Boolean
    Public IsVisLog As Boolean
    Public DepthUnit As Byte
    Dim MetricOutputUnits As Boolean
    Dim xFactor As Single

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block ensures the base form is still disposed even if disposing the
        ' container throws.
        Try
            ' The container is released only on explicit disposal and only when one was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
