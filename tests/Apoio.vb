Imports Npgsql

''' <summary>
''' The database of the tests: the data source HUMANUS of the program's CtrPdr.ini, created when it
''' is missing, its tables made anew from CtrPdr.sql.
''' </summary>
Public Class BancoFixture
    Public Sub New()
        HConexLoginAtivo.FonteDados = "HUMANUS"
        Assert.True(CR_f77BuscaConfiguracao())
        Dim lServidor As New NpgsqlConnectionStringBuilder(HSIS.BDCnxString)
        Dim lBanco As String = lServidor.Database
        lServidor.Database = "postgres"
        If Le(lServidor.ToString, "SELECT count(*) FROM pg_database WHERE datname = @p0", lBanco) = 0 Then
            Le(lServidor.ToString, "CREATE DATABASE " & lBanco)
        End If
        Executa("DROP TABLE IF EXISTS REM_CONTROLE_CALCULO, SIS_OPCAO_MODULO")
        Executa(IO.File.ReadAllText(IO.Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "CtrPdr.sql")))
        Assert.True(CR_f77AbreConexao(0, False, 0, False, "", ""))
    End Sub
End Class

<CollectionDefinition("Banco")>
Public Class BancoCollection
    Implements ICollectionFixture(Of BancoFixture)
End Class

Friend Module Apoio

    ''' <summary>Runs SQL on a connection of its own, values as @p0, @p1...</summary>
    Public Sub Executa(ByVal pSQL As String, ParamArray pValores() As Object)
        Le(HSIS.BDCnxString, pSQL, pValores)
    End Sub

    Public Function Le(ByVal pCnxString As String, ByVal pSQL As String, ParamArray pValores() As Object) As Object
        Using lCnx As New NpgsqlConnection(pCnxString)
            lCnx.Open()
            Using lCmd As New NpgsqlCommand(pSQL, lCnx)
                For i = 0 To pValores.Length - 1
                    lCmd.Parameters.AddWithValue("p" & i, pValores(i))
                Next
                Return lCmd.ExecuteScalar()
            End Using
        End Using
    End Function

    Public Function NovoControle() As o77PDRControle
        Return New o77PDRControle With {.BDConexao = HSIS.BDConexao, .BDClasse = HSIS.BDClasse}
    End Function

    ''' <summary>
    ''' Waits for the message box whose title fits pTitulo and presses Enter on it, as a user would,
    ''' until it is gone; False when none came within 20 seconds.
    ''' </summary>
    Public Function FechaMensagem(ByVal pTitulo As String) As Task(Of Boolean)
        Return Task.Run(Function()
                            Dim lVista As Boolean = False
                            For lTentativa = 1 To 100
                                Dim lJanela As String = Xdotool("search --onlyvisible --name """ & pTitulo & """").Split({vbLf}, StringSplitOptions.RemoveEmptyEntries).FirstOrDefault()
                                If lJanela Is Nothing Then
                                    If lVista Then Return True
                                Else
                                    lVista = True
                                    Threading.Thread.Sleep(300)
                                    Xdotool("key --window " & lJanela & " Return")
                                End If
                                Threading.Thread.Sleep(200)
                            Next
                            Return False
                        End Function)
    End Function

    Private Function Xdotool(ByVal pArgumentos As String) As String
        Dim lInfo As New ProcessStartInfo("xdotool", pArgumentos) With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True}
        Using lProcesso As Process = Process.Start(lInfo)
            Xdotool = lProcesso.StandardOutput.ReadToEnd()
            lProcesso.WaitForExit()
        End Using
    End Function

    ''' <summary>The number Err gives for the error pAcao raises; 0 when none.</summary>
    Public Function NumeroDoErro(ByVal pAcao As Action) As Integer
        Try
            pAcao()
        Catch
            Return Err.Number
        End Try
        Return 0
    End Function

End Module
