' Stand-in for Crystal Reports' engine (CrystalDecisions.CrystalReports.Engine): a report is its name, its declared
' formula fields, its tables and subreports; export draws them plainly (PlainRenderer) instead of a designed layout.
Imports System.ComponentModel
Imports CrystalDecisions.Shared

Namespace CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument
        Inherits Component

        Private ReadOnly _Nome As String
        Private ReadOnly _DataDefinition As New DataDefinition
        Private ReadOnly _Database As New Database
        Private ReadOnly _Subreports As New Subreports

        ''' <summary>An empty report: no formula fields, tables or subreports.</summary>
        Public Sub New()
            Me.New(Nothing, 0, "")
        End Sub

        ''' <summary>Formulas are names separated by commas; "Abono1..8" declares Abono1 to Abono8.
        ''' A report with no name takes its class name.</summary>
        Public Sub New(nome As String, tabelas As Integer, formulas As String, ParamArray subrelatorios As ReportDocument())
            _Nome = If(nome, Me.GetType().Name)
            For Each f In formulas.Split(","c).Select(Function(x) x.Trim()).Where(Function(x) x <> "")
                Dim p = f.IndexOf("..")
                If p < 0 Then _DataDefinition.FormulaFields.Declara(f) : Continue For
                Dim Base = f.Substring(0, p).TrimEnd("0123456789".ToCharArray())
                For i = CInt(f.Substring(Base.Length, p - Base.Length)) To CInt(f.Substring(p + 2))
                    _DataDefinition.FormulaFields.Declara(Base & i)
                Next
            Next
            For i = 1 To tabelas
                _Database.Tables.Add(New Table)
            Next
            _Subreports.AddRange(subrelatorios)
        End Sub

        Public ReadOnly Property Name As String
            Get
                Return _Nome
            End Get
        End Property

        Public ReadOnly Property DataDefinition As DataDefinition
            Get
                Return _DataDefinition
            End Get
        End Property

        Public ReadOnly Property Database As Database
            Get
                Return _Database
            End Get
        End Property

        Public ReadOnly Property Subreports As Subreports
            Get
                Return _Subreports
            End Get
        End Property

        ''' <summary>The report, then its subreports, as sections for the renderer.</summary>
        Friend Iterator Function Seccoes() As IEnumerable(Of PlainRenderer.Seccao)
            Yield New PlainRenderer.Seccao(_Nome.Replace("_"c, " "c),
                _DataDefinition.FormulaFields.Where(Function(f) f.Text IsNot Nothing).Select(Function(f) New KeyValuePair(Of String, String)(f.Name, f.Valor)),
                _Database.Tables.Where(Function(t) t.Dados IsNot Nothing).Select(Function(t) t.Dados))
            For Each s In _Subreports
                For Each x In s.Seccoes()
                    Yield x
                Next
            Next
        End Function

        Public Function ExportToStream(formato As ExportFormatType) As IO.Stream
            Return New IO.MemoryStream(PlainRenderer.Desenha(Seccoes().ToList(), formato))
        End Function
    End Class

    Public Class DataDefinition
        Public ReadOnly Property FormulaFields As New FormulaFieldDefinitions
    End Class

    Public Class FormulaFieldDefinitions
        Inherits ObjectModel.KeyedCollection(Of String, FormulaFieldDefinition)

        Public Sub New()
            MyBase.New(StringComparer.OrdinalIgnoreCase)
        End Sub

        Friend Sub Declara(nome As String)
            If Not Contains(nome) Then Add(New FormulaFieldDefinition(nome))
        End Sub

        Protected Overrides Function GetKeyForItem(item As FormulaFieldDefinition) As String
            Return item.Name
        End Function

        ''' <summary>As a report does, a name the report does not declare fails.</summary>
        Default Public Shadows ReadOnly Property Item(nome As String) As FormulaFieldDefinition
            Get
                If Not Contains(nome) Then Throw New InvalidArgumentException("Invalid field name: " & nome)
                Return MyBase.Item(nome)
            End Get
        End Property
    End Class

    Public Class FormulaFieldDefinition
        Public ReadOnly Property Name As String
        ''' <summary>The formula's text, e.g. 'Lisboa' for a string literal.</summary>
        Public Property Text As String

        Friend Sub New(nome As String)
            Name = nome
        End Sub

        ''' <summary>What the formula shows: a string literal loses its quotes.</summary>
        Friend ReadOnly Property Valor As String
            Get
                ' Only a quoted literal is unwrapped here, and any other formula text, such as an
                ' expression or a field reference, is shown as written, whereas Crystal Reports
                ' evaluates the formula.
                Dim t = Text.Trim()
                If t.Length >= 2 AndAlso (t(0) = "'"c OrElse t(0) = """"c) AndAlso t(t.Length - 1) = t(0) Then
                    Return t.Substring(1, t.Length - 2).Replace(t(0) & t(0), t(0))
                End If
                Return t
            End Get
        End Property
    End Class

    Public Class Database
        Public ReadOnly Property Tables As New Tables
    End Class

    ''' <summary>
    ''' Tables are reached only by position in this stub, while Crystal Reports' Tables can also be
    ''' indexed by table name.
    ''' </summary>
    Public Class Tables
        Inherits List(Of Table)
    End Class

    Public Class Table
        Friend Dados As DataTable

        Public Sub SetDataSource(dados As DataTable)
            Me.Dados = dados
        End Sub
    End Class

    Public Class Subreports
        Inherits List(Of ReportDocument)

        Default Public Overloads ReadOnly Property Item(nome As String) As ReportDocument
            Get
                Dim r = Find(Function(s) String.Equals(s.Name, nome, StringComparison.OrdinalIgnoreCase))
                If r Is Nothing Then Throw New InvalidArgumentException("Invalid subreport name: " & nome)
                Return r
            End Get
        End Property
    End Class

    ''' <summary>
    ''' This exception derives from ArgumentException here, while Crystal Reports'
    ''' InvalidArgumentException derives from EngineException, so a Catch of EngineException does
    ''' not catch this one.
    ''' </summary>
    Public Class InvalidArgumentException
        Inherits ArgumentException

        Public Sub New(mensagem As String)
            MyBase.New(mensagem)
        End Sub
    End Class
End Namespace
