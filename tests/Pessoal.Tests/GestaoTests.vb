Imports InovarMais.Core
Imports InovarDal.DALPESSOAL
Imports InovarServices.GLOBAL_
Imports InovarServices.Pessoal

''' <summary>The Gestão and Diversos menus' jobs, through the services their screens call.</summary>
Public Class GestaoTests

    ''' <summary>
    ''' DadosEscola: the postal code found from its first part, the IBAN and SWIFT derived from the
    ''' NIB, saved with the school and read back after reopening as PopulateForm reads them.
    ''' </summary>
    <Fact>
    Public Sub DadosEscola_GravaERecarregaEscola()
        SQL.X(SQL.BdItem.Misi, "DELETE FROM T_Codigos_Postais WHERE Codigo = '9999'")
        SQL.X(SQL.BdItem.Misi, "INSERT INTO T_Codigos_Postais (Codigo, CP3, Localidade) VALUES ('9999', '001', 'Vila Teste'), ('9999', '002', 'Aldeia Teste')")
        Dim sUtil As New UtilService, sBancos As New BancosService

        ' txt1ParteCodigoPostalEscola_EnterKeyDown, then btnGuardar_Click with both parts
        Dim cp = sUtil.ValidaCodigoPostal("9999", "", "")
        Assert.Equal({"9999", "001", "Vila Teste"}, cp.Skip(1).ToArray())
        Dim cp2 = sUtil.ValidaCodigoPostal("9999", "002", "Aldeia Teste")
        Assert.Equal(0, sUtil.ValidaCodigoPostal("9999", "003", "").Count)

        Dim escola As New Escola()
        escola.NomeEscola = "Escola de teste"
        escola.Nc = "123456789"
        escola.Nib = Replace("0035-0123-00000000000-00", "-", "")
        escola.Iban = sBancos.GetIBAN("0035.0123.00000000000.00")
        escola.Swift_Bic = sBancos.GetSwift("0035.0123.00000000000.00")
        escola.Id_Codigo_Postal = CInt(cp2(0))
        escola.Save("admin@escola.example")
        Try
            Dim lida As New Escola(escola.GetColumnValue(Of Integer)("PK_Escola"))
            Assert.False(lida.IsNew)
            Assert.Equal("123456789", lida.Nc)
            Assert.Equal("CGDIPTPL", lida.Swift_Bic)
            Assert.StartsWith("PT", lida.Iban)
            Dim cpLido = sUtil.DaDadosCodigoPostal(sUtil.TryGetValue(lida.Id_Codigo_Postal, 0))
            Assert.Equal("002", cpLido.CP3)
            Assert.Equal("Aldeia Teste", cpLido.Localidade)
        Finally
            Escola.Delete(escola.GetColumnValue(Of Integer)("PK_Escola"))
            SQL.X(SQL.BdItem.Misi, "DELETE FROM T_Codigos_Postais WHERE Codigo = '9999'")
        End Try
    End Sub

    ''' <summary>btnGuardar_Click refuses a NIF whose check digit is wrong, and a non-numeric one (passed as 0).</summary>
    <Fact>
    Public Sub ValidaNIF_DigitoDeControlo()
        Assert.True(UtilService.ValidaNIF(123456789))
        Assert.True(UtilService.ValidaNIF(501442600))
        Assert.False(UtilService.ValidaNIF(123456780))
        Assert.False(UtilService.ValidaNIF(0))
        Assert.False(UtilService.ValidaNIF(12345678))
    End Sub

    ''' <summary>txtNIBEscola_EnterKeyDown: the IBAN check digits of a NIB, the SWIFT from a NIB or an IBAN, nothing for a short or unknown one.</summary>
    <Fact>
    Public Sub Bancos_IBANeSWIFTdoNIB()
        Dim s As New BancosService
        Assert.Equal("PT50000201231234567890154", s.GetIBAN("0002.0123.12345678901.54"))
        Assert.Equal("", s.GetIBAN("0002012312345678901"))
        Assert.Equal("BCOMPTPL", s.GetSwift("PT50 0033 0000 00000000000 00"))
        Assert.Equal("", s.GetSwift("9998000000000000000000"))
    End Sub

End Class
