''' <summary>The second extension LED board: the page of the first on BigConfig_4100.</summary>
Public Class FrmWW_EXPLED2
    Inherits FrmWW_EXPLED1

    Protected Overrides ReadOnly Property Block As BigConfig
        Get
            Return BigConfig_4100
        End Get
    End Property
End Class
