' Stand-in for the maker's shared libraries (JaldetiaTools, NovoTools, BelbeVan), which are not to be had:
' only the members that the project's files call, with plain working behaviour.
Namespace JaldetiaTools
    ''' <summary>
    ''' The current project: project information, boreholes, recent files, seismic input.
    ''' </summary>
    Partial Public Class Project
        Public JobTitle, JobCode, Client, Address, CalculatedBy, CheckedBy, Testhole As String
        Public CompanyName, CompanyDescr, CompanyLogoPath As String
        Public ProjectNumber, Location, Area As String
        Public Boreholes As New List(Of Borehole)

        Public Sub New(Optional ByVal loadSettings As Boolean = False)
            JobTitle = ""
        End Sub

        Public ReadOnly Property IsReady As Boolean
            Get
                Return ProjectNumber <> "" OrElse Location <> "" OrElse Area <> ""
            End Get
        End Property

        Public Sub AddBorehole(ByVal title As String, ByVal depth As Single, ByVal x As Single, ByVal y As Single, ByVal z As Single, ByVal index As Integer)
            Dim b As New Borehole With {.Title = title, .Depth = depth}
            b.Coordinates = New Coordinates With {.X = x, .Y = y, .Z = z}
            If index < 0 OrElse index >= Boreholes.Count Then Boreholes.Add(b) Else Boreholes.Insert(index, b)
        End Sub

        ''' <summary>
        ''' Edits the project information in a small dialog; True when the user confirms.
        ''' </summary>
        Public Function EditProjectInfo(ByVal showJob As Boolean, ByVal showCompany As Boolean, ByVal english As Boolean, ByVal showPeople As Boolean, ByVal modal As Boolean) As Boolean
            Dim names() As String = {"Job title", "Job code", "Client", "Address", "Calculated by", "Checked by"}
            Dim values() As String = {JobTitle, JobCode, Client, Address, CalculatedBy, CheckedBy}
            If Not EditValues("Project information", names, values) Then Return False
            JobTitle = values(0) : JobCode = values(1) : Client = values(2)
            Address = values(3) : CalculatedBy = values(4) : CheckedBy = values(5)
            Return True
        End Function

        ''' <summary>
        ''' A dialog of labelled fields, one per value: a check box for a Boolean, a text box else (a number
        ''' is read back with Val). Each input is named after its label. True when the user confirms.
        ''' </summary>
        Friend Shared Function EditValues(ByVal title As String, ByVal names() As String, ByVal values() As Object) As Boolean
            Using f As New Form, table As New TableLayoutPanel, ok As New Button, cancel As New Button
                f.Text = title : f.StartPosition = FormStartPosition.CenterParent : f.FormBorderStyle = FormBorderStyle.FixedDialog
                f.MinimizeBox = False : f.MaximizeBox = False : f.AutoSize = True : f.AutoSizeMode = AutoSizeMode.GrowAndShrink
                table.ColumnCount = 2 : table.AutoSize = True : table.Padding = New Padding(8)
                Dim inputs As New List(Of Control)
                For i As Integer = 0 To names.Length - 1
                    Dim c As Control
                    If TypeOf values(i) Is Boolean Then
                        c = New CheckBox With {.Checked = values(i), .AutoSize = True}
                    Else
                        c = New TextBox With {.Text = CStr(values(i)), .Width = 160}
                    End If
                    c.Name = names(i) : inputs.Add(c)
                    table.Controls.Add(New Label With {.Text = names(i), .AutoSize = True, .Anchor = AnchorStyles.Left})
                    table.Controls.Add(c)
                Next
                ok.Text = "OK" : ok.DialogResult = DialogResult.OK : cancel.Text = "Cancel" : cancel.DialogResult = DialogResult.Cancel
                table.Controls.Add(ok) : table.Controls.Add(cancel)
                f.Controls.Add(table) : f.AcceptButton = ok : f.CancelButton = cancel
                If f.ShowDialog() <> DialogResult.OK Then Return False
                For i As Integer = 0 To names.Length - 1
                    If TypeOf inputs(i) Is CheckBox Then
                        values(i) = DirectCast(inputs(i), CheckBox).Checked
                    Else
                        values(i) = If(values(i) Is Nothing OrElse TypeOf values(i) Is String, inputs(i).Text, CObj(Val(inputs(i).Text)))
                    End If
                Next
            End Using
            Return True
        End Function

        ' Recent files, kept in the user's settings under the program's name
        Public Sub AddToHistory(ByVal category As String, ByVal file As String)
            If file = "" Then Exit Sub
            Dim list As List(Of String) = History(category)
            list.Remove(file) : list.Insert(0, file)
            SaveSetting("Jaldetia", "History", category, String.Join("|", list.Take(10)))
        End Sub

        Public Sub RemoveFromHistory(ByVal category As String, ByVal file As String)
            Dim list As List(Of String) = History(category)
            list.Remove(file)
            SaveSetting("Jaldetia", "History", category, String.Join("|", list))
        End Sub

        Public Function GetHistory(ByVal category As String) As List(Of String)
            Return History(category)
        End Function

        Public Function GetHistoryCaptions(ByVal category As String) As List(Of String)
            Return History(category).Select(Function(f) IO.Path.GetFileName(f)).ToList()
        End Function

        Private Shared Function History(ByVal category As String) As List(Of String)
            Return GetSetting("Jaldetia", "History", category, "").Split({"|"c}, StringSplitOptions.RemoveEmptyEntries).ToList()
        End Function

        ' Updates: nothing is asked of a server here, so no newer version is known
        Public ReadOnly LatestVersion As String = ""
        Public ReadOnly NewerVersionAvailable As Boolean = False

        Public Sub CheckForUpdates(ByVal productId As String, ByVal version As String)
            Navigate2("products/" & productId)
        End Sub

        Public Const HomePage As String = "http://www.dallatix.com/"

        ''' <summary>
        ''' Opens a page of the maker's web site (a path relative to it, or a full address) in the browser.
        ''' </summary>
        Public Shared Sub Navigate2(ByVal page As String)
            Diagnostics.Process.Start(If(page.StartsWith("http"), page, HomePage & page))
        End Sub

        ''' <summary>
        ''' Shows a chart alone in a window; the chart goes back to its place when the window closes.
        ''' </summary>
        Public Sub ShowChart(ByVal chart As Control, ByVal sizable As Boolean)
            Dim parent As Control = chart.Parent, dock As DockStyle = chart.Dock
            Using f As New Form
                f.Text = chart.Name : f.Size = New Size(600, 700) : f.StartPosition = FormStartPosition.CenterParent
                If Not sizable Then f.FormBorderStyle = FormBorderStyle.FixedDialog
                f.Controls.Add(chart) : chart.Dock = DockStyle.Fill
                f.ShowDialog()
                chart.Dock = dock : chart.Parent = parent
            End Using
        End Sub

        ''' <summary>
        ''' The chart drawn into an image, scale times its size on screen.
        ''' </summary>
        Public Function GenerateImageFromChart(ByVal chart As Control, ByVal scale As Single, ByVal whiteBack As Boolean) As Image
            Dim full As New Bitmap(chart.Width, chart.Height)
            chart.DrawToBitmap(full, New Rectangle(0, 0, chart.Width, chart.Height))
            Dim img As New Bitmap(CInt(chart.Width * scale), CInt(chart.Height * scale))
            Using g As Graphics = Graphics.FromImage(img)
                If whiteBack Then g.Clear(Color.White)
                g.DrawImage(full, 0, 0, img.Width, img.Height)
            End Using
            Return img
        End Function

        ' Skins: the style file chosen for the program, kept in the user's settings
        Public Sub ChooseSkin(ByVal app As String)
            Using d As New OpenFileDialog
                d.Filter = "Visual styles (*.vssf)|*.vssf|All files (*.*)|*.*"
                If d.ShowDialog() = DialogResult.OK Then SaveSetting(app, "Skin", "File", d.FileName)
            End Using
        End Sub

        Public Function GetSkinFile(ByVal app As String) As String
            Return GetSetting(app, "Skin", "File", "")
        End Function
    End Class

    Public Class Borehole
        Public Title As String
        Public Depth As Single
        Public Coordinates As New Coordinates
    End Class

    Public Class Coordinates
        Public X, Y, Z As Single
    End Class
End Namespace

Namespace NovoTools
    Public Class Project
        Inherits JaldetiaTools.Project
        Public Sub New(Optional ByVal loadSettings As Boolean = False)
            MyBase.New(loadSettings)
        End Sub
    End Class
End Namespace

Namespace BelbeVan
    Public Class Project
        Inherits JaldetiaTools.Project
        Public Sub New(Optional ByVal loadSettings As Boolean = False)
            MyBase.New(loadSettings)
        End Sub
    End Class
End Namespace

Namespace NovoTools.NovoStrings
    ''' <summary>
    ''' The library's texts for its file dialogs and documents.
    ''' </summary>
    Public NotInheritable Class RI
        Public Const Save As String = "Save"
        Public Const KNovo As String = "FenneTix"
        Public Const ComputerProgram As String = "FenneTix"
    End Class
End Namespace
