' A plain stand-in for the Crystal Reports renderer (CrystalDecisions.Shared), which can't be had
' here. ExportOptions is only named in the Cachedrpt* classes' ToolboxBitmap attribute.

Namespace CrystalDecisions.Shared

    Public Class ExportOptions
    End Class

End Namespace
