' Holds one record of personal, address and status values as a plain data carrier with no
' behaviour of its own. Each public property reads and writes the private field declared right
' after it, with no checks, conversion or side effects, so values come back exactly as they were
' set. Dates, identifiers and address parts are kept as strings, so no format, length or range is
' enforced here. No property depends on another, so they can be set in any order.
Namespace WebAPI.Modules.InovarCCReader.V2
Public Class FuncionarioInfo
    ''' <summary>
    ''' Held as text rather than a date, so any string, including empty or Nothing, is accepted and
    ''' returned unchanged; parsing is up to the caller.
    ''' </summary>
    Public Property DataNascimento() As String
        Get
            Return _DataNascimento
        End Get
        Set(value As String)
            _DataNascimento = value
        End Set
    End Property
    ''' <summary>
    ''' A class-level Dim is Private in Visual Basic, so the property is the only outside access;
    ''' every property below follows the same field-after-property pattern.
    ''' </summary>
    Dim _DataNascimento As String
    Public Property NumeroCC() As String
        Get
            Return _NumeroCC
        End Get
        Set(value As String)
            _NumeroCC = value
        End Set
    End Property
    Dim _NumeroCC As String
    Public Property Pais() As String
        Get
            Return _Pais
        End Get
        Set(value As String)
            _Pais = value
        End Set
    End Property
    Dim _Pais As String
    Public Property PrimeiroNome() As String
        Get
            Return _PrimeiroNome
        End Get
        Set(value As String)
            _PrimeiroNome = value
        End Set
    End Property
    Dim _PrimeiroNome As String
    Public Property PrimeiroNomePai() As String
        Get
            Return _PrimeiroNomePai
        End Get
        Set(value As String)
            _PrimeiroNomePai = value
        End Set
    End Property
    Dim _PrimeiroNomePai As String
    Public Property PrimeiroNomeMae() As String
        Get
            Return _PrimeiroNomeMae
        End Get
        Set(value As String)
            _PrimeiroNomeMae = value
        End Set
    End Property
    Dim _PrimeiroNomeMae As String
    Public Property Nacionalidade() As String
        Get
            Return _Nacionalidade
        End Get
        Set(value As String)
            _Nacionalidade = value
        End Set
    End Property
    Dim _Nacionalidade As String
    Public Property NumeroNIF() As String
        Get
            Return _NumeroNIF
        End Get
        Set(value As String)
            _NumeroNIF = value
        End Set
    End Property
    Dim _NumeroNIF As String
    Public Property NumeroSNS() As String
        Get
            Return _NumeroSNS
        End Get
        Set(value As String)
            _NumeroSNS = value
        End Set
    End Property
    Dim _NumeroSNS As String
    Public Property NumeroSS() As String
        Get
            Return _NumeroSS
        End Get
        Set(value As String)
            _NumeroSS = value
        End Set
    End Property
    Dim _NumeroSS As String
    Public Property Sexo() As String
        Get
            Return _Sexo
        End Get
        Set(value As String)
            _Sexo = value
        End Set
    End Property
    Dim _Sexo As String
    ''' <summary>
    ''' Like DataNascimento this is a plain string, so nothing here compares it with the current
    ''' date or checks that it is a valid date.
    ''' </summary>
    Public Property DataValidade() As String
        Get
            Return _DataValidade
        End Get
        Set(value As String)
            _DataValidade = value
        End Set
    End Property
    Dim _DataValidade As String
    ''' <summary>
    ''' The getter returns the stored array reference itself and the setter keeps the caller's array
    ''' without copying, so changing the bytes through either reference changes this object's value
    ''' too.
    ''' </summary>
    Public Property Foto() As Byte()
        Get
            Return _Foto
        End Get
        Set(value As Byte())
            _Foto = value
        End Set
    End Property
    Dim _Foto As Byte()
    Public Property CodigoFreguesia() As String
        Get
            Return _CodigoFreguesia
        End Get
        Set(value As String)
            _CodigoFreguesia = value
        End Set
    End Property
    Dim _CodigoFreguesia As String
    Public Property NomeFreguesia() As String
        Get
            Return _NomeFreguesia
        End Get
        Set(value As String)
            _NomeFreguesia = value
        End Set
    End Property
    Dim _NomeFreguesia As String
    Public Property NomeRua() As String
        Get
            Return _NomeRua
        End Get
        Set(value As String)
            _NomeRua = value
        End Set
    End Property
    Dim _NomeRua As String
    ''' <summary>
    ''' CP4 and CP3 are stored as separate strings with no length or digit check, so a caller must
    ''' join them itself when it needs them together.
    ''' </summary>
    Public Property CP4() As String
        Get
            Return _CP4
        End Get
        Set(value As String)
            _CP4 = value
        End Set
    End Property
    Dim _CP4 As String
    Public Property CP3() As String
        Get
            Return _CP3
        End Get
        Set(value As String)
            _CP3 = value
        End Set
    End Property
    Dim _CP3 As String
    Public Property LocalidadePostal() As String
        Get
            Return _LocalidadePostal
        End Get
        Set(value As String)
            _LocalidadePostal = value
        End Set
    End Property
    Dim _LocalidadePostal As String
    ''' <summary>
    ''' Defaults to 0 until set, so a record whose number was never assigned cannot be told apart
    ''' from one explicitly set to 0.
    ''' </summary>
    Public Property NumeroProcesso() As Integer
        Get
            Return _NumeroProcesso
        End Get
        Set(value As Integer)
            _NumeroProcesso = value
        End Set
    End Property
    Dim _NumeroProcesso As Integer
    ''' <summary>
    ''' This and the flags below default to False and are independent: setting one never changes
    ''' another, and AtualizaFoto does not touch Foto.
    ''' </summary>
    Public Property Docente() As Boolean
        Get
            Return _Docente
        End Get
        Set(value As Boolean)
            _Docente = value
        End Set
    End Property
    Dim _Docente As Boolean
    Public Property Existente() As Boolean
        Get
            Return _Existente
        End Get
        Set(value As Boolean)
            _Existente = value
        End Set
    End Property
    Dim _Existente As Boolean
    Public Property Deleted() As Boolean
        Get
            Return _Deleted
        End Get
        Set(value As Boolean)
            _Deleted = value
        End Set
    End Property
    Dim _Deleted As Boolean
    Public Property AtualizaDados() As Boolean
        Get
            Return _AtualizaDados
        End Get
        Set(value As Boolean)
            _AtualizaDados = value
        End Set
    End Property
    Dim _AtualizaDados As Boolean
    Public Property AtualizaFoto() As Boolean
        Get
            Return _AtualizaFoto
        End Get
        Set(value As Boolean)
            _AtualizaFoto = value
        End Set
    End Property
    Dim _AtualizaFoto As Boolean
    Public Property Inativo() As Boolean
        Get
            Return _Inativo
        End Get
        Set(value As Boolean)
            _Inativo = value
        End Set
    End Property
    Dim _Inativo As Boolean
    ''' <summary>
    ''' Nothing is initialised here, so every string property and Foto start as Nothing and the
    ''' numeric and Boolean properties start at 0 and False.
    ''' </summary>
    Public Sub New()
    End Sub
End Class
End Namespace
