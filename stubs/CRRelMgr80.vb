' Stand-in for CRRelMgr80, the system's report viewer: not rebuilt; it keeps the preview window's
' settings that CtrPdr sets.
Namespace CRRelMgr80

    Public Class CRGerenciadorRelatorios

        Public Property WindowTitle As String = ""
        Public Property WindowShowGroupTree As Boolean
        Public Property WindowShowPrintSetupBtn As Boolean
        Public Property WindowShowSearchBtn As Boolean

        ''' <summary>Back to a report with no settings.</summary>
        Public Sub Reset()
            WindowTitle = ""
            WindowShowGroupTree = False
            WindowShowPrintSetupBtn = False
            WindowShowSearchBtn = False
        End Sub

        ''' <summary>Drops the sub-reports; this stand-in holds none.</summary>
        Public Sub ClearSubRelatorios()
        End Sub

    End Class

End Namespace
