''' <summary>
''' Shell form that, on load, reads a module option and hides one toolbar button when it is "1",
''' then shows itself; a load error is reported, flagged in fErroCargaMDI, and unloads the form. A
''' later timer tick copies the station, connection, database class, temp directory and RSD settings
''' into oPDRCall, runs its initialization, then unloads the form.
''' </summary>
Friend Class MDIPdr
    Private mIniciouCalculo As Boolean

'=========================================================================
'/////////////////////////////////////////////////////////
' EXIBICAO DO FORM DE ABERTURA E INICIALIZACOES BASICAS DO SISTEMA
    Private fErroCargaMDI As Boolean

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponents()
    End Sub

    Private Sub MDIForm_Load() Handles MyBase.Load
        On Error GoTo TrataErro

        Dim sOpcao As String
        sOpcao = ""
        oFAD.CR_fGetOpcaoModulo(9, 26, sOpcao)

        If sOpcao.Trim = "1" Then
            Me.Toolbar_Button99.Visible = False
        End If
        
        Me.Show()
        
        Exit Sub

TrataErro:
        oErr.CR_ExibeErros(Err.Number, Err.Description, vbCritical, "Carga da MDI", 0)
        fErroCargaMDI = True
        VBLibrary.VB6Methods.Unload6(Me)
        
    End Sub
' FIM DA ABERTURA DO SISTEMA
'/////////////////////////////////////////////////////////

Private Sub MDIPdr_Shown(sender As Object, e As EventArgs) Handles Me.Shown

End Sub

Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
    Application.DoEvents()
    ' The DoEvents calls let another tick be handled mid-run, so the flag is set before any work
    ' and only the first tick initializes.
    If mIniciouCalculo = False Then
        mIniciouCalculo = True
        Timer1.Enabled = False
        Me.Hide()
        With oPDRCall
            .CR_NroEstacao = HSIS.NroEstacao
            .CR_BDStrConexao = HSIS.BDCnxString
            .CR_BDClasse = HSIS.BDClasse
            .CR_DiretorioTemp = HSIS.DiretorioTemp
            .CR_RSDLigado = F_RSD_Ligado
            Application.DoEvents()
            .CR_InicializaPDR()
            Application.DoEvents()
        End With
        VBLibrary.VB6Methods.Unload6(Me)
    End If
End Sub
End Class
