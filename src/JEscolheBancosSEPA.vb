' Lets the user choose banks from a list of bank-file lines and reports the choice back through
' the EscolheuBanco event. PopulateForm must be called first: it stores the path, integer list and
' description and fills the grid with one row per bank code. BtOk then collects the codes of the
' ticked rows, closes the form and raises the event with those codes and the stored values.
Imports Gizmox.WebGUI.Forms
Imports InovarServices
Imports InovarServices.DALDTOs
Imports InovarServices.DALDAOs
Imports InovarMais.Core.Extensions


Public Class JEscolheBancosSEPA
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' The path, integer list and description are the values given to PopulateForm, passed back
    ''' unchanged.
    ''' </summary>
    Public Event EscolheuBanco(ByVal ListaBancos As List(Of String),
                               ByVal Caminho As String,
                               ByVal ListaFF As List(Of Integer),
                               ByVal DescrBancoEscola As String)

    Dim _Caminho As String = ""
    Dim _ListaFF As New List(Of Integer)

    Dim _DescrBancoEscola As String = ""


    Dim dirtyWarning As New WarningOnDirty()
    Private Sub BtOk_Click(sender As System.Object, e As System.EventArgs) Handles BtOk.Click
        Cursor = Cursors.WaitCursor
        DGBancos.Update()

        Dim lista As New List(Of String)
        Dim myobj As DTOLinhaFicheiroBanco
        For Each linha As DataGridViewRow In DGBancos.Rows
            ' The bank code comes from the DTO that PopulateForm stored in each row's Tag, not
            ' from the displayed name.
            If CBool(linha.Cells(dbgChkGerar.Name).Value) Then
                myobj = linha.Tag
                lista.Add(myobj.Codigo_Banco)

            End If
        Next

        ' If no row is ticked, the form stays open and no event is raised.
        If lista.Count = 0 Then
            Cursor = Cursors.Default
            MyMsg.W("Não indicou nenhum banco.")
            Exit Sub
        End If

        Me.Close()
        Me.Dispose()
        RaiseEvent EscolheuBanco(lista, _Caminho, _ListaFF, _DescrBancoEscola)
    End Sub

    Public Sub PopulateForm(ByVal FichBanco As List(Of DTOLinhaFicheiroBanco), ByVal Caminho As String, ByVal ListaFF As List(Of Integer), ByVal DescrBancoEscola As String)
        _Caminho = Caminho
        _ListaFF = ListaFF
        'escola
        _DescrBancoEscola = DescrBancoEscola

        Dim Lista As New List(Of String)
        Dim listaSemRepetidos As New List(Of DTOLinhaFicheiroBanco)


        For Each dto In FichBanco
            ' Keeps only the first DTO for each bank code, so lines with codes A, B, A yield two
            ' rows, A and B.
            If Not Lista.Contains(dto.Codigo_Banco) Then
                Dim test As String = Replace(Replace(Replace(Replace(Replace(Replace(Replace(dto.Nome_Banco.StripAccents.StripAccents.StripPonctuation, " ", "_"), ",", "_"), "-", ""), "[", ""), "]", ""), "(", ""), ")", "")
                listaSemRepetidos.Add(dto)
                Lista.Add(dto.Codigo_Banco)
            End If
        Next

        ' Rows are ordered by bank name, and each starts unticked.
        For Each Linha In From x In listaSemRepetidos Order By x.Nome_Banco
            DGBancos.Rows.Add(Linha.Nome_Banco, False)
            DGBancos.LastRow.Tag = Linha
        Next


    End Sub


    Private Sub JEscolheBancosSEPA_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        dirtyWarning.SetWarningControl(BtOk)
        dirtyWarning.SetControlsToHandlerWhenDirty({Me})
    End Sub
End Class
