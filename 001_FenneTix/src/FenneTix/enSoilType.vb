' Lists four soil kinds numbered one to four, so the default value zero names none of them.
Namespace FenneTix
Public Enum enSoilType
    Clay = 1
    Silt = 2
    Sand = 3
    Gravel = 4
End Enum
End Namespace
