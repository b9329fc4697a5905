' Pairs a single-precision water level with a flag telling whether a reading exists.
Namespace FenneTix
Public Structure WaterLevelReading
    Dim Exists As Boolean
    Dim Level As Single
End Structure
End Namespace
