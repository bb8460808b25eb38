' Stand-in for Bricscad V11's BricscadDb enums: only the members iXDim uses.
Namespace BricscadDb

    Public Enum AcSelect
        acSelectionSetAll = 5
    End Enum

    Public Enum ACAD_COLOR
        acByBlock = 0
        acByLayer = 256
    End Enum

End Namespace
