' Stand-in for CRLib80, the system's function library (oLib): text for quoted SQL literals.
Namespace CRLib80

    Public Class CRLib

        ''' <summary>The text made safe inside a quoted SQL literal: each quote doubled.</summary>
        Public Function CR_fCheckTexto(ByVal pTexto As String) As String
            Return (pTexto & "").Replace("'", "''")
        End Function

    End Class

End Namespace
