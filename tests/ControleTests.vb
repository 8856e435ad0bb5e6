Imports CRPDR80

''' <summary>o77PDRControle against the database made from CtrPdr.sql.</summary>
<Collection("Banco")>
Public Class ControleTests

    ''' <summary>
    ''' Every field gets a value a new request would not have, so any field lost in the round trip
    ''' shows up. SelCodLotacao holds a quote, SelDataInicioIntervalo is empty, and SelMatriculas is
    ''' 620 digits cycling from 0 to 6.
    ''' </summary>
    Private Function Pedido(ByVal pEstacao As Short) As o77PDRInterface
        Pedido = New o77PDRInterface With {
            .NumeroEstacao = pEstacao, .Operacao = crEnumPDROperacao.crCancelamento, .Modo = 0,
            .Competencia = 202612, .CodFolha = "MENSAL", .CaracFolha = 2,
            .DataInicioVigencia = CStr(#12/1/2026#), .CodCustomizacao = "C1", .DesprezaMovOriginal = 1,
            .DeduzPAQFeriasPerdido = 1, .PermiteRescApropCalc = 1, .Monitoracao = -1,
            .CodAgrupamMatricula = "AG", .NumeroFilial = 3, .SelCodCargo = "10,20", .SelCodLotacao = "L'1",
            .SelCodGPS = 5, .SelCodSindicato = "S1", .SelTipoCalculo = 2, .SelDataInicioIntervalo = "",
            .SelDataFimIntervalo = CStr(#12/31/2026#), .SelFeriasColetivas = 1, .SelFerColTemAbono = 0,
            .SelFerColTem13Salario = 1, .SelIDRescColetiva = "R1", .DataProcessamento = CStr(#12/16/2026#),
            .SelMatriculaInicial = 100, .SelMatriculaFinal = 200, .SelCodEmpresa = "001",
            .SelMatriculas = String.Concat(Enumerable.Range(0, 620).Select(Function(i) CStr(i Mod 7)))}
        ' Status values are filled as well, to check which of them SetControle keeps.
        With Pedido.Status
            .Codigo = 4 : .ProgFase = "Fase [1]" : .ProgProcesso = "P" : .ProgPercLocal = 10 : .ProgPercGlobal = 20
            .ErroCodigo = 7 : .ErroMensagem = "M" : .ErroOndeOcorreu = "O" : .ErroTipo = 1
        End With
    End Function

    <Fact>
    Public Sub SetControle_GetControle_DevolveCadaCampo()
        Dim lPedido As o77PDRInterface = Pedido(12)
        NovoControle().SetControle(lPedido)
        Dim lLido As o77PDRInterface = NovoControle().GetControle(12)

        ' Every property except Status and SelMatriculas must read back equal. A failure message
        ' names the property and the value that was read.
        For Each lProp In GetType(o77PDRInterface).GetProperties().Where(Function(p) p.Name <> "Status" AndAlso p.Name <> "SelMatriculas")
            Assert.True(Equals(lProp.GetValue(lPedido), lProp.GetValue(lLido)), lProp.Name & ": " & lProp.GetValue(lLido))
        Next
        ' Codigo is left out of this loop because it reads back as a different value, checked
        ' below.
        For Each lProp In GetType(o77PDRStatus).GetProperties().Where(Function(p) p.Name <> "Codigo")
            Assert.True(Equals(lProp.GetValue(lPedido.Status), lProp.GetValue(lLido.Status)), lProp.Name & ": " & lProp.GetValue(lLido.Status))
        Next
        Assert.Equal("", lLido.SelDataInicioIntervalo)
        ' SelMatriculas is stored cut to 500 characters, so only the first 500 of the 620 come
        ' back.
        Assert.Equal(lPedido.SelMatriculas.Substring(0, 500), lLido.SelMatriculas)
        ' Codigo was set to 4 but reads back as 1: SetControle stores its own starting code, not
        ' the one given.
        Assert.Equal(1S, lLido.Status.Codigo)
    End Sub

    <Fact>
    Public Sub StatusEProgresso_MudamSoALinhaDaEstacao()
        ' Stations 12 and 13 now have rows, and 99 has none.
        NovoControle().SetControle(Pedido(12))
        NovoControle().SetControle(Pedido(13))
        Executa("DELETE FROM REM_CONTROLE_CALCULO WHERE NumeroEstacao = 99")

        ' Only station 12 changes. Station 13 must keep Pedido's values of Codigo 1, local 10 and
        ' global 20.
        NovoControle().SetStatus(12, PDRStatusEnum.pdr_Abortar)
        NovoControle().SetProgresso(12, "Cálculo", "Matrícula 7", 50, 60)

        Dim lStatus As o77PDRStatus = NovoControle().GetStatus(12)
        Assert.Equal({4, 50, 60}, {lStatus.Codigo, lStatus.ProgPercLocal, lStatus.ProgPercGlobal})
        Assert.Equal({"Cálculo", "Matrícula 7"}, {lStatus.ProgFase, lStatus.ProgProcesso})
        lStatus = NovoControle().GetStatus(13)
        Assert.Equal({1, 10, 20}, {lStatus.Codigo, lStatus.ProgPercLocal, lStatus.ProgPercGlobal})
        Assert.Equal("Fase [1]", lStatus.ProgFase)

        ' A station without a row gives an all-zero, all-empty status and a request whose
        ' NumeroEstacao is 0, with no error raised.
        lStatus = NovoControle().GetStatus(99)
        Assert.Equal({0, 0, 0, 0, 0}, {lStatus.Codigo, lStatus.ProgPercLocal, lStatus.ProgPercGlobal, lStatus.ErroCodigo, lStatus.ErroTipo})
        Assert.Equal({"", "", "", ""}, {lStatus.ProgFase, lStatus.ProgProcesso, lStatus.ErroMensagem, lStatus.ErroOndeOcorreu})
        Assert.Equal(0S, NovoControle().GetControle(99).NumeroEstacao)
    End Sub

    <Fact>
    Public Sub SetMensagem_GuardaOTextoECorta()
        NovoControle().SetControle(Pedido(12))

        ' The apostrophes in both texts must come back exactly as given.
        NovoControle().SetMensagem(12, 1019, "Can't 'x'", "o77PDRControle:SetControle", 2)
        Dim lStatus As o77PDRStatus = NovoControle().GetStatus(12)
        Assert.Equal({"Can't 'x'", "o77PDRControle:SetControle"}, {lStatus.ErroMensagem, lStatus.ErroOndeOcorreu})
        Assert.Equal({1019, 2}, {lStatus.ErroCodigo, lStatus.ErroTipo})

        ' Texts of 300 and 40 characters are cut to 250 and 30.
        NovoControle().SetMensagem(12, 5, New String("m"c, 300), New String("o"c, 40), 1)
        lStatus = NovoControle().GetStatus(12)
        Assert.Equal({250, 30}, {lStatus.ErroMensagem.Length, lStatus.ErroOndeOcorreu.Length})
    End Sub

    <Fact>
    Public Sub Chamadas_SemConexaoSemClasseOuComValorInvalido_DaoErro()
        ' Without BDConexao GetStatus raises 1002, and without BDClasse it raises 1020.
        Assert.Equal(1002, NumeroDoErro(Sub() Call New o77PDRControle With {.BDClasse = HSIS.BDClasse}.GetStatus(12)))
        Assert.Equal(1020, NumeroDoErro(Sub() Call New o77PDRControle With {.BDConexao = HSIS.BDConexao}.GetStatus(12)))

        Dim lPedido As o77PDRInterface = Pedido(12)
        ' Month 31 makes the date invalid, and SetControle raises 1019 for it.
        lPedido.DataProcessamento = "31/31/2026"
        Assert.Equal(1019, NumeroDoErro(Sub() NovoControle().SetControle(lPedido)))
    End Sub

End Class
