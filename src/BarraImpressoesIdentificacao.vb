' Sets which print and identification options this bar shows, according to the type of the current
' user, and opens the report listing when its button is clicked. Populate reads the user type from
' UserHelper and, for ordinary users, the extra permissions loaded through PessoalServiceNew. It
' then switches the Visible flag of each PE control. The click handler passes this control's
' Controls collection on to PrintHelper.
Imports InovarMais.Core
Imports InovarMais.Core.Web
Imports InovarServices.Pessoal
Imports InovarServices.DALDTOsPESSOAL
Public Class BarraImpressoesIdentificacao
    Inherits InovarMais.Core.Web.UserControlBase

#Region "Populate"
    ''' <summary>
    ''' Visibility is recalculated from UserHelper on every call, so calling it again reflects the
    ''' current user.
    ''' </summary>
    Public Sub Populate()

        ' Professors and non-teaching auxiliaries get a reduced set of options, but PE0161 stays
        ' visible for both.
        If (True = UserHelper.TipoUtilizadorProgramaProfessor OrElse True = UserHelper.TipoUtilizadorProgramaAuxiliarNaoDocente) Then
            PE0111.Visible = False
            PE0131.Visible = False
            PE014.Visible = False
            PE0151.Visible = False
            PE0161.Visible = True
            PE0171.Visible = False
            PE021.Visible = False
            PE031.Visible = False
            PE041.Visible = False
            PE141.Visible = False
            PE201.Visible = False
            PE0851.Visible = False
            PE071.Visible = False
            PE0861.Visible = False
            PE0881.Visible = False
            PE0921.Visible = False
            PE0441.Visible = False
            PE0451.Visible = False
            PE0461.Visible = False
            PE0481.Visible = False
            PE0491.Visible = False
            PE0771.Visible = False
            PE0941.Visible = False
            PE0951.Visible = False
            PE0451.Visible = False
            PE1001.Visible = False
            ' Shown only for the auxiliary user type, so a professor who is not also an auxiliary
            ' sees it hidden.
            PE0121.Visible = UserHelper.TipoUtilizadorProgramaAuxiliarNaoDocente
            PE032f1.Visible = False

        Else
            PE0111.Visible = True
            PE0131.Visible = True
            PE014.Visible = True
            PE0151.Visible = True
            PE0171.Visible = True
            If UserHelper.TipoIDUtilizadorProgramaPKUtilizador <> 0 Then
                'apenas se é que existe um utilizador associado, poque se não a sub-rotina chamada abaixo rebenta :P
                Dim dtoPermissoesExtraUtilizador As DTOPermissoesExtraUtilizador = New PessoalServiceNew().GetPermissoesExtraUtilizador(UserHelper.TipoIDUtilizadorProgramaPKPessoal, UserHelper.TipoIDUtilizadorProgramaPKUtilizador)
                ' In this branch, the performance-evaluation access flag fetched by staff and user
                ' keys alone decides PE0161.
                PE0161.Visible = dtoPermissoesExtraUtilizador._AcessoAvaliacaoDesempenho
            Else
                ' With a zero user key, no permissions are fetched and the option is hidden.
                PE0161.Visible = False
            End If


            PE021.Visible = True
            PE031.Visible = True
            PE041.Visible = True
            PE141.Visible = True
            PE201.Visible = True
            PE0851.Visible = True
            PE071.Visible = True
            PE0861.Visible = True
            PE0881.Visible = True
            PE0921.Visible = True
            PE0441.Visible = True
            PE0451.Visible = True
            PE0461.Visible = True
            PE0481.Visible = True
            PE0491.Visible = True
            PE0771.Visible = True
            PE0941.Visible = True
            PE0951.Visible = True
            PE0451.Visible = True
            PE0991.Visible = True
            PE1001.Visible = True
            PE0121.Visible = True
            PE032f1.Visible = True
        End If

        ' These three are hidden after either branch, so no user type sees them.
        PE0961.Visible = False
        PEDCex1.Visible = False
        PEListFaltasex1.Visible = False

    End Sub
#End Region



    ''' <summary>
    ''' Permite abrir a gestão de listagens laboraes
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub btListagemReports_Click(sender As Object, e As System.EventArgs) Handles btListagemReports.Click
        ' The list is never assigned, so ListagemRelatorios receives Nothing along with this
        ' control's Controls.
        Dim pesquisarPor As List(Of String) = Nothing

        PrintHelper.ListagemRelatorios(Me.Controls, pesquisarPor)

    End Sub
End Class
