' Small dialog that shows a situation description for editing. On Guardar it closes and reports
' the typed text through GravouSituacao. Callers set descrSituacao before calling PopulateForm.
Imports System.ComponentModel
Imports Gizmox.WebGUI.Forms

Partial Public Class JDescricaoSituacao
  Inherits InovarMais.Core.Web.FormBase


  Public Event GravouSituacao(ByVal Situacao As String)

#Region "Propriedades"
  Private _descrSituacao As String
  <Browsable(False)> _
  Public Property descrSituacao() As String
    Get
      Return _descrSituacao
    End Get
    Set(ByVal Value As String)
      _descrSituacao = Value
    End Set
  End Property
#End Region

#Region "PopulateForm"
  Public Sub PopulateForm()
    Me.txtSituacao.Text = descrSituacao
  End Sub
#End Region

  Sub New()

    ' This call is required by the Windows Form Designer.
    InitializeComponent()

    ' Add any initialization after the InitializeComponent() call.

  End Sub
  Private Sub bntGuardar_Click(ByVal sender As Object, ByVal e As EventArgs) Handles bntGuardar.Click

    Me.Close()
    Me.Dispose()

    ' Raised after Close and Dispose, carrying the text box's current text.
    RaiseEvent GravouSituacao(Me.txtSituacao.Text)

  End Sub
End Class
