' Stand-in for CRSql80, the system's SQL translator: turns the value markers of CtrPdr's SQL into
' PostgreSQL literals.
Imports System.Globalization

Namespace CRSql80

    ''' <summary>The value markers, each by its character.</summary>
    Public Enum sqlParam
        sqlNumero = 37      ' %12
        sqlTexto = 36       ' $[text]
        sqlDecimal = 35     ' #1,5 (current culture)
        sqlData = 64        ' @16/12/2026 (current culture)
    End Enum

    Public Class CRSql

        Public ReadOnly Property CR_SQLGerado As String = ""
        Public ReadOnly Property CR_MsgErro As String = ""

        ''' <summary>
        ''' Translates pSQL into CR_SQLGerado; a value that is not of its marker's kind gives False,
        ''' with CR_MsgErro, and leaves pSQL in CR_SQLGerado. pFlag is not used here.
        ''' </summary>
        Public Function CR_Traduz(ByVal pSQL As String, ByVal pFlag As Boolean) As Boolean
            Dim lSaida As New Text.StringBuilder
            Dim i As Integer = 0
            _CR_MsgErro = ""
            _CR_SQLGerado = pSQL
            Do While i < pSQL.Length
                Dim lMarca As Integer = AscW(pSQL(i))
                Dim j As Integer = i + 1
                If lMarca = sqlParam.sqlTexto AndAlso j < pSQL.Length AndAlso pSQL(j) = "["c Then
                    ' The text ends at the "]" that closes its "[", so brackets inside it stay.
                    Dim lNivel As Integer = 1
                    Do While j + 1 < pSQL.Length AndAlso lNivel > 0
                        j += 1
                        If pSQL(j) = "["c Then lNivel += 1
                        If pSQL(j) = "]"c Then lNivel -= 1
                    Loop
                    If lNivel > 0 Then Return Erro("Texto sem ']': " & pSQL.Substring(i))
                    lSaida.Append("'").Append(pSQL.Substring(i + 2, j - i - 2).Replace("'", "''")).Append("'")
                    i = j + 1
                ElseIf lMarca = sqlParam.sqlNumero OrElse lMarca = sqlParam.sqlDecimal OrElse lMarca = sqlParam.sqlData Then
                    ' A date may hold spaces; a number ends at a space too.
                    Do While j < pSQL.Length AndAlso pSQL(j) <> ","c AndAlso pSQL(j) <> ")"c AndAlso Not (lMarca <> sqlParam.sqlData AndAlso Char.IsWhiteSpace(pSQL(j)))
                        j += 1
                    Loop
                    Dim lValor As String = pSQL.Substring(i + 1, j - i - 1).Trim
                    Dim lNumero As Long, lDecimal As Decimal, lData As Date
                    Select Case lMarca
                        Case sqlParam.sqlNumero
                            If Not Long.TryParse(lValor, NumberStyles.AllowLeadingSign, CultureInfo.InvariantCulture, lNumero) Then Return Erro("Número inválido: '" & lValor & "'")
                            lSaida.Append(lNumero.ToString(CultureInfo.InvariantCulture))
                        Case sqlParam.sqlDecimal
                            If Not Decimal.TryParse(lValor, NumberStyles.Number, CultureInfo.CurrentCulture, lDecimal) Then Return Erro("Decimal inválido: '" & lValor & "'")
                            lSaida.Append(lDecimal.ToString(CultureInfo.InvariantCulture))
                        Case Else
                            If Not Date.TryParse(lValor, CultureInfo.CurrentCulture, DateTimeStyles.None, lData) Then Return Erro("Data inválida: '" & lValor & "'")
                            lSaida.Append(lData.ToString("\'yyyy-MM-dd HH:mm:ss\'", CultureInfo.InvariantCulture))
                    End Select
                    i = j
                Else
                    lSaida.Append(pSQL(i))
                    i += 1
                End If
            Loop
            _CR_SQLGerado = lSaida.ToString
            Return True
        End Function

        Private Function Erro(ByVal pMsg As String) As Boolean
            _CR_MsgErro = pMsg
            Return False
        End Function

    End Class

End Namespace
