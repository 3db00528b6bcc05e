' Fills the header with the school logo and printable school name, and for users who are neither
' non-teaching auxiliary staff nor teachers, shows the user's name and last access time from a
' service. PopulateForm holds Inicio true and a wait cursor while it fills the controls.
Imports Gizmox.WebGUI.Forms
Imports Pessoal.Utils.Calendarios
Imports i9.Libraries
Imports Gizmox.WebGUI.Common
Imports Pessoal.UI.Controlos

Public Class IdentificaEscola
    Inherits UserControlWithAnoLectivo

    ''' <summary>
    ''' Inicio is true only while PopulateForm is running.
    ''' </summary>
    Private Inicio As Boolean = True

    Public Sub PopulateForm()
        Me.Cursor = Cursors.WaitCursor

        Inicio = True

        ' Logotipo
        PbLogoHeader.Image = MyResources.GetImage(MyResourcesImages.LogoHeader)
        lblNomeEscola.Text = UserHelper.EscolaNomeEscolaImpressao

        If UserHelper.TipoUtilizadorProgramaAuxiliarNaoDocente OrElse UserHelper.TipoUtilizadorProgramaProfessor Then
            ' Não faz sentido incluir Tutor, 
            ' só identificar o utilizador trabalha para todos os outros Utilizadores logados
            LblUtilizador.Visible = False
        Else
            ' Adição do nome do utilizador
            Dim nomeUtilizador As String = UserHelper.TipoUtilizadorProgramaNome
            Dim svcTabelasGerais As New InovarServices.Pessoal.TabelasGeraisService
            Dim ultimoAcesso = svcTabelasGerais.GetUltimoAcessoUtilizador(UserHelper.TipoIDUtilizadorProgramaPKUtilizador, UserHelper.IDControloDeAcesso)
            ' A null, empty or all-space result leaves only the name; otherwise the last access
            ' goes on a second line.
            If Trim(ultimoAcesso) <> "" Then
                nomeUtilizador = nomeUtilizador & vbCrLf & "Último acesso " & ultimoAcesso
            End If
            LblUtilizador.Text = nomeUtilizador
            LblUtilizador.Visible = True
        End If

        Inicio = False
        Me.Cursor = Cursors.Default
    End Sub
End Class
