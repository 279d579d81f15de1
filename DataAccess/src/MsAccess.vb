' Holds one OleDbConnection to an Access file whose path is given at construction, shared with
' derived data classes through the protected koneksi field. Open creates and opens the connection
' on demand, Close shuts it, and Dispose releases it; derived classes assume Open has already run.
Imports System.Data.OleDb

Public MustInherit Class MsAccess
    Implements IDisposable

    Protected koneksi As OleDbConnection
    Protected ACCESS_FILE_PATH As String
    Private disposedValue As Boolean

    Protected Sub New(ByVal filePath As String)
        ACCESS_FILE_PATH = filePath
    End Sub

    Public Sub Close()
        If koneksi Is Nothing Then Exit Sub
        If Not koneksi.State = ConnectionState.Open Then Exit Sub

        koneksi.Close()
    End Sub

    ''' <summary>
    ''' Does nothing if the connection is already open; if it was never created or is in any other
    ''' state, a new connection to ACCESS_FILE_PATH replaces it.
    ''' </summary>
    Public Sub Open()
        If koneksi Is Nothing Then
            koneksi = New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & ACCESS_FILE_PATH & ";JET OLEDB:Database Password=YOUR_DATABASE_PASSWORD")
            koneksi.Open()
            Return
        End If

        If Not koneksi.State = ConnectionState.Open Then
            koneksi = New OleDbConnection("Provider=Microsoft.ACE.OLEDB.12.0;Data Source=" & ACCESS_FILE_PATH & ";JET OLEDB:Database Password=YOUR_DATABASE_PASSWORD")
            koneksi.Open()
            Return
        End If
    End Sub

    ''' <summary>
    ''' Needs Open to have been called, since koneksi is Nothing before then.
    ''' </summary>
    Public Function State() As ConnectionState
        Return koneksi.State
    End Function

    ' IDisposable
    Protected Overridable Sub Dispose(ByVal disposing As Boolean)
        ' disposedValue makes repeat calls do nothing further; the connection is released only on
        ' the explicit Dispose path.
        If Not Me.disposedValue Then
            If disposing Then
                If koneksi IsNot Nothing Then koneksi.Dispose()
            End If
        End If
        Me.disposedValue = True
    End Sub

#Region " IDisposable Support "
    ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean) above.
    Public Sub Dispose() Implements IDisposable.Dispose
        ' Do not change this code.  Put cleanup code in Dispose(ByVal disposing As Boolean)
        ' above.
        Dispose(True)
        GC.SuppressFinalize(Me)
    End Sub
#End Region

End Class
