' Stand-in for CRPDR80, the payroll engine: not rebuilt. It takes the options CtrPdr hands it and
' reports its progress over the registrations selected, stopping when CR_iInterrompe is set.
Namespace CRPDR80

    Public Enum crEnumPDROperacao
        crCancelamento = 1
    End Enum

    Public Enum crEnumPDRChamada
        crChamadaPadrao = 0
    End Enum

    Public Enum crEnumTipoCalculo
        crCalculoPadrao = 0
    End Enum

    Public Class CRProcessadorLDR

        Public Event Progresso(ByVal pFase As String, ByVal pProc As String, ByVal pPerc As Short, ByVal pPercGbl As Short)

        Public Property CR_BDStrConexao As String
        Public Property CR_BDClasse As Short
        Public Property CR_DiretorioTemp As String
        Public Property CR_RSDLigado As Boolean

        Public Property CR_iCodExecValido As Boolean
        Public Property CR_iCodAgrupMatricula As String
        Public Property CR_iNroFilial As Short
        Public Property CR_iSelCodCargo As String
        Public Property CR_iSelCodLotacao As String
        Public Property CR_iSelCodGPS As Short
        Public Property CR_iSelCodSindicato As String
        Public Property CR_iSelTipoCalculo As crEnumTipoCalculo
        Public Property CR_iSelDtInicioIntervalo As String
        Public Property CR_iSelDtFimIntervalo As String
        Public Property CR_iSelFeriasColetivas As Boolean
        Public Property CR_iSelFCTemAbono As Boolean
        Public Property CR_iSelFCTemAdto13Sal As Boolean
        Public Property CR_iSelIDRescColetiva As String
        Public Property CR_iDataProcessamento As String
        Public Property CR_iSelMatrInicial As Integer
        Public Property CR_iSelMatrFinal As Integer
        Public Property CR_sSelMatriculas As String = ""
        Public Property CR_iMonitoracao As Boolean
        Public Property CR_iCodEmpresa As String

        ''' <summary>Set while a run goes on: the run stops before its next registration.</summary>
        Public Property CR_iInterrompe As Boolean

        Public Sub CR_Calcula(ByVal pModo As crEnumPDRChamada)
            Processa("Cálculo")
        End Sub

        Public Sub CR_CancelaCalculo(ByVal pModo As crEnumPDRChamada)
            Processa("Cancelamento do Cálculo")
        End Sub

        Public Sub CR_VerifTotalidade(ByVal pModo As crEnumPDRChamada)
            Processa("Verificação de Totalidade")
        End Sub

        ''' <summary>
        ''' Goes through the list of registrations (numbers split by commas, semicolons or spaces)
        ''' or, when it is empty, the range, raising Progresso for each one.
        ''' </summary>
        Private Sub Processa(ByVal pFase As String)
            Dim lMatriculas As New List(Of Integer)
            For Each lMatricula In CR_sSelMatriculas.Split({","c, ";"c, " "c}, StringSplitOptions.RemoveEmptyEntries)
                lMatriculas.Add(CInt(lMatricula))
            Next
            If lMatriculas.Count = 0 Then
                For lMatricula = CR_iSelMatrInicial To CR_iSelMatrFinal
                    lMatriculas.Add(lMatricula)
                Next
            End If
            For i = 0 To lMatriculas.Count - 1
                If CR_iInterrompe Then Exit For
                Dim lPerc As Short = CShort((i + 1) * 100L \ lMatriculas.Count)
                RaiseEvent Progresso(pFase, "Matrícula " & lMatriculas(i), lPerc, lPerc)
            Next
        End Sub

    End Class

End Namespace
