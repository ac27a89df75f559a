' Declares four shared Byte array fields, all Nothing until assigned elsewhere.
Imports AtlantisExtendedCut.My.Resources
Public Module AtlantisFix
    Public DDRAW() As Byte
    Public CRYO_CFG() As Byte
    Public CINEM173() As Byte
    Public PREINTRO() As Byte
End Module
