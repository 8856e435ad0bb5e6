Option Strict Off
Option Explicit On

Module F_CtrPdrLib

    Public oPDRCall As o77PDRCall

    ''' <summary>
    ''' Status of a station's row in REM_CONTROLE_CALCULO. SetControle writes 1 for a new request.
    ''' </summary>
    Public Enum PDRStatusEnum As Short
        pdr_Executando = 2
        pdr_Finalizado = 3
        pdr_Abortar = 4
        pdr_Abortado = 5
        pdr_Erro = 6
    End Enum

End Module
