Imports SubSonic

Namespace Global.InovarDal.DALPESSOAL

    ''' <summary>A row of the table PessoalAvalDesempenhoMobilizaEsc of the Pessoal database.</summary>
    Public Class PessoalAvalDesempenhoMobilizaEsc
        Inherits ActiveRecord(Of PessoalAvalDesempenhoMobilizaEsc)

        ''' <summary>
        ''' Shared description of PessoalAvalDesempenhoMobilizaEsc. The key fills the third and
        ''' fourth positions, then Fk_PessoalAvalDesempenho and MobilizaEscalao follow in the order
        ''' of the Columns constants.
        ''' </summary>
        Public Shared ReadOnly Schema As New TableSchema.Table("Pessoal", "PessoalAvalDesempenhoMobilizaEsc", "Pk_PessoalAvalDesempenhoMobilizaEsc", "Pk_PessoalAvalDesempenhoMobilizaEsc", "Fk_PessoalAvalDesempenho", "MobilizaEscalao")

        ''' <summary>
        ''' Returns the shared Schema for all instances.
        ''' </summary>
        Protected Overrides Function GetSchema() As TableSchema.Table
            Return Schema
        End Function

        ''' <summary>
        ''' Empty record with no database read.
        ''' </summary>
        Public Sub New()
        End Sub

        ''' <summary>
        ''' Loads the row whose Pk_PessoalAvalDesempenhoMobilizaEsc equals key.
        ''' </summary>
        Public Sub New(key As Object)
            LoadByKey(key)
        End Sub

        ''' <summary>
        ''' Loads a row matched on columnName; pass a Columns constant.
        ''' </summary>
        Public Sub New(columnName As String, value As Object)
            LoadByParam(columnName, value)
        End Sub

        ''' <summary>
        ''' Names must match Schema. The key has no typed property and is addressed only by this
        ''' name.
        ''' </summary>
        Public NotInheritable Class Columns
            Public Const Pk_PessoalAvalDesempenhoMobilizaEsc As String = "Pk_PessoalAvalDesempenhoMobilizaEsc"
            Public Const Fk_PessoalAvalDesempenho As String = "Fk_PessoalAvalDesempenho"
            Public Const MobilizaEscalao As String = "MobilizaEscalao"
        End Class

        ''' <summary>
        ''' Plain Integer with no HasValue companion; no other record is loaded or checked when it
        ''' is set.
        ''' </summary>
        Public Property Fk_PessoalAvalDesempenho As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.Fk_PessoalAvalDesempenho)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.Fk_PessoalAvalDesempenho, value)
            End Set
        End Property

        ''' <summary>
        ''' Also a plain Integer, stored as given with no range check.
        ''' </summary>
        Public Property MobilizaEscalao As Integer
            Get
                Return GetColumnValue(Of Integer)(Columns.MobilizaEscalao)
            End Get
            Set(value As Integer)
                SetColumnValue(Columns.MobilizaEscalao, value)
            End Set
        End Property

    End Class

End Namespace
