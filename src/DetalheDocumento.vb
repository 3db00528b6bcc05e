Imports System.IO

''' <summary>
''' One document in a list: number, title, issuer and date, a link that opens its file (handed to
''' the downloads folder the settings name, PastaDownloads) and, in administrator mode, for a public document a
''' link that edits it (frmAdicionarDocumento) and a button that deletes it (raising DeleteDocumentPublico; the
''' control then leaves the list).
''' </summary>
Public Class DetalheDocumento
    Inherits InovarMais.Core.Web.UserControlBase

    ''' <summary>
    ''' Raised only after the user answers yes in btApagar_Click. It always carries the public
    ''' document, never a private one.
    ''' </summary>
    Public Event DeleteDocumentPublico(ByVal doc As Documento)

    Private _Documento As Documento
    ''' <summary>
    ''' lnkAbrir_Click uses _Documento when it is set and falls back to this field otherwise.
    ''' </summary>
    Private _DocumentoPrivado As DocumentoPrivado
    ''' <summary>
    ''' AutoSize is off and the height is fixed at 34 to fit the two lines the setters build. The
    ''' width is set in OnResize.
    ''' </summary>
    Private WithEvents lblDocumento As New Gizmox.WebGUI.Forms.Label With {.Location = New Point(3, 3), .AutoSize = False, .Height = 34}
    Private WithEvents lnkAbrir As New Gizmox.WebGUI.Forms.LinkLabel With {.Text = "Abrir", .Width = 50, .Height = 17}
    Private WithEvents btApagar As New Gizmox.WebGUI.Forms.Button With {.Text = "Apagar", .Width = 60, .Visible = False}
    Private WithEvents lnkEditar As New Gizmox.WebGUI.Forms.LinkLabel With {.Text = "Editar", .Width = 50, .Height = 17, .Visible = False}

    Public Sub New()
        Height = 40
        Controls.AddRange({lblDocumento, lnkAbrir, btApagar, lnkEditar})
    End Sub

    ''' <summary>
    ''' Assigning this also rebuilds the label, which is why the edit callback in lnkEditar_Click
    ''' reassigns it to show the saved changes.
    ''' </summary>
    Public WriteOnly Property DocumentoCorrente As Documento
        Set(value As Documento)
            _Documento = value
            lblDocumento.Text = "Nº " & value.Numero & " - " & value.Titulo & vbCrLf & value.Emissor & " - " & value.DataSubmissao.ToShortDateString()
            lnkAbrir.Visible = Trim(value.Url) <> ""
        End Set
    End Property

    Public WriteOnly Property DocumentoPrivadoCorrente As DocumentoPrivado
        Set(value As DocumentoPrivado)
            _DocumentoPrivado = value
            ' Private documents show no number, so the label starts with the title.
            lblDocumento.Text = value.Titulo & vbCrLf & value.Emissor & " - " & value.DataSubmissao.ToShortDateString()
            lnkAbrir.Visible = Trim(value.Url) <> ""
        End Set
    End Property

    ''' <summary>Shows the delete button; only public documents can be deleted here.</summary>
    Public WriteOnly Property AdministratorMode As Boolean
        Set(value As Boolean)
            ' _Documento is checked here, so AdministratorMode must be set after
            ' DocumentoCorrente; set before it, the buttons stay hidden.
            btApagar.Visible = value AndAlso _Documento IsNot Nothing
            lnkEditar.Visible = btApagar.Visible
        End Set
    End Property

    Protected Overrides Sub OnResize(e As EventArgs)
        MyBase.OnResize(e)
        ' 130 pixels on the right are kept for the links and the button. Math.Max keeps the label
        ' at least 50 wide, so a width of 150 gives 50 rather than 20.
        lblDocumento.Width = Math.Max(50, Width - 130)
        lnkAbrir.Location = New Point(Width - 120, 3)
        btApagar.Location = New Point(Width - 65, 3)
        lnkEditar.Location = New Point(Width - 120, 20)
    End Sub

    Private Sub lnkAbrir_Click(sender As Object, e As EventArgs) Handles lnkAbrir.Click
        Dim url = If(_Documento IsNot Nothing, _Documento.Url, _DocumentoPrivado.Url)
        ' Leading slashes are trimmed because Path.Combine returns a rooted second part on its
        ' own. For example, "/docs/a.pdf" becomes "docs/a.pdf" under the physical web path.
        Dim origem = Path.Combine(Utils.GetPhysicalWebPath(Me), url.TrimStart("/"c))
        If Not File.Exists(origem) Then
            Utils.MostraMessageBox("Documentos", "O ficheiro do documento não existe.")
            Exit Sub
        End If
        ' A missing setting falls back to "downloads". A relative folder is resolved under the
        ' physical web path; an absolute one is used as it is.
        Dim pasta = If(Configuration.ConfigurationManager.AppSettings("PastaDownloads"), "downloads")
        If Not Path.IsPathRooted(pasta) Then pasta = Path.Combine(Utils.GetPhysicalWebPath(Me), pasta)
        Directory.CreateDirectory(pasta)
        ' Only the file name is kept and overwrite is True, so an existing file of the same name
        ' in the folder is replaced.
        File.Copy(origem, Path.Combine(pasta, Path.GetFileName(origem)), True)
    End Sub

    Private Sub lnkEditar_Click(sender As Object, e As EventArgs) Handles lnkEditar.Click
        Dim f As New frmAdicionarDocumento With {.Doc = _Documento}
        AddHandler f.DocumentoGravado, Sub(janela, doc) DocumentoCorrente = doc
        f.PopulateForm()
        f.ShowDialog()
    End Sub

    Private Sub btApagar_Click(sender As Object, e As EventArgs) Handles btApagar.Click
        Dim msg As New MyYesOrNoMessageBox With {.TituloMensagem = "Documentos", .ConteudoMensagem = "Apagar o documento '" & _Documento.Titulo & "'?"}
        ' Both steps run only on the yes button. The event is raised before the control leaves its
        ' parent.
        AddHandler msg.BotaoSimClicked, Sub()
                                            RaiseEvent DeleteDocumentPublico(_Documento)
                                            If Parent IsNot Nothing Then Parent.Controls.Remove(Me)
                                        End Sub
        msg.ShowDialog()
    End Sub

End Class
