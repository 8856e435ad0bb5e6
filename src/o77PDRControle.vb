' Reads and writes one row per station in REM_CONTROLE_CALCULO, which holds a calculation's
' parameters, its status code, its progress and its last error. Callers must set BDConexao and
' BDClasse first, because every public method checks both and raises error 1002 or 1020 otherwise.
' Every method except SetMensagem builds its statement as text with typed markers and passes it to
' oSQL.CR_Traduz. When that succeeds, CR_SQLGerado, prefixed with M_sRdUnc, runs on the shared
' connection; when it fails, error 1019 is raised with the translator's message and text.
' GetControle and SetControle move a whole o77PDRInterface, while the other methods read or update
' only a subset of columns of the station's row.
Option Strict Off
Option Explicit On

Imports ADODB

Class o77PDRControle
    Implements IDisposable

    '-----------------------------------------------------
    'Atributos
    '-----------------------------------------------------

    Const ctObj As String = "o77PDRControle:"
    ''' <summary>
    ''' Passed in the HelpFile position of every Err.Raise in this class, so callers can tell these
    ''' errors apart by that value together with the number 1002, 1019 or 1020.
    ''' </summary>
    Const ctErr As String = "HUMANUS"

    ''' <summary>
    ''' Supplied by the caller through BDConexao; nothing in this class opens or closes it, and
    ''' Dispose only drops the reference.
    ''' </summary>
    Private mCnx As ADODB.Connection        'Conexao ADO
    ''' <summary>
    ''' Shared by GetControle and GetStatus; it holds a result only during one of those calls and is
    ''' closed and set to Nothing before each returns.
    ''' </summary>
    Private mDset As ADODB.Recordset        'mDset ADO.
    Private mOrdemSet As Short              'Tipo de Select do Banco (1, 2 ou 3)
    ''' <summary>
    ''' Starts at -1 in New, which every method treats as "not configured" and rejects with error
    ''' 1020; any other value passes that check and is not otherwise read here.
    ''' </summary>
    Private mTipoBanco As Short             'Tipo de Banco de Dados em que a conexao foi realizada

    '-----------------------------------------------------
    'Properties
    '-----------------------------------------------------

    Public Property BDConexao() As ADODB.Connection
        Get
            ' Returns the same connection object that was assigned, so the caller and this class
            ' share it.
            BDConexao = mCnx
        End Get
        Set(ByVal Value As ADODB.Connection)
            mCnx = Value
        End Set
    End Property

    ''' <summary>
    ''' Write-only; it must be set before any read or write, or the methods keep raising 1020.
    ''' </summary>
    Public WriteOnly Property BDClasse() As Short
        Set(ByVal Value As Short)
            mTipoBanco = Value
        End Set
    End Property

    '-----------------------------------------------------
    'Methods
    '-----------------------------------------------------

    '----------------------------------------------------------------------------------
    'Leitura do Controle PDR
    '----------------------------------------------------------------------------------
    Public Function GetControle(ByVal pNroEstacao As Short) As o77PDRInterface

        Dim mscSQL As String = ""
        Dim mObj As o77PDRInterface

        ' Both guards run before any SQL is built, so a misconfigured object fails with 1002 or
        ' 1020 instead of a database error.
        If mCnx Is Nothing Then
            Err.Raise(1002, "o77PDRControle:GetControle", vbNullString, ctErr, Nothing)
        End If

        If mTipoBanco = -1 Then
            Err.Raise(1020, "o77PDRControle:GetControle", vbNullString, ctErr, Nothing)
        End If

        Err.Clear()

        ' The % marker tags the station number as an integer for CR_Traduz; for station 3 the
        ' source text is "... WHERE NumeroEstacao = %3".
        mscSQL = "SELECT * FROM REM_CONTROLE_CALCULO"
        mscSQL = mscSQL & " WHERE NumeroEstacao = %" & pNroEstacao

        ' Only the translated text in CR_SQLGerado is executed; on failure both the message and
        ' that text go into the 1019 description, to help trace which marker was rejected.
        If oSQL.CR_Traduz(mscSQL, False) Then
            mDset = mCnx.Execute(M_sRdUnc & oSQL.CR_SQLGerado, , 0)
        Else
            Err.Raise(1019, "o77PDRControle:GetControle", oSQL.CR_MsgErro & vbNewLine & oSQL.CR_SQLGerado, ctErr, Nothing)
        End If

        ' A new object is created on every call, so the caller never shares state with an earlier
        ' result.
        mObj = New o77PDRInterface

        ' Without a row for the station the fields are not read, and mObj keeps the values it had
        ' when it was created, as in GetStatus.
        If Not mDset.EOF Then
            With mObj

                ' Prefixing "0 &" turns the value into text before the numeric property converts
                ' it back, so a null column becomes "0", that is 0, and 7 becomes "07", that is 7.
                .NumeroEstacao = 0 & mDset.Fields("NumeroEstacao").Value
                .Operacao = 0 & mDset.Fields("Operacao").Value
                .Modo = 0 & mDset.Fields("Modo").Value
                .Status.Codigo = 0 & mDset.Fields("Status").Value
                ' Prefixing "" & makes a null text column arrive as an empty string.
                .Status.ProgFase = "" & mDset.Fields("ProgFase").Value
                .Status.ProgProcesso = "" & mDset.Fields("ProgProcesso").Value
                .Status.ProgPercLocal = 0 & mDset.Fields("ProgPercLocal").Value
                .Status.ProgPercGlobal = 0 & mDset.Fields("ProgPercGlobal").Value
                ' These columns are copied directly rather than through the "0 &" form, so the
                ' null case is handled by an explicit test that stores 0.
                If IsDBNull(mDset.Fields("ErroCodigo").Value) Then
                    .Status.ErroCodigo = 0
                Else
                    .Status.ErroCodigo = mDset.Fields("ErroCodigo").Value
                End If
                .Status.ErroMensagem = "" & mDset.Fields("ErroMensagem").Value
                .Status.ErroOndeOcorreu = "" & mDset.Fields("ErroOndeOcorreu").Value
                .Status.ErroTipo = 0 & mDset.Fields("ErroTipo").Value
                .Competencia = 0 & mDset.Fields("Competencia").Value
                .CodFolha = "" & mDset.Fields("CodFolha").Value
                .CaracFolha = 0 & mDset.Fields("CaracFolha").Value
                ' Dates are carried as text here; SetControle writes an empty or blank value back
                ' as NULL.
                .DataInicioVigencia = "" & mDset.Fields("DataInicioVigencia").Value
                .CodCustomizacao = "" & mDset.Fields("CodCustomizacao").Value

                If IsDBNull(mDset.Fields("DesprezaMovOriginal").Value) Then
                    .DesprezaMovOriginal = 0
                Else
                    .DesprezaMovOriginal = mDset.Fields("DesprezaMovOriginal").Value
                End If
                If IsDBNull(mDset.Fields("DeduzPAQFeriasPerdido").Value) Then
                    .DeduzPAQFeriasPerdido = 0
                Else
                    .DeduzPAQFeriasPerdido = mDset.Fields("DeduzPAQFeriasPerdido").Value
                End If
                If IsDBNull(mDset.Fields("PermiteRescApropCalc").Value) Then
                    .PermiteRescApropCalc = 0
                Else
                    .PermiteRescApropCalc = mDset.Fields("PermiteRescApropCalc").Value
                End If
                .Monitoracao = mDset.Fields("Monitoracao").Value

                .CodAgrupamMatricula = "" & mDset.Fields("CodAgrupamMatricula").Value
                If IsDBNull(mDset.Fields("NumeroFilial").Value) Then
                    .NumeroFilial = 0
                Else
                    .NumeroFilial = mDset.Fields("NumeroFilial").Value
                End If
                .SelCodCargo = "" & mDset.Fields("SelCodCargo").Value
                .SelCodLotacao = "" & mDset.Fields("SelCodLotacao").Value
                .SelCodGPS = 0 & mDset.Fields("SelCodGPS").Value
                .SelCodSindicato = "" & mDset.Fields("SelCodSindicato").Value
                .SelTipoCalculo = 0 & mDset.Fields("SelTipoCalculo").Value
                .SelDataInicioIntervalo = "" & mDset.Fields("SelDataInicioIntervalo").Value
                .SelDataFimIntervalo = "" & mDset.Fields("SelDataFimIntervalo").Value
                .SelFeriasColetivas = mDset.Fields("SelFeriasColetivas").Value
                .SelFerColTemAbono = mDset.Fields("SelFerColTemAbono").Value
                .SelFerColTem13Salario = mDset.Fields("SelFerColTem13Salario").Value
                .SelIDRescColetiva = "" & mDset.Fields("SelIDRescColetiva").Value
                .DataProcessamento = "" & mDset.Fields("DataProcessamento").Value
                .SelMatriculaInicial = 0 & mDset.Fields("SelMatriculaInicial").Value
                .SelMatriculaFinal = 0 & mDset.Fields("SelMatriculaFinal").Value
                .SelCodEmpresa = "" & mDset.Fields("SelCodEmpresa").Value
                ' Cleared first so that, when the table has no SelMatriculas01 column, the
                ' property is empty rather than left with its initial value.
                .SelMatriculas = ""
                ' Only SelMatriculas01 is tested, but both halves are read, which matches
                ' SetControle writing the two columns together; a 250-character first half plus a
                ' 50-character second half gives a 300-character list.
                If f77ExisteColunaTabela("REM_CONTROLE_CALCULO", "SelMatriculas01") Then
                    .SelMatriculas = "" & mDset.Fields("SelMatriculas01").Value & mDset.Fields("SelMatriculas02").Value
                End If

            End With
        End If
        ' Runs whether or not a row was found, so the shared recordset never outlives the call.
        mDset.Close()
        mDset = Nothing

        Return mObj

    End Function

    '----------------------------------------------------------------------------------
    'Gravacao do Controle PDR
    '----------------------------------------------------------------------------------
    Public Sub SetControle(ByVal pObjeto As o77PDRInterface)

        Dim mscSQL As String = ""

        If mCnx Is Nothing Then
            Err.Raise(1002, "o77PDRControle:SetControle", vbNullString, ctErr, Nothing)
        End If

        If mTipoBanco = -1 Then
            Err.Raise(1020, "o77PDRControle:SetControle", vbNullString, ctErr, Nothing)
        End If

        ' The row is replaced by a DELETE followed by an INSERT on the same station number. If the
        ' INSERT raises, the station is left with no row, and GetControle then returns a default
        ' object.
        With pObjeto

            'Apago o objeto do oracle
            mscSQL = "DELETE FROM REM_CONTROLE_CALCULO"
            mscSQL = mscSQL & " WHERE NumeroEstacao = %" & .NumeroEstacao

            If oSQL.CR_Traduz(mscSQL, False) Then
                mCnx.Execute(M_sRdUnc & oSQL.CR_SQLGerado)
            Else
                Err.Raise(1019, "o77PDRControle:SetControle", oSQL.CR_MsgErro & vbNewLine & oSQL.CR_SQLGerado, ctErr, Nothing)
            End If

            ' There are 38 columns in the list, plus two when SelMatriculas01 exists, and the
            ' VALUES part below must keep the same order and count.
            mscSQL = "INSERT INTO REM_CONTROLE_CALCULO("
            mscSQL = mscSQL & "NumeroEstacao,"
            mscSQL = mscSQL & "Status,"
            mscSQL = mscSQL & "Operacao,"
            mscSQL = mscSQL & "Modo,"
            mscSQL = mscSQL & "ProgFase,"
            mscSQL = mscSQL & "ProgProcesso,"
            mscSQL = mscSQL & "ProgPercLocal,"
            mscSQL = mscSQL & "ProgPercGlobal,"
            mscSQL = mscSQL & "ErroCodigo,"
            mscSQL = mscSQL & "ErroMensagem,"
            mscSQL = mscSQL & "ErroOndeOcorreu,"
            mscSQL = mscSQL & "ErroTipo,"
            mscSQL = mscSQL & "Competencia,"
            mscSQL = mscSQL & "CodFolha,"
            mscSQL = mscSQL & "CaracFolha,"
            mscSQL = mscSQL & "DataInicioVigencia,"
            mscSQL = mscSQL & "CodCustomizacao,"
            mscSQL = mscSQL & "DesprezaMovOriginal,"
            mscSQL = mscSQL & "DeduzPAQFeriasPerdido,"
            mscSQL = mscSQL & "PermiteRescApropCalc,"
            mscSQL = mscSQL & "Monitoracao,"
            mscSQL = mscSQL & "CodAgrupamMatricula,"
            mscSQL = mscSQL & "NumeroFilial,"
            mscSQL = mscSQL & "SelCodCargo,"
            mscSQL = mscSQL & "SelCodLotacao,"
            mscSQL = mscSQL & "SelCodGPS,"
            mscSQL = mscSQL & "SelCodSindicato,"
            mscSQL = mscSQL & "SelTipoCalculo,"
            mscSQL = mscSQL & "SelDataInicioIntervalo,"
            mscSQL = mscSQL & "SelDataFimIntervalo,"
            mscSQL = mscSQL & "SelFeriasColetivas,"
            mscSQL = mscSQL & "SelFerColTemAbono,"
            mscSQL = mscSQL & "SelFerColTem13Salario,"
            mscSQL = mscSQL & "SelIDRescColetiva,"
            mscSQL = mscSQL & "DataProcessamento,"
            mscSQL = mscSQL & "SelMatriculaInicial,"
            mscSQL = mscSQL & "SelMatriculaFinal,"
            mscSQL = mscSQL & "SelCodEmpresa"
            ' The same column check guards both the column list and the values, so the two stay
            ' aligned; changing one guard without the other breaks the INSERT.
            If f77ExisteColunaTabela("REM_CONTROLE_CALCULO", "SelMatriculas01") Then
                mscSQL = mscSQL & ", SelMatriculas01"
                mscSQL = mscSQL & ", SelMatriculas02"
            End If
            mscSQL = mscSQL & ") VALUES ("

            ' Markers tag each value for CR_Traduz: % goes before integers, $[...] wraps text, #
            ' goes before the two percentage fields and @ goes before dates.
            mscSQL = mscSQL & "%" & .NumeroEstacao & ","
            ' Status is always inserted as 1, whatever pObjeto.Status.Codigo holds; SetStatus
            ' changes it afterwards.
            mscSQL = mscSQL & "%1,"
            mscSQL = mscSQL & "%" & .Operacao & ","
            mscSQL = mscSQL & "%" & .Modo & ","
            ' Each $[ is closed by the "]" at the start of the following line, so the bracket
            ' pairs span two statements.
            mscSQL = mscSQL & "$[" & .Status.ProgFase
            mscSQL = mscSQL & "],$[" & .Status.ProgProcesso
            ' Here the percentage fields use #, while SetProgresso writes the same two columns
            ' with %.
            mscSQL = mscSQL & "],#" & .Status.ProgPercLocal & ","
            mscSQL = mscSQL & "#" & .Status.ProgPercGlobal & ","
            mscSQL = mscSQL & "%" & .Status.ErroCodigo & ","
            mscSQL = mscSQL & "$[" & .Status.ErroMensagem & "],"
            mscSQL = mscSQL & "$[" & .Status.ErroOndeOcorreu & "],"
            mscSQL = mscSQL & "%" & .Status.ErroTipo
            mscSQL = mscSQL & ",%" & .Competencia & ","
            mscSQL = mscSQL & "$[" & .CodFolha & "],"
            mscSQL = mscSQL & "%" & .CaracFolha & ","
            ' A date that is empty or only spaces is written as a bare NULL; otherwise it is sent
            ' with the @ marker exactly as the caller formatted it.
            If Trim(.DataInicioVigencia) = "" Then
                mscSQL = mscSQL & "NULL,"
            Else
                mscSQL = mscSQL & "@" & .DataInicioVigencia & ","
            End If
            mscSQL = mscSQL & "$[" & .CodCustomizacao & "],"
            mscSQL = mscSQL & "%" & .DesprezaMovOriginal & ","
            mscSQL = mscSQL & "%" & .DeduzPAQFeriasPerdido & ","
            mscSQL = mscSQL & "%" & .PermiteRescApropCalc & ","
            mscSQL = mscSQL & "%" & .Monitoracao & ","
            mscSQL = mscSQL & "$[" & .CodAgrupamMatricula & "],"
            mscSQL = mscSQL & "%" & .NumeroFilial & ","
            mscSQL = mscSQL & "$[" & .SelCodCargo & "],"
            mscSQL = mscSQL & "$[" & .SelCodLotacao & "],"
            mscSQL = mscSQL & "%" & .SelCodGPS & ","
            mscSQL = mscSQL & "$[" & .SelCodSindicato & "],"
            mscSQL = mscSQL & "%" & .SelTipoCalculo & ","
            If Trim(.SelDataInicioIntervalo) = "" Then
                mscSQL = mscSQL & "NULL,"
            Else
                mscSQL = mscSQL & "@" & .SelDataInicioIntervalo & ","
            End If
            If Trim(.SelDataFimIntervalo) = "" Then
                mscSQL = mscSQL & "NULL,"
            Else
                mscSQL = mscSQL & "@" & .SelDataFimIntervalo & ","
            End If
            mscSQL = mscSQL & "%" & .SelFeriasColetivas & ","
            mscSQL = mscSQL & "%" & .SelFerColTemAbono & ","
            mscSQL = mscSQL & "%" & .SelFerColTem13Salario & ","
            mscSQL = mscSQL & "$[" & .SelIDRescColetiva & "],"
            ' DataProcessamento follows the same blank-to-NULL rule as the other dates.
            If Trim(.DataProcessamento) = "" Then
                mscSQL = mscSQL & "NULL,"
            Else
                mscSQL = mscSQL & "@" & .DataProcessamento & ","
            End If
            mscSQL = mscSQL & "%" & .SelMatriculaInicial & ","
            mscSQL = mscSQL & "%" & .SelMatriculaFinal & ","
            mscSQL = mscSQL & "$[" & .SelCodEmpresa & "]"
            If f77ExisteColunaTabela("REM_CONTROLE_CALCULO", "SelMatriculas01") Then
                ' The list is split into two slices of up to 250 characters. A 300-character value
                ' gives 250 and 50, a 100-character value gives 100 and an empty string, and
                ' anything past the 500th character is not stored.
                mscSQL = mscSQL & ",$[" & Mid(.SelMatriculas, 1, 250) & "]"
                mscSQL = mscSQL & ",$[" & Mid(.SelMatriculas, 251, 250) & "]"
            End If
            mscSQL = mscSQL & ")"

        End With

        ' The DELETE has already run by now, so a translation failure here raises 1019 after the
        ' old row is gone.
        If oSQL.CR_Traduz(mscSQL, False) Then
            mCnx.Execute(M_sRdUnc & oSQL.CR_SQLGerado)
        Else
            Err.Raise(1019, "o77PDRControle:SetControle", oSQL.CR_MsgErro & vbNewLine & oSQL.CR_SQLGerado, ctErr, Nothing)
        End If

    End Sub

    '----------------------------------------------------------------------------------
    'Atualiza o Status
    '----------------------------------------------------------------------------------
    Public Sub SetStatus(ByVal pNroEstacao As Short, ByVal pStatus As Short)

        Dim mscSQL As String = ""

        If mCnx Is Nothing Then
            Err.Raise(1002, "o77PDRControle:SetStatus", vbNullString, ctErr, Nothing)
        End If

        If mTipoBanco = -1 Then
            Err.Raise(1020, "o77PDRControle:SetStatus", vbNullString, ctErr, Nothing)
        End If

        ' Only Status changes. If no row exists for the station, the UPDATE affects nothing and no
        ' error is raised, so SetControle must have created the row first.
        mscSQL = "UPDATE REM_CONTROLE_CALCULO"
        mscSQL = mscSQL & " SET Status = %" & pStatus
        mscSQL = mscSQL & " WHERE NumeroEstacao = %" & pNroEstacao

        If oSQL.CR_Traduz(mscSQL, False) Then
            mCnx.Execute(M_sRdUnc & oSQL.CR_SQLGerado)
        Else
            Err.Raise(1019, "o77PDRControle:SetStatus", oSQL.CR_MsgErro & vbNewLine & oSQL.CR_SQLGerado, ctErr, Nothing)
        End If

    End Sub

    '----------------------------------------------------------------------------------
    'Usado para consulta de Status
    '----------------------------------------------------------------------------------
    Public Function GetStatus(ByVal pNroEstacao As Short) As o77PDRStatus

        ' Created before the query, so when the station has no row the caller gets this unfilled
        ' status object.
        Dim lStatus As New o77PDRStatus
        Dim mscSQL As String = ""
        Dim lfStatusCodigo As ADODB.Field
        Dim lfProgFase As ADODB.Field
        Dim lfProgProcesso As ADODB.Field
        Dim lfProgPercLocal As ADODB.Field
        Dim lfProgPercGlobal As ADODB.Field
        Dim lfErroCodigo As ADODB.Field
        Dim lfErroMensagem As ADODB.Field
        Dim lfErroOndeOcorreu As ADODB.Field
        Dim lfErroTipo As ADODB.Field

        If mCnx Is Nothing Then
            Err.Raise(1002, "o77PDRControle:GetStatus", vbNullString, ctErr, Nothing)
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, "o77PDRControle:GetStatus", vbNullString, ctErr, Nothing)
        End If

        Err.Clear()

        ' The column order in this SELECT is relied on by the ordinal Fields(0) to Fields(8)
        ' lookups below; reordering the list swaps the values.
        mscSQL = "SELECT Status, ProgFase, ProgProcesso, ProgPercLocal, ProgPercGlobal, ErroCodigo, ErroMensagem, ErroOndeOcorreu, ErroTipo FROM REM_CONTROLE_CALCULO"
        mscSQL = mscSQL & " WHERE NumeroEstacao = %" & pNroEstacao

        If oSQL.CR_Traduz(mscSQL, False) Then
            mDset = mCnx.Execute(M_sRdUnc & oSQL.CR_SQLGerado, , 0)
        Else
            Err.Raise(1019, "o77PDRControle:GetStatus", oSQL.CR_MsgErro & vbNewLine & oSQL.CR_SQLGerado, ctErr, Nothing)
        End If

        ' The Field objects are taken once, before the EOF test, and read through below instead of
        ' looking each one up by name.
        lfStatusCodigo = mDset.Fields(0)
        lfProgFase = mDset.Fields(1)
        lfProgProcesso = mDset.Fields(2)
        lfProgPercLocal = mDset.Fields(3)
        lfProgPercGlobal = mDset.Fields(4)
        lfErroCodigo = mDset.Fields(5)
        lfErroMensagem = mDset.Fields(6)
        lfErroOndeOcorreu = mDset.Fields(7)
        lfErroTipo = mDset.Fields(8)

        If Not mDset.EOF Then
            With lStatus
                ' The same "0 &" and "" & conversions as GetControle make null columns read as 0
                ' or empty text.
                .Codigo = 0 & lfStatusCodigo.Value
                .ProgFase = "" & lfProgFase.Value
                .ProgProcesso = "" & lfProgProcesso.Value
                .ProgPercLocal = 0 & lfProgPercLocal.Value
                .ProgPercGlobal = 0 & lfProgPercGlobal.Value
                ' ErroCodigo is assigned directly, so its null case gets an explicit 0.
                If IsDBNull(lfErroCodigo.Value) Then
                    .ErroCodigo = 0
                Else
                    .ErroCodigo = lfErroCodigo.Value
                End If
                .ErroMensagem = "" & lfErroMensagem.Value
                .ErroOndeOcorreu = "" & lfErroOndeOcorreu.Value
                .ErroTipo = 0 & lfErroTipo.Value
            End With
        End If

        ' The recordset is closed and released even when no row matched.
        mDset.Close()
        mDset = Nothing

        Return lStatus

    End Function

    '-----------------------------------------------------
    'Atualiza o Status de Processamento da Estacao
    '-----------------------------------------------------
    Public Sub SetProgresso(ByVal pNroEstacao As Short, ByVal pFase As String, ByVal pProc As String, ByVal pPerc As Short, ByVal pPercGbl As Short)

        Dim mscSQL As String = ""

        If mCnx Is Nothing Then
            Err.Raise(1002, "o77PDRControle:SetProgresso", vbNullString, ctErr, Nothing)
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, "o77PDRControle:SetProgresso", vbNullString, ctErr, Nothing)
        End If

        ' Updates the four progress columns together; the two text values are wrapped in $[...]
        ' and the percentages are tagged with %.
        mscSQL = "UPDATE REM_CONTROLE_CALCULO"
        mscSQL = mscSQL & " SET ProgFase = $[" & pFase
        mscSQL = mscSQL & "],ProgProcesso = $[" & pProc
        mscSQL = mscSQL & "],ProgPercLocal = %" & pPerc
        mscSQL = mscSQL & ",ProgPercGlobal = %" & pPercGbl
        ' As with SetStatus, a station with no row is left unchanged and no error is raised.
        mscSQL = mscSQL & " WHERE NumeroEstacao = %" & pNroEstacao

        If oSQL.CR_Traduz(mscSQL, False) Then
            mCnx.Execute(M_sRdUnc & oSQL.CR_SQLGerado)
        Else
            Err.Raise(1019, "o77PDRControle:SetProgresso", oSQL.CR_MsgErro & vbNewLine & oSQL.CR_SQLGerado, ctErr, Nothing)
        End If

    End Sub

    '-----------------------------------------------------
    'Atualiza os Campos da Mensagem de Erro
    '-----------------------------------------------------
    Public Sub SetMensagem(ByVal pNroEstacao As Short, ByVal pNro As Integer, ByVal pMsg As String, ByVal pOnde As String, ByVal pTipo As Short)

        Dim mscSQL As String = ""

        If mCnx Is Nothing Then
            Err.Raise(1002, "o77PDRControle:SetMensagem", vbNullString, ctErr, Nothing)
        End If
        If mTipoBanco = -1 Then
            Err.Raise(1020, "o77PDRControle:SetMensagem", vbNullString, ctErr, Nothing)
        End If

        ' Unlike the other methods, this one builds the final SQL itself, with M_sRdUnc at the
        ' front, and never calls CR_Traduz. The numbers go in as plain literals and the two texts
        ' go inside single quotes.
        mscSQL = M_sRdUnc & "UPDATE REM_CONTROLE_CALCULO"
        mscSQL = mscSQL & " SET ErroCodigo = " & pNro
        ' The message is cut to its first 250 characters and the location to its first 30 before
        ' oLib.CR_fCheckTexto sees them; a 300-character message is stored as its first 250.
        mscSQL = mscSQL & ",ErroMensagem = '" & oLib.CR_fCheckTexto(Left(pMsg, 250)) & "'"
        mscSQL = mscSQL & ",ErroOndeOcorreu = '" & oLib.CR_fCheckTexto(Left(pOnde, 30)) & "'"
        mscSQL = mscSQL & ",ErroTipo = " & pTipo
        mscSQL = mscSQL & " WHERE NumeroEstacao = " & pNroEstacao

        'Executo
        mCnx.Execute(mscSQL)

    End Sub

    '-----------------------------------------------------
    'Inicializacao
    '-----------------------------------------------------
    Private Sub Class_Initialize_VB6()

    End Sub

    '-----------------------------------------------------
    'Liberacao
    '-----------------------------------------------------
    Private Sub Class_Terminate_VB6()
        ' Errors are suppressed so that releasing the references never raises during Dispose.
        On Error Resume Next
        ' Only the references are cleared; the connection is not closed here, so it stays usable
        ' by whoever supplied it.
        mDset = Nothing
        mCnx = Nothing
    End Sub

    ''' <summary>
    ''' Setting mTipoBanco to -1 makes every method refuse to run until BDClasse is assigned.
    ''' </summary>
    Public Sub New()
        MyBase.New()
        mCnx = Nothing
        mDset = Nothing
        mTipoBanco = -1
        Class_Initialize_VB6()
    End Sub


#Region " Inicialização - Liberação "

    '--------------------------------
    '''' <summary>
    ''''   Destrói o objeto
    '''' </summary>
    ''''
    ''''   NOME: Dispose() / Trn: 64880 / Data: 04/02/2008
    '--------------------------------
    Public Overloads Sub Dispose() Implements IDisposable.Dispose
        '---
        Dispose(True)
        '---
        GC.SuppressFinalize(Me)
    End Sub

    '-----------------------------------------------------
    ' Terminate
    '-----------------------------------------------------
    Protected Overridable Overloads Sub Dispose(ByVal disposing As Boolean)

        '---
        Class_Terminate_VB6()

    End Sub

#End Region


End Class
