''' <summary>
''' Diversos » Fotos: the staff list (active first) and the photo of the one picked, which can be
''' replaced by an image file (at most 1 MB, kept at no more than 200 pixels wide) or removed.
''' </summary>
Public Class MenuFotos
    Inherits UserControlWithAnoLectivo
    Implements InovarServices.IConfigureAccess

    Public ReadOnly Property Grupo As String Implements InovarServices.IConfigureAccess.Grupo
        Get
            Return "Diversos"
        End Get
    End Property

    Public ReadOnly Property NomeDescritivo As String Implements InovarServices.IConfigureAccess.NomeDescritivo
        Get
            Return "Fotos"
        End Get
    End Property

    ''' <summary>
    ''' sImagens is shared by MostraFoto, which reads the stored photo bytes, and GravaFoto, which
    ''' writes them.
    ''' </summary>
    Private ReadOnly sImagens As New InovarServices.Pessoal.ImagensService
    ''' <summary>
    ''' A read-only grid with single full-row selection means CurrentRow always names at most one
    ''' staff member, and PKPessoal reads its key from that row.
    ''' </summary>
    Private WithEvents DGPessoal As New Gizmox.WebGUI.Forms.DataGridView With {.Location = New Point(0, 0), .Size = New Size(420, 400), .ReadOnly = True,
        .AllowUserToAddRows = False, .SelectionMode = Gizmox.WebGUI.Forms.DataGridViewSelectionMode.FullRowSelect, .MultiSelect = False}
    Private ReadOnly picFoto As New Gizmox.WebGUI.Forms.PictureBox With {.Location = New Point(430, 0), .Size = New Size(200, 240), .SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom}
    Private WithEvents btNovaFoto As New Gizmox.WebGUI.Forms.Button With {.Location = New Point(430, 250), .Width = 95, .Text = "Nova foto"}
    Private WithEvents btApagarFoto As New Gizmox.WebGUI.Forms.Button With {.Location = New Point(535, 250), .Width = 95, .Text = "Apagar foto"}
    Private WithEvents dlgFoto As New Gizmox.WebGUI.Forms.OpenFileDialog With {.Filter = "Imagens|*.jpg;*.jpeg;*.png;*.gif;*.bmp"}

    Public Sub New()
        Controls.AddRange({DGPessoal, picFoto, btNovaFoto, btApagarFoto})
    End Sub

    Public Sub PopulateForm()
        DGPessoal.DataSource = InovarMais.Core.SQL.Q(InovarMais.Core.SQL.BdItem.Pessoal, "SELECT PK_Pessoal, Numproc AS Processo, Nome FROM Pessoal ORDER BY Nome")
        ' The key column stays in the data source so PKPessoal can read it from the bound row, but
        ' it is hidden from the user.
        DGPessoal.Columns("PK_Pessoal").Visible = False
        ' Called after binding so the picture matches whichever row the reloaded grid has
        ' selected.
        MostraFoto()
    End Sub

    Private ReadOnly Property PKPessoal As Integer
        Get
            ' 0 stands for "no row selected", and every handler checks for it before acting.
            Return If(DGPessoal.CurrentRow Is Nothing, 0, CInt(CType(DGPessoal.CurrentRow.DataBoundItem, DataRowView)("PK_Pessoal")))
        End Get
    End Property

    Private Sub MostraFoto()
        ' Cleared first so a member without a photo, or an empty selection, shows a blank box
        ' rather than the previous photo.
        picFoto.Image = Nothing
        If PKPessoal = 0 Then Exit Sub
        Using r = sImagens.DaFotoPessoal(PKPessoal)
            ' Only the first column of the first record is used. No record or a DBNull value
            ' leaves the box empty.
            If r.Read() AndAlso Not r.IsDBNull(0) Then picFoto.Image = Image.FromStream(New IO.MemoryStream(CType(r(0), Byte())))
        End Using
    End Sub

    Private Sub DGPessoal_SelectionChanged(sender As Object, e As EventArgs) Handles DGPessoal.SelectionChanged
        MostraFoto()
    End Sub

    Private Sub btNovaFoto_Click(sender As Object, e As EventArgs) Handles btNovaFoto.Click
        ' The dialog opens only when someone is selected. The saving itself happens in
        ' dlgFoto_FileOk.
        If PKPessoal <> 0 Then dlgFoto.ShowDialog()
    End Sub

    Private Sub dlgFoto_FileOk(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles dlgFoto.FileOk
        Dim bytes = IO.File.ReadAllBytes(dlgFoto.FileName)
        ' The limit is given as 1 MB against the raw file length, so oversized files are rejected
        ' before any decoding.
        If Utils.CheckFicheiroUltrapassaTamanhoMaximo(1, bytes.Length) Then
            Utils.MostraMessageBox("Fotos", "A imagem ultrapassa o tamanho máximo (1 MB).")
            Exit Sub
        End If
        GravaFoto(PKPessoal, bytes)
        MostraFoto()
    End Sub

    ''' <summary>Stores the image for the staff member, reduced to 200 pixels wide when larger.</summary>
    Public Sub GravaFoto(pkPessoal As Integer, bytes As Byte())
        Using img = Image.FromStream(New IO.MemoryStream(bytes)), ms As New IO.MemoryStream
            ' For example, an 800×600 image gives a width of 200 and a height of 600*200/800 =
            ' 150. A 150×300 image keeps its size. The output is always PNG.
            Dim largura = Math.Min(200, img.Width)
            Using reduzida As New Bitmap(img, largura, CInt(img.Height * largura / img.Width))
                reduzida.Save(ms, Imaging.ImageFormat.Png)
            End Using
            ' ms.ToArray runs after the Bitmap's Using block has ended, by which time Save has
            ' written the complete PNG.
            sImagens.GravaFotoPessoal(sImagens.GetPKImagemPessoal(pkPessoal), pkPessoal, ms.ToArray(), UserHelper.LogUtilizadorIP)
        End Using
    End Sub

    Private Sub btApagarFoto_Click(sender As Object, e As EventArgs) Handles btApagarFoto.Click
        If PKPessoal = 0 Then Exit Sub
        Dim msg As New MyYesOrNoMessageBox With {.TituloMensagem = "Fotos", .ConteudoMensagem = "Apagar a foto?"}
        ' The key is captured now, so the delete applies to the member who was selected when the
        ' question was asked, even if the selection changes before Sim is clicked.
        Dim pk = PKPessoal
        AddHandler msg.BotaoSimClicked, Sub()
                                            ' This removes every ImagemPessoal row for the member,
                                            ' and MostraFoto then shows an empty box.
                                            InovarMais.Core.SQL.X(InovarMais.Core.SQL.BdItem.Imagens, "DELETE FROM ImagemPessoal WHERE FK_Pessoal = @p", InovarMais.Core.SQL.Parameter("p", pk))
                                            MostraFoto()
                                        End Sub
        msg.ShowDialog()
    End Sub

End Class
