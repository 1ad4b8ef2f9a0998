' Stand-in for the alignment constants the code takes from MSComCtl2 (Microsoft Windows Common
' Controls-2) and passes to DataGridViewEx.ColAlignment, which reads 2 as top left and 3 as
' centred.

Namespace Global.MSComCtl2

    Public Enum DataGridAlignmentConstants
        dblgLeftTop = 2
        dblgCenterTop = 3
    End Enum

End Namespace
