Imports System.Collections.Generic

Imports Microsoft.Win32
Imports Gizmox.WebGUI.Forms
Imports Gizmox.WebGUI.Common
Imports InovarServices
Imports InovarServices.DALDTOsPESSOAL

''' <summary>
''' Popup wrapper that hands all listing work to its single tab control.
''' </summary>
Public Class JDiferencaGuias
    Inherits InovarMais.Core.Web.FormBase


#Region "Public Interface"
    ''' <summary> Popula os dados do form com as configurações dos controlos
    ''' definidos para a entidade em causa
    ''' 
    ''' </summary>
    Public Sub PopulateForm(ByVal listaFuncionarios As List(Of InovarServices.DALDTOsPESSOAL.DTOValidadorDadosFunc), _
                               ByVal Ano As Integer, ByVal Mes As Integer)

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.WaitCursor

        ' The validation type is fixed here, so this popup only shows salary changes made after
        ' the slips were printed.
        Me.TabValidacaoDadosFuncGeral1.PopulateForm(listaFuncionarios, Ano, Mes, _
                                                    TipoErroValidacao.AlteracaoVencimentoAposImpressaoGuiasOdisseia, False)

        Me.Cursor = Gizmox.WebGUI.Forms.Cursors.Default


    End Sub
#End Region


End Class
