' Menu form that shows a set of report tabs for one year and month and loads each tab's content
' only when needed. PopulateForm fixes the period and loads the first tab at once. The tab-change
' handler loads any other tab the first time it is selected, using one flag per tab. The Inicio
' flag makes the handler ignore tab changes until PopulateForm has finished.
Imports System.ComponentModel

Public Class MenuBalancoSoc
    Implements InovarServices.IConfigureAccess

#Region "Properties"

    Public ReadOnly Property Grupo As String Implements InovarServices.IConfigureAccess.Grupo
        Get
            Return "Gestão"
        End Get
    End Property

    Public ReadOnly Property NomeDescritivo As String Implements InovarServices.IConfigureAccess.NomeDescritivo
        Get
            Return "Balanço Social"
        End Get
    End Property


#End Region

    Public Sub PopulateForm()
        Dim dataSystem_ = Date.MinValue


        ' Raised first so that a SelectedIndexChanged fired while the first tab loads is ignored
        ' by TabMapas_SelectedIndexChanged.
        Me.Inicio = True

        ' The period is always month 12 of the year before the session's active civil year. For
        ' example, an active year of N gives year N−1, month 12.
        Me.Ano = UserHelper.AnoCivilAtivoNaSessao - 1
        Me.Mes = 12

        Me.TabBalSocQ11.PopulateForm(Me.Ano, Me.Mes, dataSystem_)
        ' The first tab has just been loaded, so its flag is cleared to stop a second load when
        ' that tab is selected.
        needRefreshMapa1 = False
        Me.Inicio = False
    End Sub

    ''' <summary>
    ''' Each flag starts True and is cleared after its tab is first shown, so each tab loads at most
    ''' once per form instance.
    ''' </summary>
    Private needRefreshMapa1 As Boolean = True
    Private needRefreshMapa2 As Boolean = True
    Private needRefreshMapa3 As Boolean = True
    Private needRefreshMapa4 As Boolean = True
    Private needRefreshMapa5 As Boolean = True
    Private needRefreshMapa6 As Boolean = True
    Private needRefreshMapa9 As Boolean = True

    Private Inicio As Boolean = True
    ''' <summary>
    ''' Set by PopulateForm and passed to every tab loader in the handler.
    ''' </summary>
    Private Ano As Integer = 0
    Private Mes As Integer = 0


    Private Sub TabMapas_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TabMapas.SelectedIndexChanged
        If Not Inicio Then
            Dim dataSystem_ As Date = Date.MinValue
            Dim sel = CType(Me.TabMapas.SelectedItem, Gizmox.WebGUI.Forms.Control)

            ' The selected page is matched by Name. A tab not listed here triggers no load.
            Select Case sel.Name
                Case Me.tabQuadro_1.Name
                    If needRefreshMapa1 Then
                        Me.TabBalSocQ11.PopulateForm(Me.Ano, Me.Mes, dataSystem_)
                    End If
                    needRefreshMapa1 = False


                Case Me.tabQuadro_2.Name
                    If needRefreshMapa2 Then

                        Me.TabBalSocQ21.PopulateForm(Me.Ano, Me.Mes, False, dataSystem_)
                    End If
                    needRefreshMapa2 = False
                Case Me.tabQuadro_3.Name

                    If needRefreshMapa3 Then
                        TabBalSocQ31.PopulateForm(Me.Ano, Me.Mes)
                    End If

                    needRefreshMapa3 = False

                Case Me.tabQuadro_4.Name

                    If needRefreshMapa4 Then
                        TabBalSocQ41.PopulateForm(Me.Ano, Me.Mes, dataSystem_)
                    End If

                    needRefreshMapa4 = False

                Case Me.tabQuadro_5.Name

                    If needRefreshMapa5 Then

                        TabBalSocQ51.PopulateForm(Me.Ano, Me.Mes)
                    End If

                    needRefreshMapa5 = False

                Case Me.tabQuadro_6.Name

                    If needRefreshMapa6 Then

                        TabBalSocQ61.PopulateForm(Me.Ano, Me.Mes, True, dataSystem_)
                    End If

                    needRefreshMapa6 = False
                Case Me.tabQuadro_9.Name

                    If needRefreshMapa9 Then

                        TabBalSocQ91.PopulateForm(Me.Ano, Me.Mes)
                    End If

                    needRefreshMapa9 = False


            End Select
        End If
    End Sub

End Class
