Option Strict Off
Option Explicit On

Imports CRPDR80
Partial Friend Class o77PDRCall

    ''' <summary>
    ''' Runs the engine on the station's row: reads the row, marks it running, hands the options to
    ''' the engine and sets the final status (finished; a stopped run stays pdr_Abortado). An error
    ''' is written into the row, with an error status. A station with no row runs nothing.
    ''' </summary>
    Public Sub CR_InicializaPDR()
        Dim lCnx As New ADODB.Connection

        On Error GoTo TrataErro

        lCnx.Open(mStrConexao)

        oPDRCtr = New o77PDRControle
        oPDRCtr.BDConexao = lCnx
        oPDRCtr.BDClasse = mBDClasse

        oPDRItf = oPDRCtr.GetControle(mNroEstacao)
        ' With no row for the station GetControle gives back an empty request: nothing is run.
        If oPDRItf.NumeroEstacao <> mNroEstacao Then GoTo Finaliza
        oPDRCtr.SetStatus(mNroEstacao, PDRStatusEnum.pdr_Executando)

        oPDR = New CRProcessadorLDR
        oPDR.CR_BDStrConexao = mStrConexao
        oPDR.CR_BDClasse = mBDClasse
        oPDR.CR_DiretorioTemp = mDirTemp
        oPDR.CR_RSDLigado = mRSDLigado

        CR_Operacao()

        If Not oPDR.CR_iInterrompe Then
            oPDRCtr.SetStatus(mNroEstacao, PDRStatusEnum.pdr_Finalizado)
        End If
        GoTo Finaliza

TrataErro:
        Dim lNro As Integer = Err.Number
        Dim lMsg As String = Err.Description
        Dim lOnde As String = Err.Source
        On Error Resume Next
        oPDRCtr.SetMensagem(mNroEstacao, lNro, lMsg, lOnde, 1)
        oPDRCtr.SetStatus(mNroEstacao, PDRStatusEnum.pdr_Erro)

Finaliza:
        On Error Resume Next
        oPDR = Nothing
        oPDRCtr.Dispose()
        lCnx.Close()
    End Sub

End Class
