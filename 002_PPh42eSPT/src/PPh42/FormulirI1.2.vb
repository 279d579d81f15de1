Namespace PPh42
Partial Public Class FormulirI1
    Inherits System.Windows.Forms.Form

End Class
End Namespace
