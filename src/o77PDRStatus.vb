Option Strict Off
Option Explicit On

''' <summary>
''' Status and progress that the engine reports for one run: the status code, phase and process
''' text, local and global percentages, and details of any error.
''' </summary>
Friend Class o77PDRStatus

    Private Const ctObj As String = "o77PDRStatus"

    ''' <summary>
    ''' Checked against PDRStatusEnum.pdr_Abortar on every progress event so that a run can be
    ''' stopped mid-way.
    ''' </summary>
    Private mCodStatus As Short    'Código de Código de Status do Serviço
    Private mProgFase As String    'Texto descritico da Fase atual do Serviço
    Private mProgProcesso As String    'Texto descritico do processo em andamento
    ''' <summary>
    ''' The 0-100 range is not enforced here. The setter stores any Short.
    ''' </summary>
    Private mProgPercLocal As Short    'Porcentagem local do Processamento (0-100)
    Private mProgPercGlobal As Short    'Porcentagem global do Processamento (0-100)
    Private mErroCodigo As Integer    'Código do erro ocorrido
    ''' <summary>
    ''' Only ever holds text that is assigned. Starts as "".
    ''' </summary>
    Private mErroMensagem As String    'Mensagem descritiva do erro (em Inglês)
    Private mErroOndeOcorreu As String    'Indicativo de onde ocorreu o erro
    ''' <summary>
    ''' Starts at 0, like every numeric field, until a value is set.
    ''' </summary>
    Private mErroTipo As Short    'Tipo do erro

    '=== ESTAS PROPRIEDADES SERVEM PARA O RETORNO DO STATUS ===

    Public Property Codigo() As Short
        Get
            Codigo = mCodStatus
        End Get
        Set(ByVal Value As Short)
            mCodStatus = Value
        End Set
    End Property

    '= PROGRESSO ====================================================================
    Public Property ProgFase() As String
        Get
            ProgFase = mProgFase
        End Get
        Set(ByVal Value As String)
            mProgFase = Value
        End Set
    End Property

    Public Property ProgProcesso() As String
        Get
            ProgProcesso = mProgProcesso
        End Get
        Set(ByVal Value As String)
            mProgProcesso = Value
        End Set
    End Property

    Public Property ProgPercLocal() As Short
        Get
            ProgPercLocal = mProgPercLocal
        End Get
        Set(ByVal Value As Short)
            mProgPercLocal = Value
        End Set
    End Property

    Public Property ProgPercGlobal() As Short
        Get
            ProgPercGlobal = mProgPercGlobal
        End Get
        Set(ByVal Value As Short)
            mProgPercGlobal = Value
        End Set
    End Property

    '= ERRO =========================================================================

    Public Property ErroCodigo() As Integer
        Get
            ErroCodigo = mErroCodigo
        End Get
        Set(ByVal Value As Integer)
            mErroCodigo = Value
        End Set
    End Property

    Public Property ErroMensagem() As String
        Get
            ErroMensagem = mErroMensagem
        End Get
        Set(ByVal Value As String)
            mErroMensagem = Value
        End Set
    End Property

    Public Property ErroOndeOcorreu() As String
        Get
            ErroOndeOcorreu = mErroOndeOcorreu
        End Get
        Set(ByVal Value As String)
            mErroOndeOcorreu = Value
        End Set
    End Property

    Public Property ErroTipo() As Short
        Get
            ErroTipo = mErroTipo
        End Get
        Set(ByVal Value As Short)
            mErroTipo = Value
        End Set
    End Property

    ''' <summary>
    ''' The string fields start as "" so callers reading them before any progress or error arrives
    ''' get an empty string, not Nothing.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        mProgFase = ""
        mProgProcesso = ""
        mErroMensagem = ""
        mErroOndeOcorreu = ""
    End Sub

End Class
