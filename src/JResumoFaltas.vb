Imports Gizmox.WebGUI.Forms

''' <summary>A person's absences of the session's year summed by type: days (a half day 0.5) and periods (teachers) or hours.</summary>
Public Class JResumoFaltas
    Inherits InovarMais.Core.Web.FormBase

    Private ReadOnly DGResumo As New DataGridView With {.Dock = DockStyle.Fill, .ReadOnly = True, .AllowUserToAddRows = False, .RowHeadersVisible = False,
                                                        .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill}

    Public Sub New()
        Text = "RESUMO DE FALTAS"
        Size = New Drawing.Size(560, 360)
        StartPosition = FormStartPosition.CenterParent
        Controls.Add(DGResumo)
    End Sub

    Public Sub PopulateForm(Docente As Boolean, PK_Pessoal As Integer)
        ' Teachers are summarised over the school-year text and other staff over the session's
        ' civil year, and the same Docente flag picks Tempos or Horas as the third header below.
        Dim ano = If(Docente, UserHelper.AnoLectivoTexto, CStr(UserHelper.AnoCivilAtivoNaSessao))
        Dim mapa = New InovarServices.Pessoal.ImpressoesService().ImprimirMapa007020(PK_Pessoal, Docente, ano)
        DGResumo.Columns.Add("Falta", "Falta")
        DGResumo.Columns.Add("Dias", "Dias")
        DGResumo.Columns.Add("Parcial", If(Docente, "Tempos", "Horas"))
        ' One grid row per distinct Motivo in alphabetical order, skipping the "sem faltas" rows;
        ' motives B, A, A give rows A then B.
        For Each motivo In mapa.Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Motivo"))).Where(Function(m) m <> "sem faltas").Distinct.OrderBy(Function(m) m)
            ' Single quotes are doubled so the DataTable filter string stays valid for a motive
            ' that contains an apostrophe.
            Dim linhas = mapa.Select("Motivo = '" & Replace(motivo, "'", "''") & "'")
            ' Days are summed as Decimal so half days add exactly, 0.5 plus 1 giving 1.5.
            DGResumo.Rows.Add(motivo, linhas.Sum(Function(r) CDec(r("Dias"))), linhas.Sum(Function(r) CInt(r("T_Diurnos"))))
        Next
    End Sub

End Class
