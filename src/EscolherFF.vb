' A modal picker where the caller must first run PopulateForm, which stores the year and month and
' labels three radio options with codes fetched from services. Checking any option closes the form
' and raises PodeImprimir with the code that matches its label, or 0 for rbtTodas.
Imports Gizmox.WebGUI.Forms
Public Class EscolherFF
    Inherits InovarMais.Core.Web.FormBase

    ''' <summary>
    ''' Listeners get 0 for rbtTodas, otherwise the service-returned code for the stored year (and
    ''' month for rbtFF123).
    ''' </summary>
    Public Event PodeImprimir(FF As Integer)

    ''' <summary>
    ''' Zero until PopulateForm runs, and the handlers read these values.
    ''' </summary>
    Dim _Ano As Integer = 0
    Dim _Mes As Integer = 0

    Public Sub PopulateForm(Ano As Integer, Mes As Integer)
        Me.Cursor = Cursors.WaitCursor

        ' Unchecking fires CheckedChanged, but each handler acts only when Checked is True, so
        ' this reset raises nothing.
        rbtTodas.Checked = False
        rbtFF111.Checked = False
        rbtFF123.Checked = False
        rbtFF242.Checked = False

        _Ano = Ano
        _Mes = Mes

        rbtFF111.Text = "Só Fonte de Financiamento " & InovarServices.GLOBAL_.FFService.GetFF_111(Ano, "")
        rbtFF123.Text = "Só Fonte de Financiamento " & InovarServices.GLOBAL_.FFService.GetFF_123(Ano, Mes, "")
        rbtFF242.Text = "Só Fonte de Financiamento " & InovarServices.Pessoal.UtilVencimentosService.GetFF242(Ano)

        Me.Cursor = Cursors.Default

    End Sub

    Private Sub rbtTodas_CheckedChanged(sender As Object, e As EventArgs) Handles rbtTodas.CheckedChanged
        If rbtTodas.Checked = True Then
            Me.Dispose()
            Me.Close()

            RaiseEvent PodeImprimir(0)
        End If
    End Sub

    Private Sub rbtFF111_CheckedChanged(sender As Object, e As EventArgs) Handles rbtFF111.CheckedChanged
        If rbtFF111.Checked = True Then

            ' The code is fetched again with the same arguments as its label rather than parsed
            ' from the label text.
            Dim FF111 As Integer = InovarServices.GLOBAL_.FFService.GetFF_111(_Ano, "")

            Me.Dispose()
            Me.Close()

            RaiseEvent PodeImprimir(FF111)
        End If
    End Sub

    Private Sub rbtFF123_CheckedChanged(sender As Object, e As EventArgs) Handles rbtFF123.CheckedChanged
        If rbtFF123.Checked = True Then

            Dim FF123 As Integer = InovarServices.GLOBAL_.FFService.GetFF_123(_Ano, _Mes, "")

            Me.Dispose()
            Me.Close()

            RaiseEvent PodeImprimir(FF123)
        End If
    End Sub

    Private Sub rbtFF242_CheckedChanged(sender As Object, e As EventArgs) Handles rbtFF242.CheckedChanged
        If rbtFF242.Checked = True Then

            Dim FF242 As Integer = InovarServices.Pessoal.UtilVencimentosService.GetFF242(_Ano)

            Me.Dispose()
            Me.Close()

            RaiseEvent PodeImprimir(FF242)
        End If
    End Sub
End Class
