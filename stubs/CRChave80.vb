' Stand-in for the system's licence key (module key): it always refuses.
Namespace CRChave80

    Public Class CRChaveModulo

        Public ReadOnly Property CR_MsgErro As String = "Chave de licença do módulo não encontrada."

        ''' <summary>Whether the key licenses the module: never, in this stand-in.</summary>
        Public Function CR_fVerificaChave(ByVal pNroChave As Short, ByVal pNroModulo As Short) As Boolean
            Return False
        End Function

    End Class

End Namespace
