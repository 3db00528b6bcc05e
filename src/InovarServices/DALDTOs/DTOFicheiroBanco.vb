Namespace Global.InovarServices.DALDTOs

    ''' <summary>The month's bank transfer file of a school: its header and its lines.</summary>
    Public Class DTOFicheiroBanco
        ''' <summary>
        ''' The school's NIB, IBAN and SWIFT are three independent strings, and nothing here keeps
        ''' them consistent with each other.
        ''' </summary>
        Public Property PK_FicheiroBanco As Integer
        Public Property FK_Escola As Integer
        Public Property Ano_Ficheiro As Integer
        Public Property Mes_Ficheiro As Integer
        Public Property NIB_Escola As String = ""
        Public Property _IBANEscola As String = ""
        Public Property _SWIFTEscola As String = ""
        Public Property Referencia_Escola As String = ""
        Public Property Data_Transferencia As String = ""
        Public Property Lista_Vencimentos As New List(Of DTOLinhaFicheiroBanco)

        Public Sub New()
        End Sub

        ''' <summary>
        ''' These short parameter names differ from the property names, so no Me. is needed.
        ''' </summary>
        Public Sub New(PK As Integer, FKEscola As Integer, Ano As Integer, Mes As Integer, NIB As String, IBAN As String, SWIFT As String,
                       Referencia As String, DataTransferencia As String, Linhas As List(Of DTOLinhaFicheiroBanco))
            PK_FicheiroBanco = PK : FK_Escola = FKEscola : Ano_Ficheiro = Ano : Mes_Ficheiro = Mes
            NIB_Escola = NIB : _IBANEscola = IBAN : _SWIFTEscola = SWIFT : Referencia_Escola = Referencia : Data_Transferencia = DataTransferencia
            ' If() returns Linhas unless it is Nothing, so Lista_Vencimentos is never Nothing
            ' after this constructor. A non-null list is stored by reference and shared with the
            ' caller.
            Lista_Vencimentos = If(Linhas, New List(Of DTOLinhaFicheiroBanco))
        End Sub
    End Class

End Namespace
