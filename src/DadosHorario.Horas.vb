' Loads a staff member's weekly hour figures into this control's boxes, keeps the support-hours
' and teaching-hours totals in step as boxes lose focus, and builds a new
' DTODadosFuncActivProfissional from the boxes on save. PopulateForm keeps the DTO it receives in
' _dto. SaveDadosHorario later copies the criminal-record fields from that stored DTO unchanged,
' so loading must happen before saving. The two totals methods read the five level boxes and write
' the sum into a total box. SaveDadosHorario then reads the teaching total back from its box
' instead of adding the levels again.
Imports InovarServices
Imports InovarServices.DALDTOs

Partial Public Class DadosHorario
    Inherits UserControlWithAnoLectivo

    ''' <summary>
    ''' Fills the form from dto. When Docente is True, both totals are recomputed right after their
    ''' level boxes are filled. Calling it again on the same control replaces the stored DTO and
    ''' overwrites every box it touches.
    ''' </summary>
    Public Sub PopulateForm(dto As DTODadosFuncActivProfissional, Docente As Boolean)

        ' Kept so that SaveDadosHorario can pass on the criminal-record fields and the attachment
        ' key, which this control never shows or edits.
        _dto = dto

        ' Validators are attached on every call, before any text is loaded, so each box has one
        ' from the first record onwards.
        TxtApoioPre.Validator = PositiveInteger()
        TxtApoio1Ciclo.Validator = PositiveInteger()
        TxtApoio2Ciclo.Validator = PositiveInteger()
        TxtApoio3Ciclo.Validator = PositiveInteger()
        TxtApoioEnsinoSecundario.Validator = PositiveInteger()

        TxtHorasLectivasPre.Validator = PositiveInteger()
        TxtHorasLectivas1Ciclo.Validator = PositiveInteger()
        TxtHorasLectivas2Ciclo.Validator = PositiveInteger()
        TxtHorasLectivas3Ciclo.Validator = PositiveInteger()
        TxtHorasLectivasEnsinoSecundario.Validator = PositiveInteger()

        TxtHorasNaoLectivas.Validator = PositiveInteger()
        txtHorarioDoCiclo.Validator = PositiveInteger()
        txtHorasAEC.Validator = PositiveInteger()
        txtHorasCoadjuvacao.Validator = PositiveInteger()
        txtHorasCEF.Validator = PositiveInteger()
        txtHorasEFA.Validator = PositiveInteger()
        txtHorasProfissional.Validator = PositiveInteger()
        txtHorasVocacional.Validator = PositiveInteger()
        txtHorasCQEP.Validator = PositiveInteger()
        txtHorasPIEF.Validator = PositiveInteger()

        ' For non-teaching staff the hour boxes are cleared, so no text from a previous record
        ' remains. The schedule note below is loaded in both cases.
        If(Docente) Then
            ' The DTO's numeric values are converted implicitly into the Text properties.
            TxtApoioPre.Text = dto.ApoioPre
            TxtApoio1Ciclo.Text = dto.Apoio1Ciclo
            TxtApoio2Ciclo.Text = dto.Apoio2Ciclo
            TxtApoio3Ciclo.Text = dto.Apoio3Ciclo
            TxtApoioEnsinoSecundario.Text = dto.ApoioSec

            ' Recomputed here because the total box is only otherwise refreshed by LostFocus
            ' handlers. Without this call it would keep the previous record's total.
            DaTotaisHorasApoio()

            TxtHorasLectivasPre.Text = dto.HorasPre
            TxtHorasLectivas1Ciclo.Text = dto.Horas1Ciclo
            TxtHorasLectivas2Ciclo.Text = dto.Horas2Ciclo
            TxtHorasLectivas3Ciclo.Text = dto.Horas3Ciclo
            TxtHorasLectivasEnsinoSecundario.Text = dto.HorasSec

            ' Same reasoning as for the support total. SaveDadosHorario later reads this box, so a
            ' stale value here would be saved.
            DaTotaisHorasLectivas()

            TxtHorasNaoLectivas.Text = dto.HorasNLectivas
            txtHorarioDoCiclo.Text = dto._HorarioDoCiclo
            txtHorasAEC.Text = dto._HorasAEC
            txtHorasCoadjuvacao.Text = dto._HorasCoadjuvacao
            txtHorasCEF.Text = dto._HorasCEF
            txtHorasEFA.Text = dto._HorasEFA
            txtHorasProfissional.Text = dto._HorasProfissional
            txtHorasVocacional.Text = dto._HorasVocacional
            txtHorasCQEP.Text = dto._HorasCQEP
            txtHorasPIEF.Text = dto._HorasPIEF
        Else
            TxtApoioPre.Text = ""
            TxtApoio1Ciclo.Text = ""
            TxtApoio2Ciclo.Text = ""
            TxtApoio3Ciclo.Text = ""
            TxtApoioEnsinoSecundario.Text = ""
            ' The two total boxes are cleared as well because this branch calls neither totals
            ' method. For non-teaching staff SaveDadosHorario then reads every box as blank and
            ' sends 0 for each figure.
            TxtApoioTotal.Text = ""
            TxtHorasLectivasPre.Text = ""
            TxtHorasLectivas1Ciclo.Text = ""
            TxtHorasLectivas2Ciclo.Text = ""
            TxtHorasLectivas3Ciclo.Text = ""
            TxtHorasLectivasEnsinoSecundario.Text = ""
            TxtHorasLectivasTotal.Text = ""
            TxtHorasNaoLectivas.Text = ""
            txtHorarioDoCiclo.Text = ""
            txtHorasAEC.Text = ""
            txtHorasCoadjuvacao.Text = ""
            txtHorasCEF.Text = ""
            txtHorasEFA.Text = ""
            txtHorasProfissional.Text = ""
            txtHorasVocacional.Text = ""
            txtHorasCQEP.Text = ""
            txtHorasPIEF.Text = ""
        End If

        txtObservacoes.Text = dto._ObservacaoDoHorario
    End Sub

    ''' <summary>
    ''' Sums the five support-hours boxes into TxtApoioTotal. Any box whose text IsNumeric rejects,
    ''' such as a blank or a word, counts as 0, so the total never fails on bad input. For example,
    ''' "4", "", "abc", "2.5" and "3" give 4 + 0 + 0 + 2 + 3 = 9, since CInt rounds half to even.
    ''' </summary>
    Private Sub DaTotaisHorasApoio()
        Dim iApoioPre As Integer = 0
        Dim iApoio1Ciclo As Integer = 0
        Dim iApoio2Ciclo As Integer = 0
        Dim iApoio3Ciclo As Integer = 0
        Dim iApoioSecundario As Integer = 0

        If(IsNumeric(TxtApoioPre.Text)) Then
            iApoioPre = CInt(TxtApoioPre.Text)
        End If

        If(IsNumeric(TxtApoio1Ciclo.Text)) Then
            iApoio1Ciclo = CInt(TxtApoio1Ciclo.Text)
        End If

        If(IsNumeric(TxtApoio2Ciclo.Text)) Then
            iApoio2Ciclo = CInt(TxtApoio2Ciclo.Text)
        End If

        If(IsNumeric(TxtApoio3Ciclo.Text)) Then
            iApoio3Ciclo = CInt(TxtApoio3Ciclo.Text)
        End If

        If (IsNumeric(TxtApoioEnsinoSecundario.Text)) Then
            iApoioSecundario = CInt(TxtApoioEnsinoSecundario.Text)
        End If

        ' The Integer sum is converted implicitly to text. Five Integer values large enough to
        ' exceed Integer range would overflow here.
        TxtApoioTotal.Text = iApoioPre + iApoio1Ciclo + iApoio2Ciclo + iApoio3Ciclo + iApoioSecundario
    End Sub

    ''' <summary>
    ''' Works like DaTotaisHorasApoio, over the five teaching-hours boxes. Blank or non-numeric text
    ''' counts as 0, and decimals are rounded by CInt, so "3.5" counts as 4.
    ''' </summary>
    Private Sub DaTotaisHorasLectivas()
        Dim iHorasLectivasPre As Integer = 0
        Dim iHorasLectivas1Ciclo As Integer = 0
        Dim iHorasLectivas2Ciclo As Integer = 0
        Dim iHorasLectivas3Ciclo As Integer = 0
        Dim iHorasLectivasEnsinoSecundario As Integer = 0

        If (IsNumeric(TxtHorasLectivasPre.Text)) Then
            iHorasLectivasPre = CInt(TxtHorasLectivasPre.Text)
        End If

        If (IsNumeric(TxtHorasLectivas1Ciclo.Text)) Then
            iHorasLectivas1Ciclo = CInt(TxtHorasLectivas1Ciclo.Text)
        End If

        If (IsNumeric(TxtHorasLectivas2Ciclo.Text)) Then
            iHorasLectivas2Ciclo = CInt(TxtHorasLectivas2Ciclo.Text)
        End If

        If (IsNumeric(TxtHorasLectivas3Ciclo.Text)) Then
            iHorasLectivas3Ciclo = CInt(TxtHorasLectivas3Ciclo.Text)
        End If

        If (IsNumeric(TxtHorasLectivasEnsinoSecundario.Text)) Then
            iHorasLectivasEnsinoSecundario = CInt(TxtHorasLectivasEnsinoSecundario.Text)
        End If

        ' This box is the only place the teaching total is kept. SaveDadosHorario takes the saved
        ' total from it, so the saved value is whatever this method last wrote.
        TxtHorasLectivasTotal.Text = iHorasLectivasPre + iHorasLectivas1Ciclo + iHorasLectivas2Ciclo + iHorasLectivas3Ciclo + iHorasLectivasEnsinoSecundario
    End Sub

    ''' <summary>
    ''' Each support box recomputes the whole support total when it loses focus. Typing alone does
    ''' not change the total until focus moves away.
    ''' </summary>
    Private Sub txtApoioPre_LostFocus(sender As Object, e As EventArgs) Handles TxtApoioPre.LostFocus
        DaTotaisHorasApoio()
    End Sub

    ''' <summary>
    ''' This handler also listens to txtHorarioDoCiclo, so leaving that box recomputes the support
    ''' total even though its value is not part of the sum.
    ''' </summary>
    Private Sub txtApoio1Ciclo_LostFocus(sender As Object, e As EventArgs) Handles TxtApoio1Ciclo.LostFocus, txtHorarioDoCiclo.LostFocus
        DaTotaisHorasApoio()
    End Sub

    Private Sub txtApoio2Ciclo_LostFocus(sender As Object, e As EventArgs) Handles TxtApoio2Ciclo.LostFocus
        DaTotaisHorasApoio()
    End Sub

    Private Sub txtApoio3Ciclo_LostFocus(sender As Object, e As EventArgs) Handles TxtApoio3Ciclo.LostFocus
        DaTotaisHorasApoio()
    End Sub

    Private Sub TxtApoioEnsinoSecundario_LostFocus(sender As Object, e As EventArgs) Handles TxtApoioEnsinoSecundario.LostFocus
        DaTotaisHorasApoio()
    End Sub

    ''' <summary>
    ''' Each teaching-hours box recomputes the teaching total when it loses focus, which keeps the
    ''' box read at save time current after edits.
    ''' </summary>
    Private Sub TxtHorasLectivasPre_LostFocus(sender As Object, e As EventArgs) Handles TxtHorasLectivasPre.LostFocus
        DaTotaisHorasLectivas()
    End Sub

    Private Sub TxtHorasLectivas1Ciclo_LostFocus(sender As Object, e As EventArgs) Handles TxtHorasLectivas1Ciclo.LostFocus
        DaTotaisHorasLectivas()
    End Sub

    Private Sub TxtHorasLectivas2Ciclo_LostFocus(sender As Object, e As EventArgs) Handles TxtHorasLectivas2Ciclo.LostFocus
        DaTotaisHorasLectivas()
    End Sub

    Private Sub TxtHorasLectivas3Ciclo_LostFocus(sender As Object, e As EventArgs) Handles TxtHorasLectivas3Ciclo.LostFocus
        DaTotaisHorasLectivas()
    End Sub

    Private Sub TxtHorasLectivasEnsinoSecundario_LostFocus(sender As Object, e As EventArgs) Handles TxtHorasLectivasEnsinoSecundario.LostFocus
        DaTotaisHorasLectivas()
    End Sub

    ''' <summary>
    ''' Builds a new DTO from the boxes. Each box that is blank or only spaces gives 0. Non-blank
    ''' text goes through CInt without the IsNumeric guard the totals methods use, so text CInt
    ''' cannot convert raises an exception here instead of counting as 0.
    ''' </summary>
    Public Function SaveDadosHorario() As DTODadosFuncActivProfissional
        Dim iApoioPre As Integer = 0
        Dim iApoio1Ciclo As Integer = 0
        Dim iApoio2Ciclo As Integer = 0
        Dim iApoio3Ciclo As Integer = 0
        Dim iApoioEnsinoSecundario As Integer = 0
        Dim iHorasLectivasPre As Integer = 0
        Dim iHorasLectivas1Ciclo As Integer = 0
        Dim iHorasLectivas2Ciclo As Integer = 0
        Dim iHorasLectivas3Ciclo As Integer = 0
        Dim iHorasLectivasEnsinoSecundario As Integer = 0
        Dim iHorasNaoLectivas As Integer = 0
        Dim iHorasLectivasTotal As Integer = 0
        Dim iHorarioDoCiclo As Integer = 0
        Dim iHorasAEC As Integer = 0
        Dim iHorasCoadjuvacao As Integer = 0
        Dim iHorasCEF As Integer = 0
        Dim iHorasEFA As Integer = 0
        Dim iHorasProfissional As Integer = 0
        Dim iHorasVocacional As Integer = 0
        Dim iHorasCQEP As Integer = 0
        Dim iHorasPIEF As Integer = 0

        If (Trim(TxtApoioPre.Text) <> "") Then
            iApoioPre = CInt(TxtApoioPre.Text)
        End If
        If (Trim(TxtApoio1Ciclo.Text) <> "") Then
            iApoio1Ciclo = CInt(TxtApoio1Ciclo.Text)
        End If
        If (Trim(TxtApoio2Ciclo.Text) <> "") Then
            iApoio2Ciclo = CInt(TxtApoio2Ciclo.Text)
        End If
        If (Trim(TxtApoio3Ciclo.Text) <> "") Then
            iApoio3Ciclo = CInt(TxtApoio3Ciclo.Text)
        End If
        If (Trim(TxtApoioEnsinoSecundario.Text) <> "") Then
            iApoioEnsinoSecundario = CInt(TxtApoioEnsinoSecundario.Text)
        End If
        If (Trim(TxtHorasLectivasPre.Text) <> "") Then
            iHorasLectivasPre = CInt(TxtHorasLectivasPre.Text)
        End If
        If (Trim(TxtHorasLectivas1Ciclo.Text) <> "") Then
            iHorasLectivas1Ciclo = CInt(TxtHorasLectivas1Ciclo.Text)
        End If
        If (Trim(TxtHorasLectivas2Ciclo.Text) <> "") Then
            iHorasLectivas2Ciclo = CInt(TxtHorasLectivas2Ciclo.Text)
        End If
        If (Trim(TxtHorasLectivas3Ciclo.Text) <> "") Then
            iHorasLectivas3Ciclo = CInt(TxtHorasLectivas3Ciclo.Text)
        End If
        If (Trim(TxtHorasLectivasEnsinoSecundario.Text) <> "") Then
            iHorasLectivasEnsinoSecundario = CInt(TxtHorasLectivasEnsinoSecundario.Text)
        End If
        If (Trim(TxtHorasNaoLectivas.Text) <> "") Then
            iHorasNaoLectivas = CInt(TxtHorasNaoLectivas.Text)
        End If
        ' The total is read back from its box instead of adding the five levels again. It matches
        ' them only if DaTotaisHorasLectivas ran after the last edit.
        If (Trim(TxtHorasLectivasTotal.Text) <> "") Then
            iHorasLectivasTotal = CInt(TxtHorasLectivasTotal.Text)
        End If

        ' Horas Docente
        If (Trim(txtHorarioDoCiclo.Text) <> "") Then
            ' Whitespace around a number is accepted: CInt(" 7 ") gives 7. The Trim check only
            ' decides between parsing and leaving 0.
            iHorarioDoCiclo = CInt(txtHorarioDoCiclo.Text)
        End If

        If (Trim(txtHorasAEC.Text) <> "") Then
            iHorasAEC = CInt(txtHorasAEC.Text)
        End If

        If (Trim(txtHorasCoadjuvacao.Text) <> "") Then
            iHorasCoadjuvacao = CInt(txtHorasCoadjuvacao.Text)
        End If

        If (Trim(txtHorasCEF.Text) <> "") Then
            iHorasCEF = CInt(txtHorasCEF.Text)
        End If

        ' Horas Funcionario Tecnico
        If (Trim(txtHorasCoadjuvacao.Text) <> "") Then
            iHorasCoadjuvacao = CInt(txtHorasCoadjuvacao.Text)
        End If

        If (Trim(txtHorasCEF.Text) <> "") Then
            iHorasCEF = CInt(txtHorasCEF.Text)
        End If

        If (Trim(txtHorasEFA.Text) <> "") Then
            iHorasEFA = CInt(txtHorasEFA.Text)
        End If

        If (Trim(txtHorasProfissional.Text) <> "") Then
            iHorasProfissional = CInt(txtHorasProfissional.Text)
        End If

        If (Trim(txtHorasVocacional.Text) <> "") Then
            iHorasVocacional = CInt(txtHorasVocacional.Text)
        End If

        If (Trim(txtHorasCQEP.Text) <> "") Then
            iHorasCQEP = CInt(txtHorasCQEP.Text)
        End If

        If (Trim(txtHorasPIEF.Text) <> "") Then
            iHorasPIEF = CInt(txtHorasPIEF.Text)
        End If

        ' The arguments are positional, so their order must match the constructor's parameter
        ' order exactly. The criminal-record description, dates and attachment key come from _dto.
        ' If PopulateForm has not stored a DTO, these member reads fail because _dto is Nothing.
        ' The notes text is passed through as typed, without parsing.
        Return New DTODadosFuncActivProfissional(iApoioPre, iApoio1Ciclo, iApoio2Ciclo, iApoio3Ciclo, iApoioEnsinoSecundario,
                                                 iHorasLectivasPre, iHorasLectivas1Ciclo, iHorasLectivas2Ciclo, iHorasLectivas3Ciclo, iHorasLectivasEnsinoSecundario,
                                                 iHorasNaoLectivas, iHorasLectivasTotal, iHorarioDoCiclo, iHorasAEC, iHorasCoadjuvacao, iHorasCEF, iHorasEFA,
                                                 iHorasProfissional, iHorasVocacional, iHorasCQEP, iHorasPIEF, _dto._RegCriminalDescricao, _dto._RegCriminalDataEmissao, _dto._RegCriminalDataValidade, _dto._FKAnexoRegistoCriminal, txtObservacoes.Text)
    End Function
End Class
