' Models a PPh42 attachment as two amounts plus a list of deposit rows, each giving income type,
' customer count, taxable value and tax.
Namespace PPh42
Public Class LampiranSpt
    ''' <summary>
    ''' The integer -1 converts implicitly to the string "-1", matching the quoted default on
    ''' IdJenisPenghasilan.
    ''' </summary>
    Property Id As String = -1
    Property IdFormulir As String = -1
    Property A1 As Double = 0
    Property A2 As Double = 0
    Property DtlDeposito As List(Of LampiranSptDepositoDtl) = New List(Of LampiranSptDepositoDtl)
End Class
Public Class LampiranSptDepositoDtl
    Property Id As String = -1
    Property IdJenisPenghasilan As String = "-1"
    Property JumlahNasabah As Double = 0
    Property NilaiObjekPajak As Double = 0
    Property Pph As Double = 0
End Class
End Namespace
