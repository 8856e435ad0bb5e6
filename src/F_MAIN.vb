' Main starts the program: it initializes the VB6 support library and visual styles, creates the
' shared call object, and fills the active login from the command line. It then sets version and
' module globals, and turns debug mode on when the option code after the company code contains
' "DBG". Unless a debugger is attached, the command line must contain "CTR". Configuration,
' connection, login, license and boot-up then run in order, and the main window loads only if
' every step returns True.
Option Strict Off
Option Explicit On

Module F_MAIN
    '******************************************************************************
    '*    Função        : Main                                             05.07.05
    '*    Objetivo      : Função de entrada no programa                    06.07.05
    '*
    '*
    '*    Retorno       : "F_MAIN.Main()"
    '******************************************************************************
    <STAThread()>
    Public Sub Main()

        Dim WSDbg As Short
        Dim WCommand As String

        On Error Resume Next

        WCommand = ""

        VisualBasic6_Support.EnsureVB6LibraryInitialization()

        System.Windows.Forms.Application.EnableVisualStyles()

        F_CtrPdrLib.oPDRCall = New o77PDRCall

        Dim sPropriedades(0) As String

        ' Backslash wins over slash as separator; for "x\SRC\3\USR\2\ABCDBG" fields 1 to 5 give
        ' source SRC, station 3, user USR, level 2, company ABC and option code "DBG".
        gsCommand = Command()
        If (InStr(gsCommand, "\") > 0) Then
            sPropriedades = gsCommand.Split("\"c)
        ElseIf (InStr(gsCommand, "/") > 0) Then
            sPropriedades = gsCommand.Split("/"c)
        End If

        If Not IsNothing(sPropriedades) Then
            If (UBound(sPropriedades) > 0) Then
                HConexLoginAtivo.FonteDados = sPropriedades(1) & ""
                ' Prefixing "0" makes an empty field convert to 0 instead of failing, while "7"
                ' becomes "07", which is 7.
                HConexLoginAtivo.NroEstacao = CShort(0 & sPropriedades(2))
                HConexLoginAtivo.UserID = sPropriedades(3) & ""
                HConexLoginAtivo.UsrNivel = CShort(0 & sPropriedades(4))
                HConexLoginAtivo.CodEmpresa = Left(sPropriedades(5), 3)
                If sPropriedades(5).Length > 3 Then
                    WCommand = Mid(sPropriedades(5), 4, 3)
                End If
            End If
        End If

        'Debug
        WSDbg = InStr(WCommand, "DBG")

        'Seta a versão ativa
        HSIS.VERSAO = My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor
        HSIS.Custom = False

        HSIS.NroChaveModKey = 0
        HSIS.NroModulo = 6

        'Iniciando as variaveis
        F_RSD_Ligado = False

        'Verifica se foi informado o debug via linha de comando
        If WSDbg Then
            F_RSD_Ligado = True
        End If

        'Linha de Comando
        WCommand = Command()

        'Busca Sistema DOS
        WSDbg = InStr(WCommand, "CTR")
        ' WCommand now holds the whole command line, so "CTR" may appear anywhere in it; without
        ' it, error 18 is shown and the program ends.
        If WSDbg = 0 And Not Debugger.IsAttached Then
            oErr.CR_ExibeErros(18, "", vbCritical, "Main", 1)
            Exit Sub
        End If

        ' Each step exits Main on False, so later steps run only after earlier ones succeed.
        If Not CR_f77BuscaConfiguracao() Then Exit Sub

        ' Abre a Conexao
        If Not CR_f77AbreConexao(0, False, 0, False, "", "") Then Exit Sub

        Dim WSDesativarSeguranca As Boolean
        Dim WNaoPermitirSuper As Boolean
        Dim WSenhaSuper As String

        WSDesativarSeguranca = False
        WNaoPermitirSuper = False
        WSenhaSuper = ""

        If Not CR_f77Login(WSDesativarSeguranca, WNaoPermitirSuper, WSenhaSuper) Then
            Exit Sub
        End If

        If Not CR_f77VerificaLicenca(0, 0) Then Exit Sub

        If Not CR_f77BootUp() Then
            Exit Sub
        End If

        ' Exibe janela principal
        VBLibrary.VB6Methods.Load6(MDIPdr)

    End Sub

End Module
