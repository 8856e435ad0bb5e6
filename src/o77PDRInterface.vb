' Holds, as plain get/set properties over private fields, the parameters of one processing
' request: the operation and call mode, a status object, payroll settings, run options and
' selection filters. No value is checked or converted here; o77PDRCall.CR_Operacao reads these
' properties and does the conversions itself, turning the Short flags into Booleans and
' SelTipoCalculo into crEnumTipoCalculo. String fields start as empty strings and mStatus starts
' as a new o77PDRStatus, so a new instance returns no Nothing until a caller assigns one.
Option Strict Off
Option Explicit On

Imports ADODB
Imports CRPDR80
Imports CRErro80.crErrorHandler
Friend Class o77PDRInterface

    Private Const ctObj As String = "o77PDRInterface"

    '------------------------------------------------
    ' Variáveis da o77PDRInterface
    '------------------------------------------------
    Private mNumeroEstacao As Short        'Número de identificação único


    '----------------------------------
    ' Propriedades recebidas do Cliente
    '----------------------------------
    Private mOperacao As crEnumPDROperacao
    Private mModo As crEnumPDRChamada

    ''' <summary>
    ''' Built with the instance, so Status is Nothing only if a caller assigns Nothing; the
    ''' o77PDRStatus constructor sets its own text fields to empty strings.
    ''' </summary>
    Private mStatus As New o77PDRStatus

    ''' <summary>
    ''' The eight settings from here to mPermiteRescApropCalc are stored for callers, but
    ''' CR_Operacao copies none of them to the processor.
    ''' </summary>
    Private mCompetencia As Integer
    Private mCodFolha As String = ""
    Private mCaracFolha As Short
    Private mDataInicioVigencia As String = ""
    Private mCodCustomizacao As String = ""
    Private mDesprezaMovOriginal As Short
    Private mDeduzPAQFeriasPerdido As Short
    Private mPermiteRescApropCalc As Short

    '----------------------------------
    ' Opções para execução do Cálculo
    '----------------------------------
    Private mMonitoracao As Short
    ''' <summary>
    ''' Copied to the processor's CR_iCodAgrupMatricula, as NumeroFilial below is copied to
    ''' CR_iNroFilial.
    ''' </summary>
    Private mCodAgrupamMatricula As String = ""
    Private mNumeroFilial As Short
    '----------------------------------
    ' Opções de seleção de servidores
    '----------------------------------
    Private mSelCodCargo As String = ""
    Private mSelCodLotacao As String = ""
    Private mSelCodGPS As Short
    Private mSelCodSindicato As String = ""
    ''' <summary>
    ''' Kept as a Short; CR_Operacao converts it with CType, which does no range check, so any
    ''' value, for example 7, reaches the processor as a crEnumTipoCalculo.
    ''' </summary>
    Private mSelTipoCalculo As Short
    ''' <summary>
    ''' Dates are kept as text and passed on unchanged; nothing here parses them or checks that the
    ''' start comes before the end.
    ''' </summary>
    Private mSelDataInicioIntervalo As String = ""
    Private mSelDataFimIntervalo As String = ""
    ''' <summary>
    ''' These three flags are Shorts that CR_Operacao turns into Booleans: 0 gives False, any other
    ''' value gives True.
    ''' </summary>
    Private mSelFeriasColetivas As Short
    Private mSelFerColTemAbono As Short
    Private mSelFerColTem13Salario As Short
    Private mSelIDRescColetiva As String = ""
    Private mDataProcessamento As String = ""

    ''' <summary>
    ''' The initial and final numbers are passed unchanged; nothing here checks that the initial one
    ''' is not above the final one.
    ''' </summary>
    Private mSelMatriculaInicial As Integer
    Private mSelMatriculaFinal As Integer
    ''' <summary>
    ''' Can become Nothing through the setter; CR_Operacao appends an empty string, so the processor
    ''' receives "" in that case.
    ''' </summary>
    Private mSelMatriculas As String = ""
    '-------------------------------------------------------
    ' Propriedade Código da Empresa
    '-------------------------------------------------------
    Private mSelCodEmpresa As String = ""

    ''' <summary>
    ''' CR_Operacao does not read this property; o77PDRCall takes its station key from its own
    ''' CR_NroEstacao.
    ''' </summary>
    Public Property NumeroEstacao() As Short
        Get
            NumeroEstacao = mNumeroEstacao
        End Get
        Set(ByVal Value As Short)
            mNumeroEstacao = Value
        End Set
    End Property

    ''' <summary>
    ''' Picks the action in CR_Operacao: 0 calculates, crCancelamento cancels, and every other value
    ''' runs the totality check.
    ''' </summary>
    Public Property Operacao() As crEnumPDROperacao
        Get
            Operacao = mOperacao
        End Get
        Set(ByVal Value As crEnumPDROperacao)
            mOperacao = Value
        End Set
    End Property

    ''' <summary>
    ''' Passed unchanged to whichever of the three processor methods Operacao selects.
    ''' </summary>
    Public Property Modo() As crEnumPDRChamada
        Get
            Modo = mModo
        End Get
        Set(ByVal Value As crEnumPDRChamada)
            mModo = Value
        End Set
    End Property

    Public Property Status() As o77PDRStatus
        Get
            Status = mStatus
        End Get
        Set(ByVal Value As o77PDRStatus)
            ' Stores the reference it is given, so code still holding the previous o77PDRStatus
            ' keeps changing that old object, not the new one.
            mStatus = Value
        End Set
    End Property

    Public Property Competencia() As Integer
        Get
            Competencia = mCompetencia
        End Get
        Set(ByVal Value As Integer)
            mCompetencia = Value
        End Set
    End Property

    Public Property CodFolha() As String
        Get
            CodFolha = mCodFolha
        End Get
        Set(ByVal Value As String)
            mCodFolha = Value
        End Set
    End Property

    Public Property CaracFolha() As Short
        Get
            CaracFolha = mCaracFolha
        End Get
        Set(ByVal Value As Short)
            mCaracFolha = Value
        End Set
    End Property

    Public Property DataInicioVigencia() As String
        Get
            DataInicioVigencia = mDataInicioVigencia
        End Get
        Set(ByVal Value As String)
            mDataInicioVigencia = Value
        End Set
    End Property

    Public Property CodCustomizacao() As String
        Get
            CodCustomizacao = mCodCustomizacao
        End Get
        Set(ByVal Value As String)
            mCodCustomizacao = Value
        End Set
    End Property

    Public Property DesprezaMovOriginal() As Short
        Get
            DesprezaMovOriginal = mDesprezaMovOriginal
        End Get
        Set(ByVal Value As Short)
            mDesprezaMovOriginal = Value
        End Set
    End Property

    Public Property DeduzPAQFeriasPerdido() As Short
        Get
            DeduzPAQFeriasPerdido = mDeduzPAQFeriasPerdido
        End Get
        Set(ByVal Value As Short)
            mDeduzPAQFeriasPerdido = Value
        End Set
    End Property

    Public Property PermiteRescApropCalc() As Short
        Get
            PermiteRescApropCalc = mPermiteRescApropCalc
        End Get
        Set(ByVal Value As Short)
            mPermiteRescApropCalc = Value
        End Set
    End Property

    ''' <summary>
    ''' CR_Operacao tests this as Monitoracao &lt;&gt; 0, so any nonzero value, not only 1, turns
    ''' monitoring on.
    ''' </summary>
    Public Property Monitoracao() As Short
        Get
            Monitoracao = mMonitoracao
        End Get
        Set(ByVal Value As Short)
            mMonitoracao = Value
        End Set
    End Property

    Public Property CodAgrupamMatricula() As String
        Get
            CodAgrupamMatricula = mCodAgrupamMatricula
        End Get
        Set(ByVal Value As String)
            mCodAgrupamMatricula = Value
        End Set
    End Property

    Public Property NumeroFilial() As Short
        Get
            NumeroFilial = mNumeroFilial
        End Get
        Set(ByVal Value As Short)
            mNumeroFilial = Value
        End Set
    End Property

    Public Property SelCodCargo() As String
        Get
            SelCodCargo = mSelCodCargo
        End Get
        Set(ByVal Value As String)
            mSelCodCargo = Value
        End Set
    End Property

    Public Property SelCodLotacao() As String
        Get
            SelCodLotacao = mSelCodLotacao
        End Get
        Set(ByVal Value As String)
            mSelCodLotacao = Value
        End Set
    End Property

    Public Property SelCodGPS() As Short
        Get
            SelCodGPS = mSelCodGPS
        End Get
        Set(ByVal Value As Short)
            mSelCodGPS = Value
        End Set
    End Property

    Public Property SelCodSindicato() As String
        Get
            SelCodSindicato = mSelCodSindicato
        End Get
        Set(ByVal Value As String)
            mSelCodSindicato = Value
        End Set
    End Property

    Public Property SelTipoCalculo() As Short
        Get
            SelTipoCalculo = mSelTipoCalculo
        End Get
        Set(ByVal Value As Short)
            mSelTipoCalculo = Value
        End Set
    End Property

    Public Property SelDataInicioIntervalo() As String
        Get
            SelDataInicioIntervalo = mSelDataInicioIntervalo
        End Get
        Set(ByVal Value As String)
            mSelDataInicioIntervalo = Value
        End Set
    End Property

    Public Property SelDataFimIntervalo() As String
        Get
            SelDataFimIntervalo = mSelDataFimIntervalo
        End Get
        Set(ByVal Value As String)
            mSelDataFimIntervalo = Value
        End Set
    End Property

    Public Property SelFeriasColetivas() As Short
        Get
            SelFeriasColetivas = mSelFeriasColetivas
        End Get
        Set(ByVal Value As Short)
            mSelFeriasColetivas = Value
        End Set
    End Property

    Public Property SelFerColTemAbono() As Short
        Get
            SelFerColTemAbono = mSelFerColTemAbono
        End Get
        Set(ByVal Value As Short)
            mSelFerColTemAbono = Value
        End Set
    End Property

    Public Property SelFerColTem13Salario() As Short
        Get
            SelFerColTem13Salario = mSelFerColTem13Salario
        End Get
        Set(ByVal Value As Short)
            mSelFerColTem13Salario = Value
        End Set
    End Property

    Public Property SelIDRescColetiva() As String
        Get
            SelIDRescColetiva = mSelIDRescColetiva
        End Get
        Set(ByVal Value As String)
            mSelIDRescColetiva = Value
        End Set
    End Property

    Public Property DataProcessamento() As String
        Get
            DataProcessamento = mDataProcessamento
        End Get
        Set(ByVal Value As String)
            mDataProcessamento = Value
        End Set
    End Property

    Public Property SelMatriculaInicial() As Integer
        Get
            SelMatriculaInicial = mSelMatriculaInicial
        End Get
        Set(ByVal Value As Integer)
            mSelMatriculaInicial = Value
        End Set
    End Property

    Public Property SelMatriculaFinal() As Integer
        Get
            SelMatriculaFinal = mSelMatriculaFinal
        End Get
        Set(ByVal Value As Integer)
            mSelMatriculaFinal = Value
        End Set
    End Property

    Public Property SelMatriculas() As String
        Get
            SelMatriculas = mSelMatriculas
        End Get
        Set(ByVal Value As String)
            mSelMatriculas = Value
        End Set
    End Property
    '-------------------------------------------------------
    ' Propriedade Código da Empresa
    '-------------------------------------------------------
    Public Property SelCodEmpresa() As String
        Get
            ' CR_Operacao copies this to CR_iCodEmpresa last of all, just before it starts the
            ' chosen operation.
            SelCodEmpresa = mSelCodEmpresa
        End Get
        Set(ByVal Value As String)
            mSelCodEmpresa = Value
        End Set
    End Property

    ''' <summary>
    ''' Empty body; New calls it after the field initializers have run, so a new instance holds only
    ''' the defaults set on the fields.
    ''' </summary>
    Private Sub Class_Initialize_VB6()
    End Sub
    Public Sub New()
        MyBase.New()
        Class_Initialize_VB6()
    End Sub
End Class
