Namespace PPh42
    ''' <summary>
    ''' The main form of a return: identity fields and the numbered boxes A1 to A91. A91 is the
    ''' signing date as dd/MM/yyyy. IdSpt stays -1 until the form is loaded or saved.
    ''' </summary>
    Public Class IndukSpt
        ''' <summary>
        ''' Box values below are read and written by number through Data and SetData. Most boxes are
        ''' Double, but A58, A62, A66 and A89 to A91 are String, and A72, A74, A77, A87 and A88 are
        ''' Byte.
        ''' </summary>
        Public Property IdSpt As Integer = -1
        Public Property Npwp As String = ""
        Public Property Nama As String = ""
        Public Property KodeId As Integer = 0
        Public Property NomorId As String = ""
        Public Property Alamat As String = ""
        Public Property A1 As Double = 0
        Public Property A2 As Double = 0
        Public Property A3 As Double = 0
        Public Property A4 As Double = 0
        Public Property A5 As Double = 0
        Public Property A6 As Double = 0
        Public Property A7 As Double = 0
        Public Property A8 As Double = 0
        Public Property A9 As Double = 0
        Public Property A10 As Double = 0
        Public Property A11 As Double = 0
        Public Property A12 As Double = 0
        Public Property A13 As Double = 0
        Public Property A14 As Double = 0
        Public Property A15 As Double = 0
        Public Property A16 As Double = 0
        Public Property A17 As Double = 0
        Public Property A18 As Double = 0
        Public Property A19 As Double = 0
        Public Property A20 As Double = 0
        Public Property A21 As Double = 0
        Public Property A22 As Double = 0
        Public Property A23 As Double = 0
        Public Property A24 As Double = 0
        Public Property A25 As Double = 0
        Public Property A26 As Double = 0
        Public Property A27 As Double = 0
        Public Property A28 As Double = 0
        Public Property A29 As Double = 0
        Public Property A30 As Double = 0
        Public Property A31 As Double = 0
        Public Property A32 As Double = 0
        Public Property A33 As Double = 0
        Public Property A34 As Double = 0
        Public Property A35 As Double = 0
        Public Property A36 As Double = 0
        Public Property A37 As Double = 0
        Public Property A38 As Double = 0
        Public Property A39 As Double = 0
        Public Property A40 As Double = 0
        Public Property A41 As Double = 0
        Public Property A42 As Double = 0
        Public Property A43 As Double = 0
        Public Property A44 As Double = 0
        Public Property A45 As Double = 0
        Public Property A46 As Double = 0
        Public Property A47 As Double = 0
        Public Property A48 As Double = 0
        Public Property A49 As Double = 0
        Public Property A50 As Double = 0
        Public Property A51 As Double = 0
        Public Property A52 As Double = 0
        Public Property A53 As Double = 0
        Public Property A54 As Double = 0
        Public Property A55 As Double = 0
        Public Property A56 As Double = 0
        Public Property A57 As Double = 0
        ''' <summary>
        ''' A text box among the numeric ones. Data(58) returns a String here, not a Double.
        ''' </summary>
        Public Property A58 As String = ""
        Public Property A59 As Double = 0
        Public Property A60 As Double = 0
        Public Property A61 As Double = 0
        Public Property A62 As String = ""
        Public Property A63 As Double = 0
        Public Property A64 As Double = 0
        Public Property A65 As Double = 0
        Public Property A66 As String = ""
        Public Property A67 As Double = 0
        Public Property A68 As Double = 0
        Public Property A69 As Double = 0
        Public Property A70 As Double = 0
        Public Property A71 As Double = 0
        ''' <summary>
        ''' As a Byte, this box holds only 0 to 255. A value outside that range, or a fraction that
        ''' does not convert, fails when it is assigned through SetData.
        ''' </summary>
        Public Property A72 As Byte = 0
        Public Property A73 As Double = 0
        Public Property A74 As Byte = 0
        Public Property A75 As Double = 0
        Public Property A76 As Double = 0
        Public Property A77 As Byte = 0
        Public Property A78 As Double = 0
        Public Property A79 As Double = 0
        Public Property A80 As Double = 0
        Public Property A81 As Double = 0
        Public Property A82 As Double = 0
        Public Property A83 As Double = 0
        Public Property A84 As Double = 0
        Public Property A85 As Double = 0
        Public Property A86 As Double = 0
        Public Property A87 As Byte = 0
        Public Property A88 As Byte = 0
        Public Property A89 As String = ""
        Public Property A90 As String = ""
        ''' <summary>
        ''' Kept as text. Nothing in this class parses or checks the dd/MM/yyyy form.
        ''' </summary>
        Public Property A91 As String = ""

        ''' <summary>
        ''' Box A(i), 1 to 91.
        ''' </summary>
        Public ReadOnly Property Data(ByVal i As Integer) As Object
            Get
                ' The property name is built from the index, so Data(58) reads A58. An index with
                ' no matching property, such as 0 or 92, makes the late-bound call throw
                ' MissingMemberException. Numeric boxes come back boxed as Object.
                Return CallByName(Me, "A" & i, CallType.Get)
            End Get
        End Property

        ''' <summary>
        ''' Write-only counterpart of Data, so a loop over 1 to 91 can fill every box by index.
        ''' </summary>
        Public WriteOnly Property SetData(ByVal i As Integer) As Object
            Set(ByVal value As Object)
                ' The late-bound Let converts value to the box's declared type. The string "12"
                ' stored into a Double box becomes 12, while a non-numeric string throws instead
                ' of being stored.
                CallByName(Me, "A" & i, CallType.Let, value)
            End Set
        End Property
    End Class
End Namespace
