Imports CRRelMgr80

''' <summary>
''' Needs no database, so it is not in the Banco collection.
''' </summary>
Public Class RelatorioTests

    <Fact>
    Public Sub SetRPreviewDim_DefineTituloEBotoes()
        Dim lRpt As New CRGerenciadorRelatorios
        CR_s77SetRPreviewDim(lRpt, "Folha de Pagamento")
        Assert.Equal("Folha de Pagamento", lRpt.WindowTitle)
        Assert.True(lRpt.WindowShowGroupTree AndAlso lRpt.WindowShowPrintSetupBtn AndAlso lRpt.WindowShowSearchBtn)

        ' An empty title falls back to "Imagem do Relatório".
        CR_s77SetRPreviewDim(lRpt, "")
        Assert.Equal("Imagem do Relatório", lRpt.WindowTitle)

        ' Passing Nothing as the report must not raise an error.
        CR_s77SetRPreviewDim(Nothing, "Folha")
    End Sub

End Class
