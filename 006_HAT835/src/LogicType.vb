''' <summary>
''' Integer-backed instruction kinds, from LD as 0 through END_ as 9.
''' </summary>
Public Enum LogicType As Integer '对应于 type1
    LD
    LDNOT
    [AND_]
    ANDNOT
    [OR_]
    ORNOT
    ANDLD
    ORLD
    OUT
    END_
End Enum
