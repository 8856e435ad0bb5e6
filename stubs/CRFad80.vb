' Stand-in for CRFad80, the system's data-access functions (oFAD): reads module options.
Namespace CRFad80

    Public Class CRFad

        Public Property BDConexao As ADODB.Connection

        ''' <summary>
        ''' Reads option pOpcao of module pModulo from SIS_OPCAO_MODULO into pValor ("" when it is
        ''' not there); True when found.
        ''' </summary>
        Public Function CR_fGetOpcaoModulo(ByVal pModulo As Short, ByVal pOpcao As Short, ByRef pValor As String) As Boolean
            Dim lCmd As New ADODB.Command With {
                .ActiveConnection = BDConexao,
                .CommandText = "SELECT Valor FROM SIS_OPCAO_MODULO WHERE CodModulo = ? AND CodOpcao = ?"}
            Dim lRs As ADODB.Recordset = lCmd.Execute(, New Object() {pModulo, pOpcao})
            pValor = ""
            CR_fGetOpcaoModulo = Not lRs.EOF
            If Not lRs.EOF Then pValor = "" & lRs.Fields("Valor").Value
            lRs.Close()
        End Function

    End Class

End Namespace
