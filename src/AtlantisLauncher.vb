Imports AtlantisExtendedCut.My.Resources ' This is how we access the embedded resources easily

''' <summary>
''' Its ATLANTIS_EXE shares the name used by each language module; qualify references.
''' </summary>
Public Module AtlantisLauncher

    Public ATLANTIS_EXE() As Byte

End Module
