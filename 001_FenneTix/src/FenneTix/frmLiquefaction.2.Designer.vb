Namespace FenneTix
Partial Class frmLiquefaction
    Inherits System.Windows.Forms.Form

End Class
End Namespace
