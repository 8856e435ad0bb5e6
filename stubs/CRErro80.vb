' Stand-in for CRErro80, the system's error handler: shows an error in a message box.
Namespace CRErro80

    Public Class crErrorHandler

        ''' <summary>
        ''' Shows number, text and place; pIcone takes the VB MsgBox icon values (16 critical, 48
        ''' exclamation, 64 information). pTipo is not used here.
        ''' </summary>
        Public Sub CR_ExibeErros(ByVal pNumero As Integer, ByVal pDescricao As String, ByVal pIcone As Integer, ByVal pOnde As String, ByVal pTipo As Integer)
            MessageBox.Show("Erro " & pNumero & ": " & pDescricao & vbNewLine & "Local: " & pOnde, "Erro " & pNumero & " - " & pOnde, MessageBoxButtons.OK, CType(pIcone, MessageBoxIcon))
        End Sub

    End Class

End Namespace
