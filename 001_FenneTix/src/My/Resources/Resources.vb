Namespace My.Resources
    ''' <summary>
    ''' Images that the windows name and the resource file lacks: blank placeholders.
    ''' </summary>
    Partial Friend Module Resources
        ''' <summary>
        ''' Each property gets its bitmap once, when the module is first used, so every read returns
        ''' the same instance; drawing on it or disposing it affects every window that shows it.
        ''' </summary>
        Friend ReadOnly Property ViewerIcon As System.Drawing.Bitmap = New System.Drawing.Bitmap(16, 16)
        Friend ReadOnly Property info As System.Drawing.Bitmap = New System.Drawing.Bitmap(16, 16)
        Friend ReadOnly Property bypass_on As System.Drawing.Bitmap = New System.Drawing.Bitmap(16, 16)
        Friend ReadOnly Property cancel As System.Drawing.Bitmap = New System.Drawing.Bitmap(16, 16)
        ''' <summary>
        ''' The only image here sized 32 by 32 pixels; every other one is 16 by 16.
        ''' </summary>
        Friend ReadOnly Property New32 As System.Drawing.Bitmap = New System.Drawing.Bitmap(32, 32)
        Friend ReadOnly Property ADO_OK_Small As System.Drawing.Bitmap = New System.Drawing.Bitmap(16, 16)
    End Module
End Namespace

Namespace My.Resources.Buttons
    ''' <summary>
    ''' The print preview's toolbar images: blank placeholders.
    ''' </summary>
    Friend Module images
        ''' <summary>
        ''' As above, each toolbar image is one shared 16-by-16 bitmap created once; a new Bitmap
        ''' starts with every pixel transparent, so a button using it shows no picture.
        ''' </summary>
        Friend ReadOnly Property ArrowPrev As System.Drawing.Bitmap = New System.Drawing.Bitmap(16, 16)
        Friend ReadOnly Property ArrowNext As System.Drawing.Bitmap = New System.Drawing.Bitmap(16, 16)
        Friend ReadOnly Property ArrowDownZoomAll As System.Drawing.Bitmap = New System.Drawing.Bitmap(16, 16)
        Friend ReadOnly Property Zoom_Normal As System.Drawing.Bitmap = New System.Drawing.Bitmap(16, 16)
        Friend ReadOnly Property ZoomOutToolStripMenuItem As System.Drawing.Bitmap = New System.Drawing.Bitmap(16, 16)
        Friend ReadOnly Property ZoomInToolStripMenuItem As System.Drawing.Bitmap = New System.Drawing.Bitmap(16, 16)
        Friend ReadOnly Property SetUpPageHS As System.Drawing.Bitmap = New System.Drawing.Bitmap(16, 16)
        Friend ReadOnly Property pdfBW As System.Drawing.Bitmap = New System.Drawing.Bitmap(16, 16)
        Friend ReadOnly Property printBW As System.Drawing.Bitmap = New System.Drawing.Bitmap(16, 16)
        ''' <summary>
        ''' CloseBW is read-only like the rest, so replacing a picture means changing its
        ''' initializer, not assigning it at run time.
        ''' </summary>
        Friend ReadOnly Property CloseBW As System.Drawing.Bitmap = New System.Drawing.Bitmap(16, 16)
    End Module
End Namespace
