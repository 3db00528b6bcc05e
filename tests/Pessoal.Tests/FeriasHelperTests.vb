''' <summary>
''' Checks the vacation-balance text helpers on minute counts read as 420-minute days: 3570 is 8.5
''' days, 210 is half a day, and 990 leaves 150 minutes, shown as 2 hours and a half.
''' </summary>
Public Class FeriasHelperTests
    <Fact>
    Public Sub FormataDiasHoras_DiasDeSeteHorasEMeioDia()
        Assert.Equal("8 dias e meio", FeriasHelper.FormataDiasHoras(3570))
        Assert.Equal("8 dias e 5 horas", FeriasHelper.FormataDiasHoras(3660))
        Assert.Equal("Meio dia", FeriasHelper.FormataDiasHoras(210))
        Assert.Equal("0 dias", FeriasHelper.FormataDiasHoras(0))
    End Sub

    <Fact>
    Public Sub GetVerboFaltar_SingularSoParaUmDia()
        ' 500 minutes holds one whole day and takes the singular. 840 is two days and takes the
        ' plural, and a negative balance reads as exceeded.
        Assert.Equal("excedeu", FeriasHelper.GetVerboFaltar(-1))
        Assert.Equal("falta", FeriasHelper.GetVerboFaltar(500))
        Assert.Equal("faltam", FeriasHelper.GetVerboFaltar(840))
    End Sub

    <Fact>
    Public Sub FormataDiasHoras_HorasEMinutosQueNaoSaoMeia()
        Assert.Equal("1 hora e 15 minutos", FeriasHelper.FormataDiasHoras(75))
        Assert.Equal("2 dias e 2 horas e meia", FeriasHelper.FormataDiasHoras(990))
    End Sub
End Class
