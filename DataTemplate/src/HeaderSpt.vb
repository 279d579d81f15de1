''' <summary>
''' Header of one return: tax year, period, revision and kind (JnsSpt 0 is PPh 4(2)).
''' </summary>
Public Class HeaderSpt
    Public Enum UnifiedJnsSpt
        Normal = 0
    End Enum
    Public Property Id As String
    Public Property ThnPjk As Integer
    Public Property MasaPjk As Integer
    Public Property RevNo As Integer
    Public Property JnsSpt As Integer
    ''' <summary>
    ''' True when a later revision of the same return exists.
    ''' </summary>
    Public Property PunyaPembetulan As Boolean
End Class
