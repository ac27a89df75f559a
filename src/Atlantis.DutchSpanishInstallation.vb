' Installs a translated build of the game by overwriting files under gamedir with byte arrays held
' as resources. Dutch_Installation takes its language files from AtlantisDutch and
' Spanish_Installation from AtlantisSpanish, and both run the same sequence step for step. Each
' writes the executable first, then the fixed set of chapter scripts. It then picks variants for
' chapters 020, 031, 070 and 071 and for the ending files from the states of the Played0, Played1,
' MuriaMusic and VisitMode controls on the form. Shared media from Muria and AtlantisFix, plus the
' unqualified INTER and CHAPI081 to CHAPI091 arrays, are the same for both languages. ProgressText
' is updated at fixed points, and neither method catches exceptions, so any I/O failure reaches
' the caller with earlier files already replaced.
Imports System.IO
Partial Public Class Atlantis
    Inherits System.Windows.Forms.Form

    'Extended Ending Files

    Private Sub Dutch_Installation()

        ' Every target path is built by plain concatenation, so gamedir must already end with a
        ' directory separator: a gamedir of C:\Game\ gives C:\Game\MAIN.EXE, while C:\Game would
        ' give C:\GameMAIN.EXE. WriteAllBytes creates or wholly replaces the file but does not
        ' create folders, so SCENAR, WAV, IMAGES, WAM and SPRLIST must already exist under
        ' gamedir.
        File.WriteAllBytes(gamedir & "MAIN.EXE", AtlantisDutch.ATLANTIS_EXE)

        'Chapters Files to be replaced
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI001.CON", AtlantisDutch.CHAPI001)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI002.CON", AtlantisDutch.CHAPI002)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI003.CON", AtlantisDutch.CHAPI003)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI004.CON", AtlantisDutch.CHAPI004)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI005.CON", AtlantisDutch.CHAPI005)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI006.CON", AtlantisDutch.CHAPI006)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI007.CON", AtlantisDutch.CHAPI007)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI008.CON", AtlantisDutch.CHAPI008)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI009.CON", AtlantisDutch.CHAPI009)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI010.CON", AtlantisDutch.CHAPI010)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI011.CON", AtlantisDutch.CHAPI011)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI012.CON", AtlantisDutch.CHAPI012)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI013.CON", AtlantisDutch.CHAPI013)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI014.CON", AtlantisDutch.CHAPI014)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI015.CON", AtlantisDutch.CHAPI015)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI016.CON", AtlantisDutch.CHAPI016)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI017.CON", AtlantisDutch.CHAPI017)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI018.CON", AtlantisDutch.CHAPI018)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI019.CON", AtlantisDutch.CHAPI019)

        ' Chapter 020 is left out of this unconditional run because its content depends on the
        ' Played choice and is written further down.
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI021.CON", AtlantisDutch.CHAPI021)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI022.CON", AtlantisDutch.CHAPI022)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI023.CON", AtlantisDutch.CHAPI023)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI024.CON", AtlantisDutch.CHAPI024)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI025.CON", AtlantisDutch.CHAPI025)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI026.CON", AtlantisDutch.CHAPI026)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI027.CON", AtlantisDutch.CHAPI027)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI028.CON", AtlantisDutch.CHAPI028)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI029.CON", AtlantisDutch.CHAPI029)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI030.CON", AtlantisDutch.CHAPI030)

        ' Chapter 031 is likewise deferred to the Played check below, where it is always written
        ' together with 020.
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI032.CON", AtlantisDutch.CHAPI032)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI033.CON", AtlantisDutch.CHAPI033)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI034.CON", AtlantisDutch.CHAPI034)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI035.CON", AtlantisDutch.CHAPI035)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI036.CON", AtlantisDutch.CHAPI036)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI037.CON", AtlantisDutch.CHAPI037)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI038.CON", AtlantisDutch.CHAPI038)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI039.CON", AtlantisDutch.CHAPI039)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI040.CON", AtlantisDutch.CHAPI040)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI041.CON", AtlantisDutch.CHAPI041)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI042.CON", AtlantisDutch.CHAPI042)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI043.CON", AtlantisDutch.CHAPI043)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI044.CON", AtlantisDutch.CHAPI044)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI045.CON", AtlantisDutch.CHAPI045)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI046.CON", AtlantisDutch.CHAPI046)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI047.CON", AtlantisDutch.CHAPI047)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI048.CON", AtlantisDutch.CHAPI048)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI049.CON", AtlantisDutch.CHAPI049)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI050.CON", AtlantisDutch.CHAPI050)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI051.CON", AtlantisDutch.CHAPI051)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI052.CON", AtlantisDutch.CHAPI052)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI053.CON", AtlantisDutch.CHAPI053)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI054.CON", AtlantisDutch.CHAPI054)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI055.CON", AtlantisDutch.CHAPI055)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI056.CON", AtlantisDutch.CHAPI056)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI057.CON", AtlantisDutch.CHAPI057)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI058.CON", AtlantisDutch.CHAPI058)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI059.CON", AtlantisDutch.CHAPI059)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI060.CON", AtlantisDutch.CHAPI060)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI061.CON", AtlantisDutch.CHAPI061)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI062.CON", AtlantisDutch.CHAPI062)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI063.CON", AtlantisDutch.CHAPI063)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI064.CON", AtlantisDutch.CHAPI064)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI065.CON", AtlantisDutch.CHAPI065)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI066.CON", AtlantisDutch.CHAPI066)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI067.CON", AtlantisDutch.CHAPI067)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI068.CON", AtlantisDutch.CHAPI068)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI069.CON", AtlantisDutch.CHAPI069)

        ' The jump from 069 to 072 leaves chapters 070 and 071 to the MuriaMusic check, which
        ' chooses between their standard and _BIS variants.
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI072.CON", AtlantisDutch.CHAPI072)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI073.CON", AtlantisDutch.CHAPI073)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI074.CON", AtlantisDutch.CHAPI074)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI075.CON", AtlantisDutch.CHAPI075)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI076.CON", AtlantisDutch.CHAPI076)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI077.CON", AtlantisDutch.CHAPI077)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI078.CON", AtlantisDutch.CHAPI078)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI079.CON", AtlantisDutch.CHAPI079)
        ' The label is set to fixed checkpoints rather than computed from a file count; 25% is
        ' shown once every unconditional chapter between 001 and 079 has been written.
        ProgressText.Text = "Updating... 25%"
        'Check Whether It's the First Visit to Atlantis
        If Played0.Checked = True Then
            ' Played0 and the final Else write the same default chapters, so only Played1 selects
            ' the _BIS pair; with both options unchecked the Else branch still writes CHAPI020 and
            ' CHAPI031, and because Played0 is tested first it wins if both are checked.
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI020.CON", AtlantisDutch.CHAPI020)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI031.CON", AtlantisDutch.CHAPI031)

        ElseIf Played1.Checked = True Then
            ' Both 020 and 031 switch to _BIS together, so the two chapter files always come from
            ' the same variant.
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI020.CON", AtlantisDutch.CHAPI020_BIS)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI031.CON", AtlantisDutch.CHAPI031_BIS)

        Else
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI020.CON", AtlantisDutch.CHAPI020)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI031.CON", AtlantisDutch.CHAPI031)

        End If
        ' 40% marks the end of the Played-dependent chapters.
        ProgressText.Text = "Updating... 40%"
        'Check Whether I Will Play Muria
        If MuriaMusic.Checked = True Then
            ' Only the two chapter files vary with MuriaMusic; CINE147 is written from the same
            ' Muria resource in each branch, so it lands on disk whichever way the box is set.
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI070.CON", AtlantisDutch.CHAPI070_BIS)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI071.CON", AtlantisDutch.CHAPI071_BIS)
            File.WriteAllBytes(gamedir & "WAV\CINE147.APC", Muria.CINE147)

        Else
            ' With MuriaMusic unchecked the language's standard 070 and 071 are used.
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI070.CON", AtlantisDutch.CHAPI070)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI071.CON", AtlantisDutch.CHAPI071)
            File.WriteAllBytes(gamedir & "WAV\CINE147.APC", Muria.CINE147)

        End If

        'IMAGES Folder
        File.WriteAllBytes(gamedir & "WAV\CINEM173.APC", AtlantisFix.CINEM173)
        ' CINEM173 and PREINTRO come from AtlantisFix rather than the language resource, so both
        ' installers write identical bytes for them, with no option involved.
        File.WriteAllBytes(gamedir & "IMAGES\PREINTRO.TGA", AtlantisFix.PREINTRO)
        ' 70% is reported just before the VisitMode branch, which writes the most files.
        ProgressText.Text = "Updating... 70%"
        'Check Whether I Will Play With Visit Mode
        If VisitMode.Checked = True Then
            ' File.Delete does not throw when INTER.WAM is absent, only when the WAM folder itself
            ' is missing, so this step works whether or not the file is there; the next line then
            ' recreates it from the INTER array.
            File.Delete(gamedir & "WAM\INTER.WAM")
            File.WriteAllBytes(gamedir & "WAM\INTER.WAM", INTER)

            ' Visit mode writes the _BIS version of chapter 080 and then adds chapters 081 to 091,
            ' which the standard branch never writes.
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI080.CON", AtlantisDutch.CHAPI080_BIS)
            '81 and 83 are extended ending segments
            If MuriaMusic.Checked = True Then
                ' MuriaMusic is checked a second time here, so that one box governs 070, 071, 081
                ' and 083 together.
                File.WriteAllBytes(gamedir & "SCENAR\CHAPI081.CON", CHAPI081_BIS)
                File.WriteAllBytes(gamedir & "SCENAR\CHAPI083.CON", CHAPI083_BIS)

            Else
                File.WriteAllBytes(gamedir & "SCENAR\CHAPI081.CON", CHAPI081)
                File.WriteAllBytes(gamedir & "SCENAR\CHAPI083.CON", CHAPI083)

            End If
            'Extended Ending
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI082.CON", CHAPI082)
            ' Chapters 082 and 084 to 091 take the same bytes regardless of MuriaMusic; these
            ' arrays are unqualified names rather than AtlantisDutch members, and the Spanish
            ' installer writes the very same ones.
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI084.CON", CHAPI084)
            'Extended Ending
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI085.CON", CHAPI085)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI086.CON", CHAPI086)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI087.CON", CHAPI087)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI088.CON", CHAPI088)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI089.CON", CHAPI089)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI090.CON", CHAPI090)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI091.CON", CHAPI091)

            ' The _BIS EPI and CREDITS text lists accompany the extended ending and come from the
            ' language resource.
            File.WriteAllBytes(gamedir & "SPRLIST\EPI.TXT", AtlantisDutch.EPI_BIS)
            File.WriteAllBytes(gamedir & "SPRLIST\CREDITS.TXT", AtlantisDutch.CREDITS_BIS)

        Else
            ' Without visit mode only 080 and the standard EPI and CREDITS are written; INTER.WAM
            ' and chapters 081 to 091 are left untouched, so copies already in the game folder
            ' stay as they are. After either branch, SELEMENU.TXT is written last.
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI080.CON", AtlantisDutch.CHAPI080)
            File.WriteAllBytes(gamedir & "SPRLIST\EPI.TXT", AtlantisDutch.EPI)
            File.WriteAllBytes(gamedir & "SPRLIST\CREDITS.TXT", AtlantisDutch.CREDITS)

        End If

        'Regardless of the MODE, Replace SELEMENU.TXT file
        File.WriteAllBytes(gamedir & "SPRLIST\SELEMENU.TXT", AtlantisDutch.SELEMENU)


    End Sub
    'Spanish Install
    Private Sub Spanish_Installation()

        ' Mirrors the Dutch installer with AtlantisSpanish as the source of the executable and of
        ' every language-specific chapter, so a change to the branch logic in one method has to be
        ' repeated in the other to keep the two languages in step.
        File.WriteAllBytes(gamedir & "MAIN.EXE", AtlantisSpanish.ATLANTIS_EXE)

        'Chapters Files to be replaced
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI001.CON", AtlantisSpanish.CHAPI001)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI002.CON", AtlantisSpanish.CHAPI002)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI003.CON", AtlantisSpanish.CHAPI003)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI004.CON", AtlantisSpanish.CHAPI004)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI005.CON", AtlantisSpanish.CHAPI005)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI006.CON", AtlantisSpanish.CHAPI006)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI007.CON", AtlantisSpanish.CHAPI007)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI008.CON", AtlantisSpanish.CHAPI008)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI009.CON", AtlantisSpanish.CHAPI009)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI010.CON", AtlantisSpanish.CHAPI010)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI011.CON", AtlantisSpanish.CHAPI011)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI012.CON", AtlantisSpanish.CHAPI012)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI013.CON", AtlantisSpanish.CHAPI013)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI014.CON", AtlantisSpanish.CHAPI014)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI015.CON", AtlantisSpanish.CHAPI015)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI016.CON", AtlantisSpanish.CHAPI016)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI017.CON", AtlantisSpanish.CHAPI017)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI018.CON", AtlantisSpanish.CHAPI018)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI019.CON", AtlantisSpanish.CHAPI019)

        ' As in the Dutch list, 020 is missing from this run and is supplied by the Played check.
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI021.CON", AtlantisSpanish.CHAPI021)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI022.CON", AtlantisSpanish.CHAPI022)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI023.CON", AtlantisSpanish.CHAPI023)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI024.CON", AtlantisSpanish.CHAPI024)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI025.CON", AtlantisSpanish.CHAPI025)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI026.CON", AtlantisSpanish.CHAPI026)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI027.CON", AtlantisSpanish.CHAPI027)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI028.CON", AtlantisSpanish.CHAPI028)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI029.CON", AtlantisSpanish.CHAPI029)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI030.CON", AtlantisSpanish.CHAPI030)

        ' 031 is deferred for the same reason and paired with 020 below.
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI032.CON", AtlantisSpanish.CHAPI032)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI033.CON", AtlantisSpanish.CHAPI033)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI034.CON", AtlantisSpanish.CHAPI034)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI035.CON", AtlantisSpanish.CHAPI035)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI036.CON", AtlantisSpanish.CHAPI036)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI037.CON", AtlantisSpanish.CHAPI037)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI038.CON", AtlantisSpanish.CHAPI038)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI039.CON", AtlantisSpanish.CHAPI039)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI040.CON", AtlantisSpanish.CHAPI040)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI041.CON", AtlantisSpanish.CHAPI041)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI042.CON", AtlantisSpanish.CHAPI042)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI043.CON", AtlantisSpanish.CHAPI043)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI044.CON", AtlantisSpanish.CHAPI044)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI045.CON", AtlantisSpanish.CHAPI045)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI046.CON", AtlantisSpanish.CHAPI046)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI047.CON", AtlantisSpanish.CHAPI047)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI048.CON", AtlantisSpanish.CHAPI048)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI049.CON", AtlantisSpanish.CHAPI049)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI050.CON", AtlantisSpanish.CHAPI050)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI051.CON", AtlantisSpanish.CHAPI051)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI052.CON", AtlantisSpanish.CHAPI052)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI053.CON", AtlantisSpanish.CHAPI053)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI054.CON", AtlantisSpanish.CHAPI054)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI055.CON", AtlantisSpanish.CHAPI055)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI056.CON", AtlantisSpanish.CHAPI056)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI057.CON", AtlantisSpanish.CHAPI057)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI058.CON", AtlantisSpanish.CHAPI058)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI059.CON", AtlantisSpanish.CHAPI059)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI060.CON", AtlantisSpanish.CHAPI060)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI061.CON", AtlantisSpanish.CHAPI061)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI062.CON", AtlantisSpanish.CHAPI062)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI063.CON", AtlantisSpanish.CHAPI063)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI064.CON", AtlantisSpanish.CHAPI064)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI065.CON", AtlantisSpanish.CHAPI065)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI066.CON", AtlantisSpanish.CHAPI066)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI067.CON", AtlantisSpanish.CHAPI067)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI068.CON", AtlantisSpanish.CHAPI068)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI069.CON", AtlantisSpanish.CHAPI069)

        ' 070 and 071 are skipped here and left to the MuriaMusic branch.
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI072.CON", AtlantisSpanish.CHAPI072)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI073.CON", AtlantisSpanish.CHAPI073)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI074.CON", AtlantisSpanish.CHAPI074)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI075.CON", AtlantisSpanish.CHAPI075)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI076.CON", AtlantisSpanish.CHAPI076)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI077.CON", AtlantisSpanish.CHAPI077)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI078.CON", AtlantisSpanish.CHAPI078)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI079.CON", AtlantisSpanish.CHAPI079)
        ' These checkpoint strings are identical to the Dutch ones, so the label does not show
        ' which language is being installed.
        ProgressText.Text = "Updating... 25%"
        'Check Whether It's the First Visit to Atlantis
        If Played0.Checked = True Then
            ' Played1 is the only state that switches to the AtlantisSpanish _BIS chapters; a form
            ' with neither option checked gets the same files as Played0.
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI020.CON", AtlantisSpanish.CHAPI020)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI031.CON", AtlantisSpanish.CHAPI031)

        ElseIf Played1.Checked = True Then
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI020.CON", AtlantisSpanish.CHAPI020_BIS)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI031.CON", AtlantisSpanish.CHAPI031_BIS)

        Else
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI020.CON", AtlantisSpanish.CHAPI020)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI031.CON", AtlantisSpanish.CHAPI031)

        End If
        ' Same 40% checkpoint as the Dutch path, reached after 020 and 031.
        ProgressText.Text = "Updating... 40%"
        'Check Whether I Will Play Muria
        If MuriaMusic.Checked = True Then
            ' The _BIS 070 and 071 come from AtlantisSpanish, while CINE147 is shared with the
            ' Dutch install through the Muria resource.
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI070.CON", AtlantisSpanish.CHAPI070_BIS)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI071.CON", AtlantisSpanish.CHAPI071_BIS)
            File.WriteAllBytes(gamedir & "WAV\CINE147.APC", Muria.CINE147)

        Else
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI070.CON", AtlantisSpanish.CHAPI070)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI071.CON", AtlantisSpanish.CHAPI071)
            File.WriteAllBytes(gamedir & "WAV\CINE147.APC", Muria.CINE147)

        End If

        'IMAGES Folder
        File.WriteAllBytes(gamedir & "WAV\CINEM173.APC", AtlantisFix.CINEM173)
        ' Written unconditionally, so these two AtlantisFix files are applied even when no
        ' optional box is checked.
        File.WriteAllBytes(gamedir & "IMAGES\PREINTRO.TGA", AtlantisFix.PREINTRO)
        ProgressText.Text = "Updating... 70%"
        'Check Whether I Will Play With Visit Mode
        If VisitMode.Checked = True Then
            ' Deleting and then writing INTER.WAM ends in the same state as a plain overwrite; the
            ' INTER array carries no language prefix.
            File.Delete(gamedir & "WAM\INTER.WAM")
            File.WriteAllBytes(gamedir & "WAM\INTER.WAM", INTER)

            ' Chapter 080 switches to the Spanish _BIS variant only in visit mode.
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI080.CON", AtlantisSpanish.CHAPI080_BIS)
            '81 and 83 are extended ending segments
            If MuriaMusic.Checked = True Then
                ' These 081 and 083 arrays have no AtlantisSpanish prefix, so the Spanish extended
                ' ending uses the same bytes as the Dutch one for these chapters.
                File.WriteAllBytes(gamedir & "SCENAR\CHAPI081.CON", CHAPI081_BIS)
                File.WriteAllBytes(gamedir & "SCENAR\CHAPI083.CON", CHAPI083_BIS)

            Else
                File.WriteAllBytes(gamedir & "SCENAR\CHAPI081.CON", CHAPI081)
                File.WriteAllBytes(gamedir & "SCENAR\CHAPI083.CON", CHAPI083)

            End If
            'Extended Ending
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI082.CON", CHAPI082)
            ' Worked case: with VisitMode and MuriaMusic both checked, this branch writes 080, 081
            ' and 083 as _BIS plus 082 and 084 to 091, twelve chapter files in all, along with
            ' INTER.WAM and the two _BIS text lists.
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI084.CON", CHAPI084)
            'Extended Ending
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI085.CON", CHAPI085)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI086.CON", CHAPI086)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI087.CON", CHAPI087)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI088.CON", CHAPI088)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI089.CON", CHAPI089)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI090.CON", CHAPI090)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI091.CON", CHAPI091)

            ' EPI_BIS and CREDITS_BIS are Spanish-specific, unlike the shared ending chapters just
            ' above.
            File.WriteAllBytes(gamedir & "SPRLIST\EPI.TXT", AtlantisSpanish.EPI_BIS)
            File.WriteAllBytes(gamedir & "SPRLIST\CREDITS.TXT", AtlantisSpanish.CREDITS_BIS)

        Else
            ' Standard mode writes 080, EPI and CREDITS from AtlantisSpanish; SELEMENU.TXT follows
            ' after the If block in both modes, so the menu list is always the final file
            ' replaced.
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI080.CON", AtlantisSpanish.CHAPI080)
            File.WriteAllBytes(gamedir & "SPRLIST\EPI.TXT", AtlantisSpanish.EPI)
            File.WriteAllBytes(gamedir & "SPRLIST\CREDITS.TXT", AtlantisSpanish.CREDITS)

        End If

        'Regardless of the MODE, Replace SELEMENU.TXT file
        File.WriteAllBytes(gamedir & "SPRLIST\SELEMENU.TXT", AtlantisSpanish.SELEMENU)


    End Sub

End Class
