' Drives one run of the CRProcessadorLDR processor: CR_Operacao copies the options and filters
' held in oPDRItf onto the processor and then starts a calculation, a cancellation or a totality
' check, chosen by oPDRItf.Operacao. While the processor runs, its Progresso events reach
' oPDR_Progresso, which passes them to oPDRCtr under mNroEstacao and turns an abort request found
' there into an interrupt of the processor. oPDR, oPDRItf and oPDRCtr must reference objects
' before CR_Operacao runs, and CR_NroEstacao should be set first.
Option Strict Off
Option Explicit On

Imports ADODB
Imports CRSQL80.sqlParam
Imports CRPDR80
Imports CRErro80.crErrorHandler
Partial Friend Class o77PDRCall

#Region "Variaveis Internas"

    ''' <summary>
    ''' WithEvents ties oPDR_Progresso to whichever processor instance this field holds at the
    ''' moment.
    ''' </summary>
    Private WithEvents oPDR As CRProcessadorLDR

    Private oPDRCtr As o77PDRControle
    Private oPDRItf As o77PDRInterface

    ''' <summary>
    ''' Key for every oPDRCtr call in oPDR_Progresso; it stays 0 until CR_NroEstacao is assigned.
    ''' </summary>
    Private mNroEstacao As Short
    Private mStrConexao As String = ""
    Private mBDClasse As Short
    Private mDirTemp As String = ""
    Private mRSDLigado As Boolean

#End Region


#Region "Propriedades do Control"

    Public WriteOnly Property CR_BDStrConexao() As String
        Set(ByVal Value As String)
            mStrConexao = Value
        End Set
    End Property

    Public WriteOnly Property CR_BDClasse() As Short
        Set(ByVal Value As Short)
            mBDClasse = Value
        End Set
    End Property

    Public WriteOnly Property CR_NroEstacao() As Short
        Set(ByVal Value As Short)
            mNroEstacao = Value
        End Set
    End Property

    Public WriteOnly Property CR_DiretorioTemp() As String
        Set(ByVal Value As String)
            mDirTemp = Value
        End Set
    End Property

    Public WriteOnly Property CR_RSDLigado() As Boolean
        Set(ByVal Value As Boolean)
            mRSDLigado = Value
        End Set
    End Property

#End Region

    Public Sub CR_Operacao()
        With oPDR
            '====================================================================================
            .CR_iCodExecValido = True
            '====================================================================================
            .CR_iCodAgrupMatricula = oPDRItf.CodAgrupamMatricula
            .CR_iNroFilial = oPDRItf.NumeroFilial

            .CR_iSelCodCargo = oPDRItf.SelCodCargo
            .CR_iSelCodLotacao = oPDRItf.SelCodLotacao
            .CR_iSelCodGPS = oPDRItf.SelCodGPS
            .CR_iSelCodSindicato = oPDRItf.SelCodSindicato
            .CR_iSelTipoCalculo = CType(oPDRItf.SelTipoCalculo, CRPDR80.crEnumTipoCalculo)
            .CR_iSelDtInicioIntervalo = oPDRItf.SelDataInicioIntervalo
            .CR_iSelDtFimIntervalo = oPDRItf.SelDataFimIntervalo
            ' CBool turns a stored 0 into False and any other Short into True, so 1 and -1 both
            ' switch the option on; the next two lines follow the same rule.
            .CR_iSelFeriasColetivas = CBool(oPDRItf.SelFeriasColetivas)
            .CR_iSelFCTemAbono = CBool(oPDRItf.SelFerColTemAbono)
            .CR_iSelFCTemAdto13Sal = CBool(oPDRItf.SelFerColTem13Salario)
            .CR_iSelIDRescColetiva = oPDRItf.SelIDRescColetiva
            .CR_iDataProcessamento = oPDRItf.DataProcessamento

            .CR_iSelMatrInicial = oPDRItf.SelMatriculaInicial
            .CR_iSelMatrFinal = oPDRItf.SelMatriculaFinal
            ' Appending an empty string turns a Nothing list into "" before it reaches the
            ' processor.
            .CR_sSelMatriculas = oPDRItf.SelMatriculas & ""

            '=== EXECUCAO DO CALCULO ================================================================
            .CR_iMonitoracao = oPDRItf.Monitoracao <> 0

            '---------------------------------------------------------
            '=== ATRIBUIÇÃO DA PROPRIEDADE Empresa
            '---------------------------------------------------------
            .CR_iCodEmpresa = oPDRItf.SelCodEmpresa

            ' An Operacao of 0 runs the calculation, crCancelamento runs the cancellation, and any
            ' other value falls to the totality check; Modo is passed unchanged in every branch.
            If oPDRItf.Operacao = 0 Then

                .CR_Calcula(oPDRItf.Modo)

            ElseIf oPDRItf.Operacao = crEnumPDROperacao.crCancelamento Then

                .CR_CancelaCalculo(oPDRItf.Modo)

            Else

                .CR_VerifTotalidade(oPDRItf.Modo)

            End If
        End With
    End Sub

    Private Sub oPDR_Progresso(ByVal pFase As String, ByVal pProc As String, ByVal pPerc As Short, ByVal pPercGbl As Short) Handles oPDR.Progresso

        ' Progress is stored before the abort check, so the event that triggers an abort still
        ' records its phase and percentages.
        oPDRCtr.SetProgresso(mNroEstacao, pFase, pProc, pPerc, pPercGbl)

        '=== Verifica se o status foi alterado para abortar =============================
        If oPDRCtr.GetStatus(mNroEstacao).Codigo = PDRStatusEnum.pdr_Abortar Then
            ' The status then moves to pdr_Abortado, so later events no longer match pdr_Abortar
            ' and the interrupt is requested once.
            oPDR.CR_iInterrompe = True
            oPDRCtr.SetStatus(mNroEstacao, PDRStatusEnum.pdr_Abortado)
        End If

    End Sub

End Class
