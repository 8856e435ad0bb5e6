Imports CRPDR80

''' <summary>
''' The path Main takes after the licence check: boot-up, then Load6(MDIPdr), whose timer runs the
''' engine through o77PDRCall on station 12's row.
''' </summary>
<Collection("Banco")>
Public Class CalculoTests

    ''' <summary>
    ''' Writes station 12's request row through SetControle. Only the operation, the matriculation
    ''' range and the matriculation list are set here; every other field keeps the value a new
    ''' o77PDRInterface has.
    ''' </summary>
    Private Sub GravaPedido(ByVal pOperacao As Short, ByVal pFinal As Integer, Optional ByVal pMatriculas As String = "")
        NovoControle().SetControle(New o77PDRInterface With {.NumeroEstacao = 12, .Operacao = pOperacao,
            .SelMatriculaInicial = 1, .SelMatriculaFinal = pFinal, .SelMatriculas = pMatriculas})
    End Sub

    ''' <summary>As Main after the licence check; returns once the window has unloaded.</summary>
    Private Function Roda() As MDIPdr
        ' The station is set to 12 before boot-up, so it matches the row that GravaPedido writes
        ' for station 12.
        HConexLoginAtivo.NroEstacao = 12
        Assert.True(CR_f77BootUp())
        ' Each run gets a new o77PDRCall instance, so no earlier test's run shares that object.
        oPDRCall = New o77PDRCall
        Roda = New MDIPdr
        VBLibrary.VB6Methods.Load6(Roda)
    End Function

    <Fact>
    Public Sub Calculo_TerminaFinalizadoComOUltimoProgresso()
        ' Operation 0 covers matriculations 1 to 40. A finished run should leave both percentages
        ' at 100 and name the last matriculation, 40, as its process.
        GravaPedido(0, 40)
        Roda()
        Dim lStatus As o77PDRStatus = NovoControle().GetStatus(12)
        Assert.Equal({PDRStatusEnum.pdr_Finalizado, 100, 100}, {lStatus.Codigo, lStatus.ProgPercLocal, lStatus.ProgPercGlobal})
        Assert.Equal({"Cálculo", "Matrícula 40"}, {lStatus.ProgFase, lStatus.ProgProcesso})
    End Sub

    <Theory>
    <InlineData(crEnumPDROperacao.crCancelamento, "Cancelamento do Cálculo")>
    <InlineData(7, "Verificação de Totalidade")>
    Public Sub Operacao_EscolheOQueOMotorExecuta(ByVal pOperacao As Short, ByVal pFase As String)
        ' With a final matriculation of 0, the list "5;8" chooses the matriculations, and its last
        ' one, 8, should appear as the process. The operation alone decides the phase name, for
        ' example 7 gives "Verificação de Totalidade".
        GravaPedido(pOperacao, 0, "5;8")
        Roda()
        Dim lStatus As o77PDRStatus = NovoControle().GetStatus(12)
        Assert.Equal({pFase, "Matrícula 8"}, {lStatus.ProgFase, lStatus.ProgProcesso})
    End Sub

    <Fact>
    Public Sub PedidoDeParada_InterrompeOMotorNoProximoProgresso()
        ' A range that reaches 200000 keeps the engine busy long enough for the stop request to
        ' arrive while it is still running.
        GravaPedido(0, 200000)
        Dim lPede = Task.Run(Sub()
                                 ' Polls every 20 ms until station 12's row reports Executando, so
                                 ' Abortar is written only after the run has started.
                                 Do Until Le(HSIS.BDCnxString, "SELECT ProgPercGlobal FROM REM_CONTROLE_CALCULO WHERE NumeroEstacao = 12 AND Status = @p0", CShort(PDRStatusEnum.pdr_Executando)) IsNot Nothing
                                     Threading.Thread.Sleep(20)
                                 Loop
                                 Executa("UPDATE REM_CONTROLE_CALCULO SET Status = @p0 WHERE NumeroEstacao = 12", CShort(PDRStatusEnum.pdr_Abortar))
                             End Sub)
        Roda()
        ' The helper must have finished before Roda returns, which shows the stop was requested
        ' during the run.
        Assert.True(lPede.IsCompleted)
        Dim lStatus As o77PDRStatus = NovoControle().GetStatus(12)
        Assert.Equal(PDRStatusEnum.pdr_Abortado, lStatus.Codigo)
        ' A global percentage of at most 99 shows the engine stopped before reaching the end.
        Assert.InRange(lStatus.ProgPercGlobal, 0, 99)
    End Sub

    <Fact>
    Public Sub SemLinhaOuComErroNoCalculo_TerminaSemTravar()
        ' With no row for station 12, the run must end without creating one.
        Executa("DELETE FROM REM_CONTROLE_CALCULO WHERE NumeroEstacao = 12")
        Roda()
        Assert.Equal(0L, Le(HSIS.BDCnxString, "SELECT count(*) FROM REM_CONTROLE_CALCULO WHERE NumeroEstacao = 12"))

        ' "x" in the list is not a number. The run must record error 13, VB's type mismatch, with
        ' a message, and then end.
        GravaPedido(0, 0, "5;x")
        Roda()
        Dim lStatus As o77PDRStatus = NovoControle().GetStatus(12)
        Assert.Equal({PDRStatusEnum.pdr_Erro, 13}, {lStatus.Codigo, lStatus.ErroCodigo})
        Assert.NotEqual("", lStatus.ErroMensagem)
    End Sub

    <Theory>
    <InlineData("1", False)>
    <InlineData("0", True)>
    Public Sub Opcao26DoModulo9_EscondeOBotaoDeGravarATela(ByVal pValor As String, ByVal pVisivel As Boolean)
        ' This option is then the only row in the table, so it alone decides: "1" hides button 99
        ' and "0" leaves it available.
        Executa("DELETE FROM SIS_OPCAO_MODULO")
        Executa("INSERT INTO SIS_OPCAO_MODULO (CodModulo, CodOpcao, Valor) VALUES (9, 26, @p0)", pValor)
        GravaPedido(0, 1)
        Assert.Equal(pVisivel, Roda().Toolbar_Button99.Available)
    End Sub

End Class
