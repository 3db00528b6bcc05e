''' <summary>
''' Date-entry dialog that hands a date string to EscolheuData subscribers and then closes. Callers
''' set ValorData and TextoMensagem before calling PopulateForm, which fills txtData and shows that
''' date on the calendar, or today's date when it is empty. OK raises the typed text after
''' validation, picking a calendar day raises its short date, and clicking Panel1 raises an empty
''' string.
''' </summary>
Public Class frmInsereData
    Inherits InovarMais.Core.Web.FormBase

    Public ValorData As String
    Public TextoMensagem As String

    Public Event EscolheuData(ByVal DataEscolhida As String)

    Public Sub PopulateForm()
        txtData.Text = ValorData
       
        txtData.Focus()

        If ValorData <> "" Then
            MonthCalendar1.Value = Utils.CDateMinha(ValorData).Date
        Else
            MonthCalendar1.Value = Date.Now.Date
        End If

    End Sub

    Private Sub Panel1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel1.Click
        RaiseEvent EscolheuData("")
        Me.Close()
    End Sub

    Private Sub cmdOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOK.Click

        'Verica se existe data preenchida
        If txtData.Text = "  -  -" Or txtData.Text = "  -  -    " Or Trim(txtData.Text) = "" Then
            ValorData = ""
        Else
            ' If validation fails, the dialog stays open with focus back on the field and no event
            ' is raised.
            If Not Utils.ValidaDatasCaixas(TextoMensagem, txtData, True) Then
                txtData.Focus()
                Exit Sub
            Else
                ValorData = txtData.Text
            End If
        End If

        RaiseEvent EscolheuData(ValorData)
        Me.Close()
    End Sub

    Private Sub MonthCalendar1_DateChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MonthCalendar1.DateChanged
        ValorData = MonthCalendar1.Value.ToShortDateString
        RaiseEvent EscolheuData(ValorData)
        Me.Close()
    End Sub

End Class
