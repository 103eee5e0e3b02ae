Public Class frmLOV
    ' Filled by frmTextGrid's F3 handler with the current column's distinct values.
End Class
