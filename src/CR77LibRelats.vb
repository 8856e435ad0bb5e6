Option Strict Off
Option Explicit On

Imports CRRelMgr80
Module CR77LibRelats
	'******************************************************************************
	'*    Função        : CR_s77SetRPreviewDim                             94.08.01
	'*    Objetivo      : Joga as dimensoes da Rpt Preview para o dataform
	'*                    e define o titulo da janela
	'*
	'*    Parametros    : "pRpt"      >> Group Object.
	'*                    "pTitulo"   >> Titulo
	'******************************************************************************
    Public Sub CR_s77SetRPreviewDim(ByRef pRpt As CRGerenciadorRelatorios, ByVal pTitulo As String)

        On Error Resume Next

        ' With pRpt Nothing only the reset is skipped; the property writes below raise errors that
        ' are passed over.
        If Not IsNothing(pRpt) Then
            'Limpa o objeto do CR
            pRpt.Reset()
            pRpt.ClearSubRelatorios()
        End If

        ' WindowTitle is written up to three times; the last write, the real title, is what
        ' remains.
        pRpt.WindowTitle = ("###" & HSIS.BDClasse & HSIS.BDMetodo & HSIS.BDConexao.ConnectionString)

        'Define a imagem defaul do loading do relatório
        If VBLibrary.VB6Methods.Dir6(HSIS.DiretorioRoot & "BIN\LOADING.GIF", FileAttribute.Normal) <> "" Then
            pRpt.WindowTitle = ("@@@" & HSIS.DiretorioRoot & "BIN\LOADING.GIF")
        End If

        ' An empty title falls back to the default caption.
        If pTitulo = "" Then
            pRpt.WindowTitle = "Imagem do Relatório"
        Else
            pRpt.WindowTitle = pTitulo
        End If

        pRpt.WindowShowGroupTree = True
        pRpt.WindowShowPrintSetupBtn = True
        pRpt.WindowShowSearchBtn = True
    End Sub
End Module
