Option Strict Off
Option Explicit On

Module CR77LibSistema
    '******************************************************************************
    '*    Globais do sistema: a sessão ativa, a configuração e os objetos comuns
    '******************************************************************************

    ''' <summary>The signed-in session, as the command line gives it.</summary>
    Public Structure TConexLogin
        ''' <summary>
        ''' Names the CtrPdr.ini section that CR_f77BuscaConfiguracao reads, compared without regard
        ''' to case, so it must be set before that call.
        ''' </summary>
        Public FonteDados As String
        ''' <summary>
        ''' CR_f77BootUp copies this into HSIS.NroEstacao.
        ''' </summary>
        Public NroEstacao As Short
        ''' <summary>
        ''' CR_f77Login refuses a value that is Nothing, empty or only spaces.
        ''' </summary>
        Public UserID As String
        Public UsrNivel As Short
        Public CodEmpresa As String
    End Structure

    ''' <summary>The program's settings and its open connection.</summary>
    Public Structure TSistema
        Public VERSAO As String
        Public Custom As Boolean
        ''' <summary>
        ''' Passed with NroModulo to the key check in CR_f77VerificaLicenca.
        ''' </summary>
        Public NroChaveModKey As Short
        Public NroModulo As Short
        Public NroEstacao As Short
        ''' <summary>
        ''' Filled from the BDCnxString key of the ini section and opened as-is by
        ''' CR_f77AbreConexao.
        ''' </summary>
        Public BDCnxString As String
        Public BDClasse As Short
        Public BDMetodo As String
        ''' <summary>
        ''' Replaced by a new object on each CR_f77AbreConexao; oFAD and f77ExisteColunaTabela work
        ''' on whichever object is here when they run.
        ''' </summary>
        Public BDConexao As ADODB.Connection
        Public DiretorioRoot As String      'Com o separador no fim
        ''' <summary>
        ''' Always an absolute path once CR_f77BuscaConfiguracao succeeds: blank means the system
        ''' temp folder, and a relative one is taken from the program's folder.
        ''' </summary>
        Public DiretorioTemp As String
    End Structure

    Public gsCommand As String
    Public HConexLoginAtivo As TConexLogin
    Public HSIS As TSistema
    Public F_RSD_Ligado As Boolean
    ''' <summary>Put before each SQL statement; PostgreSQL needs none.</summary>
    Public M_sRdUnc As String = ""

    Public oErr As New CRErro80.crErrorHandler
    Public oSQL As New CRSql80.CRSql
    Public oLib As New CRLib80.CRLib
    ''' <summary>
    ''' Stays Nothing until CR_f77BootUp creates it.
    ''' </summary>
    Public oFAD As CRFad80.CRFad

    '******************************************************************************
    '*    Função        : CR_f77BuscaConfiguracao
    '*    Objetivo      : Lê do arquivo CtrPdr.ini, ao lado do programa, a seção da
    '*                    fonte de dados da linha de comando para HSIS
    '******************************************************************************
    Public Function CR_f77BuscaConfiguracao() As Boolean
        ' Any failure (no ini file, a BDClasse that is not a number, the 1003 raised below) is
        ' shown and turns into False.
        On Error GoTo TrataErro

        Dim lPasta As String = My.Application.Info.DirectoryPath
        Dim lSecao As String = ""
        Dim lAchou As Boolean = False

        For Each lLinha As String In IO.File.ReadAllLines(IO.Path.Combine(lPasta, "CtrPdr.ini"))
            lLinha = lLinha.Trim
            ' A "[" line starts a new section, even with no match; Trim strips brackets from both
            ' ends, so "[Prod]" gives "Prod".
            If lLinha.StartsWith("[") Then
                lSecao = lLinha.Trim("["c, "]"c)
            ElseIf lSecao <> "" AndAlso String.Compare(lSecao, HConexLoginAtivo.FonteDados & "", True) = 0 AndAlso InStr(lLinha, "=") > 0 Then
                ' Set by any key=value line in the matching section, known key or not; a matching
                ' section with no such line still counts as not configured.
                lAchou = True
                ' The value is everything after the first "=". For example,
                ' "BDCnxString=Host=db;Database=rh" gives key BDCNXSTRING and value
                ' "Host=db;Database=rh".
                Dim lValor As String = Mid(lLinha, InStr(lLinha, "=") + 1).Trim
                ' Keys match in any case; unknown keys leave HSIS unchanged.
                Select Case UCase(Left(lLinha, InStr(lLinha, "=") - 1).Trim)
                    Case "BDCNXSTRING" : HSIS.BDCnxString = lValor
                    Case "BDCLASSE" : HSIS.BDClasse = CShort(lValor)
                    Case "BDMETODO" : HSIS.BDMetodo = lValor
                    Case "DIRETORIOROOT" : HSIS.DiretorioRoot = lValor
                    Case "DIRETORIOTEMP" : HSIS.DiretorioTemp = lValor
                End Select
            End If
        Next

        If Not lAchou Then
            ' Err.Raise jumps to TrataErro, so the message is shown there and the function returns
            ' False.
            Err.Raise(1003, "CR_f77BuscaConfiguracao", "Fonte de dados não configurada: " & HConexLoginAtivo.FonteDados)
        End If

        ' Combine keeps a rooted path and joins a relative one to the program folder; the
        ' trim-then-append leaves exactly one separator. For example, with the program in
        ' /opt/app, "dados//" gives "/opt/app/dados/", and an empty value gives "/opt/app/".
        HSIS.DiretorioRoot = IO.Path.GetFullPath(IO.Path.Combine(lPasta, HSIS.DiretorioRoot & "")).TrimEnd(IO.Path.DirectorySeparatorChar) & IO.Path.DirectorySeparatorChar
        If HSIS.DiretorioTemp & "" = "" Then
            HSIS.DiretorioTemp = IO.Path.GetTempPath()
        Else
            HSIS.DiretorioTemp = IO.Path.GetFullPath(IO.Path.Combine(lPasta, HSIS.DiretorioTemp))
        End If

        ' Returns before the label, so a successful run never reaches the error display.
        Return True

TrataErro:
        oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "CR_f77BuscaConfiguracao", 1)
        Return False
    End Function

    '******************************************************************************
    '*    Função        : CR_f77AbreConexao
    '*    Objetivo      : Abre HSIS.BDConexao com HSIS.BDCnxString. Os argumentos
    '*                    da chamada não mudam a conexão aqui
    '******************************************************************************
    Public Function CR_f77AbreConexao(ByVal pNroConexao As Short, ByVal pExclusiva As Boolean, ByVal pTimeout As Integer, ByVal pSilenciosa As Boolean, ByVal pUsuario As String, ByVal pSenha As String) As Boolean
        On Error GoTo TrataErro

        ' Reads only HSIS.BDCnxString, so CR_f77BuscaConfiguracao must have succeeded first. A
        ' failed Open still leaves the new, unopened object in HSIS.BDConexao.
        HSIS.BDConexao = New ADODB.Connection
        HSIS.BDConexao.Open(HSIS.BDCnxString)
        Return True

TrataErro:
        oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "CR_f77AbreConexao", 1)
        Return False
    End Function

    '******************************************************************************
    '*    Função        : CR_f77Login
    '*    Objetivo      : O usuário vem identificado pelo menu do sistema; sem usuário
    '*                    na linha de comando o início é recusado
    '******************************************************************************
    Public Function CR_f77Login(ByVal pDesativarSeguranca As Boolean, ByVal pNaoPermitirSuper As Boolean, ByVal pSenhaSuper As String) As Boolean
        ' Appending "" turns a Nothing UserID into "" so Trim cannot fail; the three arguments
        ' play no part in the result.
        If Trim(HConexLoginAtivo.UserID & "") = "" Then
            oErr.CR_ExibeErros(1004, "Usuário não informado.", vbCritical, "CR_f77Login", 1)
            Return False
        End If
        Return True
    End Function

    '******************************************************************************
    '*    Função        : CR_f77VerificaLicenca
    '*    Objetivo      : Confere a chave de licença do módulo
    '******************************************************************************
    Public Function CR_f77VerificaLicenca(ByVal pOpcao1 As Short, ByVal pOpcao2 As Short) As Boolean
        Dim lChave As New CRChave80.CRChaveModulo

        ' The result and the message shown both come from CRChaveModulo; 16 is the critical icon
        ' value.
        If lChave.CR_fVerificaChave(HSIS.NroChaveModKey, HSIS.NroModulo) Then Return True

        oErr.CR_ExibeErros(1005, lChave.CR_MsgErro, 16, "CR_f77VerificaLicenca", 1)
        Return False
    End Function

    '******************************************************************************
    '*    Função        : CR_f77BootUp
    '*    Objetivo      : Prepara a sessão para a janela principal
    '******************************************************************************
    Public Function CR_f77BootUp() As Boolean
        On Error GoTo TrataErro

        HSIS.NroEstacao = HConexLoginAtivo.NroEstacao
        oFAD = New CRFad80.CRFad
        ' oFAD keeps this object, so a later CR_f77AbreConexao gives oFAD nothing new; with no
        ' connection open yet it holds Nothing.
        oFAD.BDConexao = HSIS.BDConexao
        Return True

TrataErro:
        oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "CR_f77BootUp", 1)
        Return False
    End Function

    '******************************************************************************
    '*    Função        : f77ExisteColunaTabela
    '*    Objetivo      : True quando a tabela tem a coluna no banco aberto
    '******************************************************************************
    Public Function f77ExisteColunaTabela(ByVal pTabela As String, ByVal pColuna As String) As Boolean
        ' No error handler: a closed or missing connection raises to the caller instead of
        ' returning False.
        Dim lCmd As New ADODB.Command
        Dim lRs As ADODB.Recordset

        lCmd.ActiveConnection = HSIS.BDConexao
        ' Both names are compared in lower case, and only in the current schema, so a table in
        ' another schema reads as missing. The "?" markers take pTabela and pColuna in that order.
        lCmd.CommandText = "SELECT 1 FROM information_schema.columns WHERE table_schema = current_schema()" &
            " AND lower(table_name) = lower(?) AND lower(column_name) = lower(?)"
        lRs = lCmd.Execute(, New Object() {pTabela, pColuna})
        ' Any row means the column exists; no row gives False.
        f77ExisteColunaTabela = Not lRs.EOF
        lRs.Close()
    End Function

End Module
