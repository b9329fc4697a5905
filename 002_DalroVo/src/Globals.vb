''' <summary>Shared texts of the import dialogs.</summary>
Module Globals
    ''' <summary>No field chosen.</summary>
    Public Const strEMPTY As String = ""
    Public Const strBrowse4datF As String = "Browse for a data file"
    ''' <summary>GAEA project files first, then Access databases (btnImportGAEA_Click reads the filter index so).</summary>
    Public Const strGaeaWellFilter As String = "GAEA Project files (*.GTT)|*.gtt|MS Access Database (*.mdb;*.accdb)|*.mdb;*.accdb"
    Public Const strIDgBoreholes As String = "IDgBoreholes.exe"
End Module

''' <summary>The depth units as cmbProj_DepthUnit lists them.</summary>
Friend NotInheritable Class enVisLogUnits
    Public Const Meters As String = "m"
    Public Const Centimeter As String = "cm"
    Public Const Millimeters As String = "mm"
    Public Const Yards As String = "yd"
    Public Const Feet As String = "ft"
    Public Const Inches As String = "in"
End Class
