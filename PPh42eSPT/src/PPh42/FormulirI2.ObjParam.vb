' Adds to the form a parameterless delegate type and a private class pairing a CSV folder path
' with a DataTable.
Imports System.Data.OleDb
Imports System.Threading
Imports DataAccess

Namespace PPh42
Partial Public Class FormulirI2
    Inherits System.Windows.Forms.Form

    Public Delegate Sub MyDelegate()

#Region "Thread CSV"
    Private Class ObjParam
        Public CsvFolderPath As String
        Public DtView As DataTable
    End Class
#End Region

End Class
End Namespace
