' Installs a translated build of the game by writing embedded byte resources over files under
' gamedir, with one routine for Swedish and one for Polish. Each routine writes the executable,
' then the scenario files CHAPI001 through CHAPI080, then two shared audio and image files, then
' the menu, episode and credits text. Along the way it chooses between plain and _BIS variants
' from the form's Played0/Played1, MuriaMusic and VisitMode check boxes. The two routines write
' the same target paths in the same order and branch on the same controls; they differ only in
' whether per-language bytes come from AtlantisSwedish or AtlantisPolish, so a change to one
' normally has to be mirrored in the other. No step catches exceptions, so a failed write stops
' the routine with the earlier files already replaced.
Imports System.IO

Partial Public Class Atlantis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every target path is built by plain string concatenation, so gamedir must already end with a
    ''' directory separator. A gamedir ending in "Game\" gives "Game\SCENAR\CHAPI001.CON", while one
    ''' without the trailing backslash would give "GameSCENAR\CHAPI001.CON". File.WriteAllBytes
    ''' creates or truncates each file but does not create folders, so SCENAR, WAV, IMAGES, WAM and
    ''' SPRLIST must already exist under gamedir, or the call throws and the install halts part way.
    ''' </summary>
    Private Sub Swedish_Installation()

        'Copy new files
        File.WriteAllBytes(gamedir & "MAIN.EXE", AtlantisSwedish.ATLANTIS_EXE)

        'CD INVENTORY
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI001.CON", AtlantisSwedish.CHAPI001)
        ' The unconditional block covers 75 scenario files: 001–019, 021–030, 032–069 and 072–079.
        ' Numbers 020, 031, 070 and 071 are left out here because each has a variant chosen below,
        ' and 080 is written in both VisitMode branches, so a run writes each of CHAPI001 to
        ' CHAPI080 exactly once. A file added to this list must not also be written in a later
        ' branch, or the later write silently replaces it.
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI002.CON", AtlantisSwedish.CHAPI002)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI003.CON", AtlantisSwedish.CHAPI003)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI004.CON", AtlantisSwedish.CHAPI004)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI005.CON", AtlantisSwedish.CHAPI005)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI006.CON", AtlantisSwedish.CHAPI006)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI007.CON", AtlantisSwedish.CHAPI007)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI008.CON", AtlantisSwedish.CHAPI008)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI009.CON", AtlantisSwedish.CHAPI009)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI010.CON", AtlantisSwedish.CHAPI010)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI011.CON", AtlantisSwedish.CHAPI011)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI012.CON", AtlantisSwedish.CHAPI012)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI013.CON", AtlantisSwedish.CHAPI013)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI014.CON", AtlantisSwedish.CHAPI014)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI015.CON", AtlantisSwedish.CHAPI015)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI016.CON", AtlantisSwedish.CHAPI016)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI017.CON", AtlantisSwedish.CHAPI017)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI018.CON", AtlantisSwedish.CHAPI018)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI019.CON", AtlantisSwedish.CHAPI019)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI021.CON", AtlantisSwedish.CHAPI021)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI022.CON", AtlantisSwedish.CHAPI022)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI023.CON", AtlantisSwedish.CHAPI023)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI024.CON", AtlantisSwedish.CHAPI024)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI025.CON", AtlantisSwedish.CHAPI025)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI026.CON", AtlantisSwedish.CHAPI026)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI027.CON", AtlantisSwedish.CHAPI027)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI028.CON", AtlantisSwedish.CHAPI028)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI029.CON", AtlantisSwedish.CHAPI029)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI030.CON", AtlantisSwedish.CHAPI030)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI032.CON", AtlantisSwedish.CHAPI032)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI033.CON", AtlantisSwedish.CHAPI033)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI034.CON", AtlantisSwedish.CHAPI034)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI035.CON", AtlantisSwedish.CHAPI035)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI036.CON", AtlantisSwedish.CHAPI036)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI037.CON", AtlantisSwedish.CHAPI037)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI038.CON", AtlantisSwedish.CHAPI038)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI039.CON", AtlantisSwedish.CHAPI039)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI040.CON", AtlantisSwedish.CHAPI040)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI041.CON", AtlantisSwedish.CHAPI041)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI042.CON", AtlantisSwedish.CHAPI042)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI043.CON", AtlantisSwedish.CHAPI043)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI044.CON", AtlantisSwedish.CHAPI044)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI045.CON", AtlantisSwedish.CHAPI045)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI046.CON", AtlantisSwedish.CHAPI046)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI047.CON", AtlantisSwedish.CHAPI047)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI048.CON", AtlantisSwedish.CHAPI048)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI049.CON", AtlantisSwedish.CHAPI049)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI050.CON", AtlantisSwedish.CHAPI050)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI051.CON", AtlantisSwedish.CHAPI051)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI052.CON", AtlantisSwedish.CHAPI052)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI053.CON", AtlantisSwedish.CHAPI053)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI054.CON", AtlantisSwedish.CHAPI054)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI055.CON", AtlantisSwedish.CHAPI055)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI056.CON", AtlantisSwedish.CHAPI056)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI057.CON", AtlantisSwedish.CHAPI057)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI058.CON", AtlantisSwedish.CHAPI058)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI059.CON", AtlantisSwedish.CHAPI059)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI060.CON", AtlantisSwedish.CHAPI060)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI061.CON", AtlantisSwedish.CHAPI061)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI062.CON", AtlantisSwedish.CHAPI062)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI063.CON", AtlantisSwedish.CHAPI063)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI064.CON", AtlantisSwedish.CHAPI064)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI065.CON", AtlantisSwedish.CHAPI065)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI066.CON", AtlantisSwedish.CHAPI066)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI067.CON", AtlantisSwedish.CHAPI067)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI068.CON", AtlantisSwedish.CHAPI068)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI069.CON", AtlantisSwedish.CHAPI069)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI072.CON", AtlantisSwedish.CHAPI072)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI073.CON", AtlantisSwedish.CHAPI073)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI074.CON", AtlantisSwedish.CHAPI074)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI075.CON", AtlantisSwedish.CHAPI075)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI076.CON", AtlantisSwedish.CHAPI076)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI077.CON", AtlantisSwedish.CHAPI077)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI078.CON", AtlantisSwedish.CHAPI078)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI079.CON", AtlantisSwedish.CHAPI079)
        ' Progress percentages are fixed labels set at three points, not computed from the number
        ' of files written; nothing here sets a final or completed value.
        ProgressText.Text = "Updating... 25%"
        ' Played0 is tested first, so it decides the CHAPI020/CHAPI031 pair whenever it is
        ' checked; otherwise Played1 selects the _BIS pair, and with neither checked the Else
        ' branch repeats the Played0 writes. Both files always come from the same variant, never
        ' one plain and one _BIS.
        If Played0.Checked Then
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI020.CON", AtlantisSwedish.CHAPI020)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI031.CON", AtlantisSwedish.CHAPI031)
        ElseIf Played1.Checked Then
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI020.CON", AtlantisSwedish.CHAPI020_BIS)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI031.CON", AtlantisSwedish.CHAPI031_BIS)
            'Provide for non-played case (still playing is inappropriate within scenario, but only choice left)
        Else
            ' Same bytes as the Played0 branch, so leaving both options unchecked installs the
            ' plain pair rather than keeping whatever files were already on disk.
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI020.CON", AtlantisSwedish.CHAPI020)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI031.CON", AtlantisSwedish.CHAPI031)
        End If
        ProgressText.Text = "Updating... 40%"
        ' MuriaMusic only changes which CHAPI070/CHAPI071 variants are written here. Both branches
        ' write the same Muria.CINE147 bytes to WAV\CINE147.APC, so that audio file is replaced
        ' whatever the setting. The same check box is read again below to choose CHAPI081/CHAPI083
        ' when VisitMode is on.
        If MuriaMusic.Checked Then
            'CHAPI070/071 rework
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI070.CON", AtlantisSwedish.CHAPI070_BIS)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI071.CON", AtlantisSwedish.CHAPI071_BIS)
            'Since no wav/txt are missing, easier to go for a file overwrite instead of copy
            File.WriteAllBytes(gamedir & "WAV\CINE147.APC", Muria.CINE147)
        Else
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI070.CON", AtlantisSwedish.CHAPI070)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI071.CON", AtlantisSwedish.CHAPI071)
            'Since no wav/txt are missing, easier to go for a file overwrite instead of copy
            File.WriteAllBytes(gamedir & "WAV\CINE147.APC", Muria.CINE147)
        End If
        ' These two AtlantisFix resources are written on every run regardless of language or
        ' options, and the Polish routine writes the same bytes, so they are shared rather than
        ' per-language files.
        File.WriteAllBytes(gamedir & "WAV\CINEM173.APC", AtlantisFix.CINEM173)
        File.WriteAllBytes(gamedir & "IMAGES\PREINTRO.TGA", AtlantisFix.PREINTRO) 'Intro post game
        ProgressText.Text = "Updating... 70%"
        ' VisitMode decides whether scenario files beyond CHAPI080 are installed at all. When it
        ' is on, INTER.WAM, CHAPI080_BIS, CHAPI081 to CHAPI091 and the _BIS text files are
        ' written. When it is off, only the plain CHAPI080 and text files are written and CHAPI081
        ' to CHAPI091 are not touched, so copies left by an earlier VisitMode install stay on
        ' disk.
        If VisitMode.Checked Then
            'Repalce INTER.WAM (Not supported into ProwebWAM Archive_WAM)
            File.Delete(gamedir & "WAM\INTER.WAM")
            ' File.Delete does not throw when the file is absent, so a missing INTER.WAM does not
            ' stop the install, and this write then creates the file afresh. INTER is unqualified,
            ' so both language routines write the same bytes here.
            File.WriteAllBytes(gamedir & "WAM\INTER.WAM", INTER)
            ' CHAPI080 is the only scenario file in this branch with a language-specific _BIS
            ' variant; the files from CHAPI081 on use unqualified names and are identical for
            ' Swedish and Polish.
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI080.CON", AtlantisSwedish.CHAPI080_BIS)
            ' With VisitMode and MuriaMusic both on, CHAPI081 and CHAPI083 take their _BIS bytes;
            ' with VisitMode on and MuriaMusic off, they take the plain ones. CHAPI082 and
            ' CHAPI084 to CHAPI091 have only one variant and are written after this choice either
            ' way.
            If MuriaMusic.Checked Then
                File.WriteAllBytes(gamedir & "SCENAR\CHAPI081.CON", CHAPI081_BIS) 'CHAPI081 (Chapi081_BIS.con)
                File.WriteAllBytes(gamedir & "SCENAR\CHAPI083.CON", CHAPI083_BIS) '(Chapi083_BIS.con)
            Else
                File.WriteAllBytes(gamedir & "SCENAR\CHAPI081.CON", CHAPI081)
                File.WriteAllBytes(gamedir & "SCENAR\CHAPI083.CON", CHAPI083)
            End If
            ' The list skips 083 because it was already written in the MuriaMusic branch above;
            ' writing it again here would override that choice.
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI082.CON", CHAPI082)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI084.CON", CHAPI084)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI085.CON", CHAPI085)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI086.CON", CHAPI086)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI087.CON", CHAPI087)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI088.CON", CHAPI088)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI089.CON", CHAPI089)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI090.CON", CHAPI090)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI091.CON", CHAPI091)
            'Custom EPI File + Credit PostPoned + Swedish URL files
            File.WriteAllBytes(gamedir & "SPRLIST\EPI.TXT", AtlantisSwedish.EPI_BIS)
            ' EPI.TXT and CREDITS.TXT switch together with VisitMode, so within a run the text
            ' files match whichever CHAPI080 variant was installed in the same branch.
            File.WriteAllBytes(gamedir & "SPRLIST\CREDITS.TXT", AtlantisSwedish.CREDITS_BIS)
        Else
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI080.CON", AtlantisSwedish.CHAPI080)
            'Files specific to case of active Visit
            'Custom EPI File + Credit PostPoned + Swedish URL files
            File.WriteAllBytes(gamedir & "SPRLIST\EPI.TXT", AtlantisSwedish.EPI)
            File.WriteAllBytes(gamedir & "SPRLIST\CREDITS.TXT", AtlantisSwedish.CREDITS)
        End If
        ' SELEMENU.TXT is written last and unconditionally, so a run that stops on an earlier
        ' error leaves the previous menu file in place.
        File.WriteAllBytes(gamedir & "SPRLIST\SELEMENU.TXT", AtlantisSwedish.SELEMENU)
    End Sub

    ''' <summary>
    ''' Mirrors Swedish_Installation, with per-language bytes taken from AtlantisPolish. The same
    ''' path and folder rules apply. INTER, CHAPI081 to CHAPI091 and the AtlantisFix and Muria
    ''' resources are the same resources the Swedish routine writes, so only the
    ''' AtlantisPolish-qualified files differ between the two languages.
    ''' </summary>
    Private Sub Polish_Installation()

        'Copy new files
        File.WriteAllBytes(gamedir & "MAIN.EXE", AtlantisPolish.ATLANTIS_EXE)

        'CD INVENTORY
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI001.CON", AtlantisPolish.CHAPI001)
        ' Same 75-file list as the Swedish routine, skipping 020, 031, 070 and 071 for the
        ' option-dependent writes below; the two lists must stay in step when a chapter file is
        ' added or removed.
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI002.CON", AtlantisPolish.CHAPI002)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI003.CON", AtlantisPolish.CHAPI003)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI004.CON", AtlantisPolish.CHAPI004)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI005.CON", AtlantisPolish.CHAPI005)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI006.CON", AtlantisPolish.CHAPI006)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI007.CON", AtlantisPolish.CHAPI007)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI008.CON", AtlantisPolish.CHAPI008)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI009.CON", AtlantisPolish.CHAPI009)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI010.CON", AtlantisPolish.CHAPI010)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI011.CON", AtlantisPolish.CHAPI011)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI012.CON", AtlantisPolish.CHAPI012)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI013.CON", AtlantisPolish.CHAPI013)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI014.CON", AtlantisPolish.CHAPI014)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI015.CON", AtlantisPolish.CHAPI015)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI016.CON", AtlantisPolish.CHAPI016)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI017.CON", AtlantisPolish.CHAPI017)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI018.CON", AtlantisPolish.CHAPI018)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI019.CON", AtlantisPolish.CHAPI019)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI021.CON", AtlantisPolish.CHAPI021)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI022.CON", AtlantisPolish.CHAPI022)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI023.CON", AtlantisPolish.CHAPI023)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI024.CON", AtlantisPolish.CHAPI024)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI025.CON", AtlantisPolish.CHAPI025)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI026.CON", AtlantisPolish.CHAPI026)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI027.CON", AtlantisPolish.CHAPI027)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI028.CON", AtlantisPolish.CHAPI028)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI029.CON", AtlantisPolish.CHAPI029)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI030.CON", AtlantisPolish.CHAPI030)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI032.CON", AtlantisPolish.CHAPI032)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI033.CON", AtlantisPolish.CHAPI033)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI034.CON", AtlantisPolish.CHAPI034)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI035.CON", AtlantisPolish.CHAPI035)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI036.CON", AtlantisPolish.CHAPI036)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI037.CON", AtlantisPolish.CHAPI037)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI038.CON", AtlantisPolish.CHAPI038)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI039.CON", AtlantisPolish.CHAPI039)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI040.CON", AtlantisPolish.CHAPI040)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI041.CON", AtlantisPolish.CHAPI041)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI042.CON", AtlantisPolish.CHAPI042)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI043.CON", AtlantisPolish.CHAPI043)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI044.CON", AtlantisPolish.CHAPI044)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI045.CON", AtlantisPolish.CHAPI045)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI046.CON", AtlantisPolish.CHAPI046)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI047.CON", AtlantisPolish.CHAPI047)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI048.CON", AtlantisPolish.CHAPI048)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI049.CON", AtlantisPolish.CHAPI049)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI050.CON", AtlantisPolish.CHAPI050)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI051.CON", AtlantisPolish.CHAPI051)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI052.CON", AtlantisPolish.CHAPI052)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI053.CON", AtlantisPolish.CHAPI053)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI054.CON", AtlantisPolish.CHAPI054)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI055.CON", AtlantisPolish.CHAPI055)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI056.CON", AtlantisPolish.CHAPI056)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI057.CON", AtlantisPolish.CHAPI057)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI058.CON", AtlantisPolish.CHAPI058)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI059.CON", AtlantisPolish.CHAPI059)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI060.CON", AtlantisPolish.CHAPI060)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI061.CON", AtlantisPolish.CHAPI061)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI062.CON", AtlantisPolish.CHAPI062)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI063.CON", AtlantisPolish.CHAPI063)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI064.CON", AtlantisPolish.CHAPI064)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI065.CON", AtlantisPolish.CHAPI065)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI066.CON", AtlantisPolish.CHAPI066)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI067.CON", AtlantisPolish.CHAPI067)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI068.CON", AtlantisPolish.CHAPI068)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI069.CON", AtlantisPolish.CHAPI069)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI072.CON", AtlantisPolish.CHAPI072)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI073.CON", AtlantisPolish.CHAPI073)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI074.CON", AtlantisPolish.CHAPI074)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI075.CON", AtlantisPolish.CHAPI075)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI076.CON", AtlantisPolish.CHAPI076)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI077.CON", AtlantisPolish.CHAPI077)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI078.CON", AtlantisPolish.CHAPI078)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI079.CON", AtlantisPolish.CHAPI079)
        ' The percentages and the points where they are set match the Swedish routine, so both
        ' languages report progress the same way.
        ProgressText.Text = "Updating... 25%"
        ' Same precedence as the Swedish routine: Played0 wins if checked, Played1 selects the
        ' _BIS pair, and neither checked falls back to the plain pair.
        If Played0.Checked Then
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI020.CON", AtlantisPolish.CHAPI020)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI031.CON", AtlantisPolish.CHAPI031)
        ElseIf Played1.Checked Then
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI020.CON", AtlantisPolish.CHAPI020_BIS)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI031.CON", AtlantisPolish.CHAPI031_BIS)
        Else
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI020.CON", AtlantisPolish.CHAPI020)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI031.CON", AtlantisPolish.CHAPI031)
        End If
        ProgressText.Text = "Updating... 40%"
        ' As in the Swedish routine, MuriaMusic picks only the CHAPI070/CHAPI071 variant here;
        ' WAV\CINE147.APC receives Muria.CINE147 in both branches.
        If MuriaMusic.Checked Then
            'CHAPI070/071 rework
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI070.CON", AtlantisPolish.CHAPI070_BIS)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI071.CON", AtlantisPolish.CHAPI071_BIS)
            'Since no wav/txt are missing, easier to go for a file overwrite instead of copy
            File.WriteAllBytes(gamedir & "WAV\CINE147.APC", Muria.CINE147)
        Else
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI070.CON", AtlantisPolish.CHAPI070)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI071.CON", AtlantisPolish.CHAPI071)
            'Since no wav/txt are missing, easier to go for a file overwrite instead of copy
            File.WriteAllBytes(gamedir & "WAV\CINE147.APC", Muria.CINE147)
        End If
        ' Identical AtlantisFix bytes to the Swedish install, written whatever options are set.
        File.WriteAllBytes(gamedir & "WAV\CINEM173.APC", AtlantisFix.CINEM173)
        File.WriteAllBytes(gamedir & "IMAGES\PREINTRO.TGA", AtlantisFix.PREINTRO) 'Intro post game
        ProgressText.Text = "Updating... 70%"
        ' When VisitMode is off, CHAPI081 to CHAPI091 and INTER.WAM are left as they are on disk.
        ' When it is on, they are replaced with the same language-independent resources the
        ' Swedish routine uses.
        If VisitMode.Checked Then
            'Repalce INTER.WAM (Not supported into ProwebWAM Archive_WAM)
            File.Delete(gamedir & "WAM\INTER.WAM")
            File.WriteAllBytes(gamedir & "WAM\INTER.WAM", INTER)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI080.CON", AtlantisPolish.CHAPI080_BIS)
            ' Turning MuriaMusic on selects the _BIS variants for CHAPI081 and CHAPI083 only; the
            ' rest of the visit files have a single variant.
            If MuriaMusic.Checked Then
                File.WriteAllBytes(gamedir & "SCENAR\CHAPI081.CON", CHAPI081_BIS) 'CHAPI081 (Chapi081_BIS.con)
                File.WriteAllBytes(gamedir & "SCENAR\CHAPI083.CON", CHAPI083_BIS) '(Chapi083_BIS.con)
            Else
                File.WriteAllBytes(gamedir & "SCENAR\CHAPI081.CON", CHAPI081)
                File.WriteAllBytes(gamedir & "SCENAR\CHAPI083.CON", CHAPI083)
            End If
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI082.CON", CHAPI082)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI084.CON", CHAPI084)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI085.CON", CHAPI085)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI086.CON", CHAPI086)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI087.CON", CHAPI087)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI088.CON", CHAPI088)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI089.CON", CHAPI089)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI090.CON", CHAPI090)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI091.CON", CHAPI091)
            'Custom EPI File + Credit PostPoned
            File.WriteAllBytes(gamedir & "SPRLIST\EPI.TXT", AtlantisPolish.EPI_BIS)
            ' EPI and CREDITS switch with VisitMode exactly as in the Swedish routine, matching
            ' the CHAPI080 variant chosen in the same branch.
            File.WriteAllBytes(gamedir & "SPRLIST\CREDITS.TXT", AtlantisPolish.CREDITS_BIS)
        Else
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI080.CON", AtlantisPolish.CHAPI080)
            'Custom EPI File + Credit PostPoned
            File.WriteAllBytes(gamedir & "SPRLIST\EPI.TXT", AtlantisPolish.EPI)
            File.WriteAllBytes(gamedir & "SPRLIST\CREDITS.TXT", AtlantisPolish.CREDITS)
        End If
        ' Written last on every run from AtlantisPolish, after all option-dependent files, so an
        ' earlier failure leaves the old menu text unchanged.
        File.WriteAllBytes(gamedir & "SPRLIST\SELEMENU.TXT", AtlantisPolish.SELEMENU)
    End Sub


End Class
