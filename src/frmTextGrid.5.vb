Partial Public Class frmTextGrid
    Inherits System.Windows.Forms.Form

End Class
