' Keeps the AtlantisEnglish set in shared, public Byte array fields, covering ATLANTIS_EXE, the
' chapter series CHAPI001 to CHAPI080, five _BIS chapter entries and five FMV entries. No
' initializer runs here, so each field is Nothing until some other code assigns it. Because the
' same 91 names exist in the sibling language modules, code reaching them from outside must write
' AtlantisEnglish.NAME to avoid an ambiguous-name error. Being Public in a Public Module, they are
' also reachable from assemblies that reference this one.
Imports AtlantisExtendedCut.My.Resources ' This is how we access the embedded resources easily

Public Module AtlantisEnglish

    ''' <summary>
    ''' Only the declaration lives here, so code must check for Nothing before reading Length or
    ''' indexing the bytes.
    ''' </summary>
    Public ATLANTIS_EXE() As Byte


    'CHAPTER FILES
    Public CHAPI001() As Byte
    Public CHAPI002() As Byte
    Public CHAPI003() As Byte
    Public CHAPI004() As Byte
    Public CHAPI005() As Byte
    Public CHAPI006() As Byte
    Public CHAPI007() As Byte
    Public CHAPI008() As Byte
    Public CHAPI009() As Byte
    Public CHAPI010() As Byte
    Public CHAPI011() As Byte
    Public CHAPI012() As Byte
    Public CHAPI013() As Byte
    Public CHAPI014() As Byte
    Public CHAPI015() As Byte
    Public CHAPI016() As Byte
    Public CHAPI017() As Byte
    Public CHAPI018() As Byte
    Public CHAPI019() As Byte
    Public CHAPI020() As Byte
    Public CHAPI021() As Byte
    Public CHAPI022() As Byte
    Public CHAPI023() As Byte
    Public CHAPI024() As Byte
    Public CHAPI025() As Byte
    Public CHAPI026() As Byte
    Public CHAPI027() As Byte
    Public CHAPI028() As Byte
    Public CHAPI029() As Byte
    Public CHAPI030() As Byte
    Public CHAPI031() As Byte
    Public CHAPI032() As Byte
    Public CHAPI033() As Byte
    Public CHAPI034() As Byte
    Public CHAPI035() As Byte
    Public CHAPI036() As Byte
    Public CHAPI037() As Byte
    Public CHAPI038() As Byte
    Public CHAPI039() As Byte
    Public CHAPI040() As Byte
    Public CHAPI041() As Byte
    Public CHAPI042() As Byte
    Public CHAPI043() As Byte
    Public CHAPI044() As Byte
    Public CHAPI045() As Byte
    Public CHAPI046() As Byte
    Public CHAPI047() As Byte
    Public CHAPI048() As Byte
    Public CHAPI049() As Byte
    Public CHAPI050() As Byte
    Public CHAPI051() As Byte
    Public CHAPI052() As Byte
    Public CHAPI053() As Byte
    Public CHAPI054() As Byte
    Public CHAPI055() As Byte
    Public CHAPI056() As Byte
    Public CHAPI057() As Byte
    Public CHAPI058() As Byte
    Public CHAPI059() As Byte
    Public CHAPI060() As Byte
    Public CHAPI061() As Byte
    Public CHAPI062() As Byte
    Public CHAPI063() As Byte
    Public CHAPI064() As Byte
    Public CHAPI065() As Byte
    Public CHAPI066() As Byte
    Public CHAPI067() As Byte
    Public CHAPI068() As Byte
    Public CHAPI069() As Byte
    Public CHAPI070() As Byte
    Public CHAPI071() As Byte
    Public CHAPI072() As Byte
    Public CHAPI073() As Byte
    Public CHAPI074() As Byte
    Public CHAPI075() As Byte
    Public CHAPI076() As Byte
    Public CHAPI077() As Byte
    Public CHAPI078() As Byte
    Public CHAPI079() As Byte
    Public CHAPI080() As Byte
    ''' <summary>
    ''' The _BIS suffix appears only on 020, 031, 070, 071 and 080, and each such field holds its
    ''' own array apart from the matching plain CHAPI field.
    ''' </summary>
    Public CHAPI020_BIS() As Byte
    Public CHAPI031_BIS() As Byte
    Public CHAPI070_BIS() As Byte
    Public CHAPI071_BIS() As Byte
    Public CHAPI080_BIS() As Byte


    'FMV Files
    Public CREDITS() As Byte
    ''' <summary>
    ''' Field order within this group differs from some sibling modules, which has no effect because
    ''' each field is reached by name.
    ''' </summary>
    Public SELEMENU() As Byte
    Public EPI() As Byte
    Public EPI_BIS() As Byte
    Public CREDITS_BIS() As Byte

End Module
