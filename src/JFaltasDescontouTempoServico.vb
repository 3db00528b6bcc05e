' Shows the absences that were deducted from an employee's service time within one service period.
' The caller sets _PK_PessoalTempoServico, _PK_PessoalTempoServicoFaltas and Docente, then calls
' PopulateForm. PopulateForm writes the title from the period record and picks the unit column
' header, then calls PreencheFaltas to fill the grid. Docente decides both the title wording and
' how each absence is split between the days and units columns.
Imports InovarDal
Imports InovarDal.DALPESSOAL
Imports InovarServices
Imports InovarServices.Pessoal
Imports InovarServices.DALDTOs
Imports InovarMais.Core.Web
Imports Gizmox.WebGUI.Forms

Public Class JFaltasDescontouTempoServico

    Inherits FormBase
    Private ServicoTempoServico As TempoServicoService = New TempoServicoService()
    Public _FK_Funcionario As Integer
    Public Docente As Boolean

    Public _PK_PessoalTempoServico As Integer, _
            _PK_PessoalTempoServicoFaltas As Integer
   
    Private Sub PreencheFaltas()
        DGFaltas.Clear()

        ' Both keys are passed to the service unchanged. Every row that comes back becomes one
        ' grid row.
        Dim lista As List(Of DTORegistoFaltasFuncionario) = ServicoTempoServico.DaListaFaltasQueDescontaram(_PK_PessoalTempoServico, _
                                                                                                    _PK_PessoalTempoServicoFaltas)
        For Each falta In lista
            Dim sDias As String = "--"
            Dim sTemp As String = "--"
            ' Teachers count lesson periods (column "T") and other staff count hours ("H"). A
            ' value of zero means a whole day. Example: a non-teacher absence with Horas=0 and
            ' Meio_Dia=True shows "--" for days and "1/2" for hours.
            If Docente Then
                If falta.Tempos = 0 Then
                    sDias = "1"
                Else
                    sTemp = falta.Tempos
                End If
            Else
                If falta.Horas <> 0 Then
                    sTemp = falta.Horas
                Else
                    If falta.Meio_Dia Then
                        sTemp = "1/2"
                    Else
                        sDias = "1"
                    End If
                End If
            End If

            DGFaltas.Rows.Add(New Object() {falta.Data_Falta, _
                                            falta.NomeFalta, _
                                            sDias, _
                                            sTemp})
            ' Each row keeps its DTO in Tag, so the row can be mapped back to its source absence.
            DGFaltas.LastRow.Tag = falta

        Next

        'resize rows
        DGFaltas.RowsDefaultCellStyle.WrapMode = DataGridViewTriState.True
        ' Rows are resized only after WrapMode is set, so wrapped absence names fit their rows.
        DGFaltas.AutoResizeRows()
    End Sub

    Public Sub PopulateForm()
        Me.Cursor = Cursors.WaitCursor

        Dim oAno As New PessoalTempoServico(_PK_PessoalTempoServico)
        ' A period with no end date gets an open-ended title ending in "até ...".
        If oAno.DataFimHasValue Then
            If Docente Then
                lblTitulo.Text = "Faltas registadas no Ano Lectivo " & oAno.AnoDescricao & " no periodo de " & oAno.DataInicio & " até " & oAno.DataFim
                dgtTemposFalta.HeaderText = "T"
            Else
                lblTitulo.Text = "Faltas registadas no Ano Civíl " & oAno.AnoDescricao & " no periodo de " & oAno.DataInicio & " até " & oAno.DataFim
                dgtTemposFalta.HeaderText = "H"
            End If
        Else

            If Docente Then
                lblTitulo.Text = "Faltas registadas no Ano Lectivo " & oAno.AnoDescricao & " no periodo de " & oAno.DataInicio & " até ..."
                dgtTemposFalta.HeaderText = "T"
            Else
                lblTitulo.Text = "Faltas registadas no Ano Civíl " & oAno.AnoDescricao & " no periodo de " & oAno.DataInicio & " até ..."
                dgtTemposFalta.HeaderText = "H"
            End If


        End If

        PreencheFaltas()


        Me.Cursor = Cursors.Default

    End Sub


End Class
