Imports System.Configuration

Namespace Global.InovarServices.ServicesApplication

    ''' <summary>The program's version and the version offered for update, which the settings name (VersaoOnline, VersaoOnlineHistorico): there is no update server.</summary>
    Public Class ApplicationHelper

        ''' <summary>
        ''' The version offered on that day for the school and application: the setting VersaoOnline
        ''' with its history link VersaoOnlineHistorico; an empty version with the error text when the
        ''' setting is missing.
        ''' </summary>
        Public Shared Function GetVersaoOnlineDoDia(idEscola As Integer, dia As Date, aplicacao As Integer, utilizadorLog As String) As DTOVersaoUpdater
            Dim dto As New DTOVersaoUpdater With {._UrlLOG = If(ConfigurationManager.AppSettings("VersaoOnlineHistorico"), "")}
            Dim versao = Trim(If(ConfigurationManager.AppSettings("VersaoOnline"), ""))
            If versao = "" Then
                dto._Erro = "A versão disponível não está indicada nas configurações do programa (VersaoOnline)."
                Return dto
            End If
            dto._Versao = versao
            Dim digitos = New String(versao.Where(Function(c) Char.IsDigit(c)).ToArray())
            If digitos <> "" Then dto._VersaoNumerico = CLng(digitos)
            Return dto
        End Function

        ''' <summary>The version as the program shows it: major.minor.revision.</summary>
        Public Shared Function BuildVersion(major As Integer, minor As Integer, revision As Integer) As String
            Return major & "." & minor & "." & revision
        End Function

    End Class

End Namespace
