''' <summary>The start, F_MAIN.Main, run as the program under the shipped CtrPdr.ini.</summary>
<Collection("Banco")>
Public Class InicioTests

    ''' <summary>
    ''' Each command line breaks one start-up step: an unknown first part, a data source other than
    ''' HUMANUS, an empty user, and a company code with "DBG" appended. The box title names the
    ''' failing step, and the program must then end.
    ''' </summary>
    <Theory>
    <InlineData("XXX\HUMANUS\12\ADMIN\9\001", "Erro 18 - Main")>
    <InlineData("CTR\NENHUMA\12\ADMIN\9\001", "CR_f77BuscaConfiguracao")>
    <InlineData("CTR/HUMANUS/12//9/001", "CR_f77Login")>
    <InlineData("CTR/HUMANUS/12/ADMIN/9/001DBG", "CR_f77VerificaLicenca")>
    Public Sub Inicio_MostraOErroDaEtapaEEncerra(ByVal pLinha As String, ByVal pTitulo As String)
        Dim lExe As String = IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "CtrPdr.exe")
        ' Runs the built program under mono, passing the whole line as a single quoted argument.
        Using lPrograma As Process = Process.Start(New ProcessStartInfo("mono", """" & lExe & """ """ & pLinha & """") With {.UseShellExecute = False})
            Try
                Assert.True(FechaMensagem(pTitulo).Result, "no message " & pTitulo)
                Assert.True(lPrograma.WaitForExit(30000), "the program did not end")
            Finally
                ' Kills a program still running after a failure, so no process is left behind.
                If Not lPrograma.HasExited Then lPrograma.Kill()
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub AbreConexao_BancoQueNaoResponde_MostraErro()
        Dim lCnxString As String = HSIS.BDCnxString
        Try
            ' Nothing answers on port 1. The watcher starts before the call so that the box raised
            ' during the call gets closed.
            HSIS.BDCnxString = "Host=localhost;Port=1;Username=postgres;Database=humanus"
            Dim lFecha = FechaMensagem("CR_f77AbreConexao")
            Assert.False(CR_f77AbreConexao(0, False, 0, False, "", ""))
            Assert.True(lFecha.Result)
        Finally
            ' Restores the fixture's connection string and reopens the connection for the tests
            ' that follow.
            HSIS.BDCnxString = lCnxString
            CR_f77AbreConexao(0, False, 0, False, "", "")
        End Try
    End Sub

End Class
