' Stand-in for ADODB, Microsoft ActiveX Data Objects (no COM here): only the members CtrPdr calls,
' handing on to Npgsql against PostgreSQL.
Imports Npgsql

Namespace ADODB

    Public Class Connection

        Private mCnx As NpgsqlConnection

        Public Property ConnectionString As String = ""

        Public Sub Open(Optional ByVal pConnectionString As String = "")
            If pConnectionString <> "" Then ConnectionString = pConnectionString
            ' Open passes the string straight to Npgsql, so this stub needs an Npgsql connection
            ' string; ADO takes an OLE DB provider string.
            mCnx = New NpgsqlConnection(ConnectionString)
            mCnx.Open()
        End Sub

        ''' <summary>
        ''' pOptions is ignored here; ADO reads it as command-type and execution flags.
        ''' </summary>
        Public Function Execute(ByVal pCommandText As String, Optional ByRef pRecordsAffected As Object = Nothing, Optional ByVal pOptions As Integer = -1) As Recordset
            Return Executa(pCommandText, Nothing, pRecordsAffected)
        End Function

        ''' <summary>Runs the SQL with the values in place of its "?" markers, in order.</summary>
        Friend Function Executa(ByVal pSQL As String, ByVal pValores As Object(), ByRef pRecordsAffected As Object) As Recordset
            Using lCmd As New NpgsqlCommand(pSQL, mCnx)
                If pValores IsNot Nothing Then
                    Dim lPartes = pSQL.Split("?"c)
                    lCmd.CommandText = lPartes(0)
                    For i = 1 To lPartes.Length - 1
                        lCmd.CommandText &= "@p" & i & lPartes(i)
                        lCmd.Parameters.AddWithValue("p" & i, pValores(i - 1))
                    Next
                End If
                Using lLeitor = lCmd.ExecuteReader()
                    Executa = New Recordset(lLeitor)
                    pRecordsAffected = lLeitor.RecordsAffected
                End Using
            End Using
        End Function

        Public Sub Close()
            mCnx.Close()
        End Sub

    End Class

    ''' <summary>A command whose "?" markers take the values handed to Execute.</summary>
    Public Class Command

        Public Property ActiveConnection As Connection
        Public Property CommandText As String = ""

        Public Function Execute(Optional ByRef pRecordsAffected As Object = Nothing, Optional ByVal pParameters As Object() = Nothing, Optional ByVal pOptions As Integer = -1) As Recordset
            Return ActiveConnection.Executa(CommandText, pParameters, pRecordsAffected)
        End Function

    End Class

    ''' <summary>The rows a query gave, positioned on the first one (CtrPdr reads no further).</summary>
    Public Class Recordset

        Friend mNomes As New List(Of String)
        Friend mLinhas As New List(Of Object())

        Public ReadOnly Property Fields As New Fields(Me)

        Public Sub New()
        End Sub

        Friend Sub New(ByVal pLeitor As NpgsqlDataReader)
            For i = 0 To pLeitor.FieldCount - 1
                mNomes.Add(pLeitor.GetName(i))
            Next
            Do While pLeitor.Read()
                Dim lValores(pLeitor.FieldCount - 1) As Object
                pLeitor.GetValues(lValores)
                mLinhas.Add(lValores)
            Loop
        End Sub

        Public ReadOnly Property EOF As Boolean
            Get
                Return mLinhas.Count = 0
            End Get
        End Property

        ''' <summary>
        ''' Close only empties the rows here, so EOF turns True and the object stays usable; in ADO,
        ''' reading EOF or Fields on a closed Recordset raises an error.
        ''' </summary>
        Public Sub Close()
            mLinhas.Clear()
        End Sub

    End Class

    Public Class Fields

        Private ReadOnly mRs As Recordset

        Friend Sub New(ByVal pRs As Recordset)
            mRs = pRs
        End Sub

        ''' <summary>A field by its index or by its name, in any case.</summary>
        Default Public ReadOnly Property Item(ByVal pIndice As Object) As Field
            Get
                Dim lIndice As Integer
                If TypeOf pIndice Is String Then
                    lIndice = mRs.mNomes.FindIndex(Function(n) String.Equals(n, pIndice, StringComparison.OrdinalIgnoreCase))
                Else
                    lIndice = CInt(pIndice)
                End If
                If lIndice < 0 OrElse lIndice >= mRs.mNomes.Count Then
                    Err.Raise(3265, "ADODB.Fields", "Item cannot be found in the collection corresponding to the requested name or ordinal.")
                End If
                Return New Field(mRs, lIndice)
            End Get
        End Property

    End Class

    Public Class Field

        Private ReadOnly mRs As Recordset
        Private ReadOnly mIndice As Integer

        Friend Sub New(ByVal pRs As Recordset, ByVal pIndice As Integer)
            mRs = pRs
            mIndice = pIndice
        End Sub

        ''' <summary>The value in the current row; DBNull for NULL. There is none at EOF.</summary>
        Public ReadOnly Property Value As Object
            Get
                If mRs.EOF Then
                    Err.Raise(3021, "ADODB.Field", "Either BOF or EOF is True, or the current record has been deleted. Requested operation requires a current record.")
                End If
                ' This stub always reads the first row and has no cursor to move; ADO's Value
                ' reads the current record, which MoveNext advances.
                Return mRs.mLinhas(0)(mIndice)
            End Get
        End Property

    End Class

End Namespace
