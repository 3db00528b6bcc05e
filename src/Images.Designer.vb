Imports System.ComponentModel

Friend Enum MyResourcesIcons
    <Description("printer.png")> printer
    <Description("delete.png")> delete
    <Description("calendario.png")> calendario
    <Description("information.png")> information
    <Description("from.png")> from
    <Description("to.png")> [to]

    <Description("save-icon.png")> saveicon
    <Description("save-icon-red.png")> saveiconRed
    <Description("savemini.png")> savemini
    <Description("guardarPequenoAnimado.gif")> GuardarPequenoAnimado
    <Description("guardarGrandeInativo.png")> GuardarGrandeInativo
    <Description("guardarGrandeAnimado.gif")> GuardarGrandeAnimado
    <Description("add.png")> [add]

    <Description("arrowdown.gif")> arrowdown
    <Description("arrowside.gif")> arrowside
    <Description("gray-check-ok-icon.png")> grayOk
    <Description("ok.ico")> grayOkVerde
    <Description("reload-icon.png")> reloadIcon
    <Description("setaParaBaixo.png")> setaParaBaixo
    <Description("setaParaCima.png")> setaParaCima
    <Description("info-icon.png")> infoIcon

    <Description("bt_entrar2.png")> BTentrarLogin
    <Description("zip-512.jpg")> Zip
    <Description("bt_add_image.png")> AdicionarImagem

    <Description("dashboard.png")> Dashboard
    <Description("edit.png")> edit
    <Description("configuracoes.png")> configuracoes
    <Description("Excel-icon32.png")> excel

    <Description("left.png")> left
    <Description("right.png")> right

    <Description("email_go.png")> emailGo
    <Description("email_open.png")> emailopen
    <Description("sair.png")> Sair
    <Description("Visualizar_2.jpg")> OlhoVisualizar

    <Description("pesquisar.png")> Pesquisar
    <Description("lapis.png")> lapis

    <Description("GuardarPequenoCor.png")> GuardarPequenoCor
    <Description("bt_limpar.png")> LimparInformacao

    <Description("configurar.png")> Configurar


    <Description("btndetalhes.png")> Detalhes
    <Description("lista.png")> OpFile

    <Description("doccheck1.png")> DocCheck1
    <Description("historico.png")> Historico

    <Description("notas1.png")> listaNotasIcon
End Enum

Friend Enum MyResourcesImages
    <Description("ajax-loader.gif")> ajax_loader
    <Description("BlueGreen.jpg")> BlueGreen
    <Description("GestaoPessoal.png")> AberturaPessoal
    <Description("sem_foto.jpg")> sem_foto
    <Description("sem_foto_.jpg")> sem_foto2
    <Description("tit_inovar_pessoal.png")> LogoHeader
    <Description("tit_pessoal.png")> TituloAPP
    <Description("logo_inovar.png")> LogoInovar
    <Description("img_pessoal.png")> ImagemLogin
    <Description("foto_user.png")> FotoUser
    <Description("txtLoginBack.png")> TxtLoginBack
    <Description("txtSenhaBack.png")> TxtSenhaBack

    <Description("CC.png")> cc
End Enum
