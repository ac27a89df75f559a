''' <summary>
''' Declares a single public byte array, which is Nothing until an array is assigned.
''' </summary>
Public Module Muria
    Public CINE147() As Byte
End Module
