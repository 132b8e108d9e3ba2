' Stands in for the MSFlexGrid type library (MSFlexGridLib): the cell alignment values the code names.
Namespace MSFlexGridLib

    Public Enum AlignmentSettings
        flexAlignLeftTop = 0
    End Enum

End Namespace
