''' <summary>
''' The print preview that the print jobs show as an MDI child of Main.
''' </summary>
Public Class MyPrintPreviewDialog
    Inherits PrintPreviewDialog
End Class
