' Stand-in for Microsoft.Office.Core (office.dll, the Office shared type library): only the
' MsoTriState values the PowerPoint code in Utilities.ExportsPowerPoint.vb / Utilities.TradeAreaPowerPoint.vb passes (msoFalse,
' msoCTrue) and msoTrue, the stand-in's own default.
Namespace Microsoft.Office.Core

    Public Enum MsoTriState
        msoTrue = -1
        msoFalse = 0
        msoCTrue = 1
    End Enum

End Namespace
