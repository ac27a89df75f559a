Imports System.IO
Partial Public Class Atlantis
    Inherits Form

    ''' <summary>
    ''' Writes the English program and data over the game folder, in the same order as
    ''' French_Installation.
    ''' </summary>
    Private Sub English_Installation()
        ' Every path here is built by joining strings onto gamedir, so gamedir must already end
        ' with a backslash. Without it, "MAIN.EXE" is appended to the folder name itself and the
        ' file lands beside the folder instead of inside it. MAIN.EXE is the first write, so a
        ' read-only or locked file, or a bad gamedir, throws before any data file is touched.
        File.WriteAllBytes(gamedir & "MAIN.EXE", AtlantisEnglish.ATLANTIS_EXE)
        ' This run from CHAPI001 to CHAPI079 writes 75 scenario files: the 79 numbers minus 020,
        ' 031, 070 and 071. File.WriteAllBytes creates a missing file and truncates an existing
        ' one, but it does not create the SCENAR directory. A game folder without SCENAR throws
        ' DirectoryNotFoundException here, at the first chapter.
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI001.CON", AtlantisEnglish.CHAPI001)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI002.CON", AtlantisEnglish.CHAPI002)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI003.CON", AtlantisEnglish.CHAPI003)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI004.CON", AtlantisEnglish.CHAPI004)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI005.CON", AtlantisEnglish.CHAPI005)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI006.CON", AtlantisEnglish.CHAPI006)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI007.CON", AtlantisEnglish.CHAPI007)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI008.CON", AtlantisEnglish.CHAPI008)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI009.CON", AtlantisEnglish.CHAPI009)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI010.CON", AtlantisEnglish.CHAPI010)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI011.CON", AtlantisEnglish.CHAPI011)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI012.CON", AtlantisEnglish.CHAPI012)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI013.CON", AtlantisEnglish.CHAPI013)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI014.CON", AtlantisEnglish.CHAPI014)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI015.CON", AtlantisEnglish.CHAPI015)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI016.CON", AtlantisEnglish.CHAPI016)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI017.CON", AtlantisEnglish.CHAPI017)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI018.CON", AtlantisEnglish.CHAPI018)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI019.CON", AtlantisEnglish.CHAPI019)
        ' CHAPI020 is missing between 019 and 021. Which version it gets depends on the Played
        ' buttons, and it is written only after the 25% mark.
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI021.CON", AtlantisEnglish.CHAPI021)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI022.CON", AtlantisEnglish.CHAPI022)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI023.CON", AtlantisEnglish.CHAPI023)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI024.CON", AtlantisEnglish.CHAPI024)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI025.CON", AtlantisEnglish.CHAPI025)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI026.CON", AtlantisEnglish.CHAPI026)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI027.CON", AtlantisEnglish.CHAPI027)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI028.CON", AtlantisEnglish.CHAPI028)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI029.CON", AtlantisEnglish.CHAPI029)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI030.CON", AtlantisEnglish.CHAPI030)
        ' CHAPI031 is likewise absent here. It is written next to CHAPI020 in the Played branch,
        ' so the two always come from the same variant.
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI032.CON", AtlantisEnglish.CHAPI032)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI033.CON", AtlantisEnglish.CHAPI033)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI034.CON", AtlantisEnglish.CHAPI034)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI035.CON", AtlantisEnglish.CHAPI035)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI036.CON", AtlantisEnglish.CHAPI036)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI037.CON", AtlantisEnglish.CHAPI037)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI038.CON", AtlantisEnglish.CHAPI038)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI039.CON", AtlantisEnglish.CHAPI039)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI040.CON", AtlantisEnglish.CHAPI040)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI041.CON", AtlantisEnglish.CHAPI041)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI042.CON", AtlantisEnglish.CHAPI042)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI043.CON", AtlantisEnglish.CHAPI043)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI044.CON", AtlantisEnglish.CHAPI044)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI045.CON", AtlantisEnglish.CHAPI045)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI046.CON", AtlantisEnglish.CHAPI046)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI047.CON", AtlantisEnglish.CHAPI047)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI048.CON", AtlantisEnglish.CHAPI048)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI049.CON", AtlantisEnglish.CHAPI049)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI050.CON", AtlantisEnglish.CHAPI050)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI051.CON", AtlantisEnglish.CHAPI051)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI052.CON", AtlantisEnglish.CHAPI052)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI053.CON", AtlantisEnglish.CHAPI053)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI054.CON", AtlantisEnglish.CHAPI054)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI055.CON", AtlantisEnglish.CHAPI055)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI056.CON", AtlantisEnglish.CHAPI056)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI057.CON", AtlantisEnglish.CHAPI057)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI058.CON", AtlantisEnglish.CHAPI058)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI059.CON", AtlantisEnglish.CHAPI059)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI060.CON", AtlantisEnglish.CHAPI060)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI061.CON", AtlantisEnglish.CHAPI061)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI062.CON", AtlantisEnglish.CHAPI062)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI063.CON", AtlantisEnglish.CHAPI063)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI064.CON", AtlantisEnglish.CHAPI064)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI065.CON", AtlantisEnglish.CHAPI065)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI066.CON", AtlantisEnglish.CHAPI066)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI067.CON", AtlantisEnglish.CHAPI067)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI068.CON", AtlantisEnglish.CHAPI068)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI069.CON", AtlantisEnglish.CHAPI069)
        ' After CHAPI069 the list resumes at CHAPI072, because CHAPI070 and CHAPI071 depend on the
        ' MuriaMusic checkbox.
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI072.CON", AtlantisEnglish.CHAPI072)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI073.CON", AtlantisEnglish.CHAPI073)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI074.CON", AtlantisEnglish.CHAPI074)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI075.CON", AtlantisEnglish.CHAPI075)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI076.CON", AtlantisEnglish.CHAPI076)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI077.CON", AtlantisEnglish.CHAPI077)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI078.CON", AtlantisEnglish.CHAPI078)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI079.CON", AtlantisEnglish.CHAPI079)
        ' By this point 76 writes have run: MAIN.EXE plus 75 chapters. A normal run makes 87
        ' writes and a visit-mode run makes 99, so the work done is about 87% or 77%, yet the
        ' label reads 25%. The text is a fixed string, so reordering these groups puts the shown
        ' percentages out of step with the work done.
        ProgressText.Text = "Updating... 25%"
        ' Played0 is tested first. When both Played0 and Played1 report checked, the plain pair is
        ' written and Played1 is never looked at.
        If Played0.Checked = True Then
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI020.CON", AtlantisEnglish.CHAPI020)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI031.CON", AtlantisEnglish.CHAPI031)
        Else
            ' This test runs only when Played0 is unchecked. CHAPI020_BIS and CHAPI031_BIS are
            ' then written under the standard file names and replace whatever version was there.
            If Played1.Checked = True Then
                File.WriteAllBytes(gamedir & "SCENAR\CHAPI020.CON", AtlantisEnglish.CHAPI020_BIS)
                File.WriteAllBytes(gamedir & "SCENAR\CHAPI031.CON", AtlantisEnglish.CHAPI031_BIS)
            Else
                ' With neither button checked, this writes the same plain pair as the Played0
                ' branch. Every path therefore rewrites CHAPI020 and CHAPI031, and neither is ever
                ' left over from a previous run.
                File.WriteAllBytes(gamedir & "SCENAR\CHAPI020.CON", AtlantisEnglish.CHAPI020)
                File.WriteAllBytes(gamedir & "SCENAR\CHAPI031.CON", AtlantisEnglish.CHAPI031)
            End If
        End If
        ProgressText.Text = "Updating... 40%"
        ' MuriaMusic is read here for CHAPI070 and CHAPI071, and read again in the visit-mode
        ' branch for CHAPI081 and CHAPI083. Its state is not stored between the two reads, so the
        ' two pairs match only if the checkbox keeps its state for the whole method.
        If MuriaMusic.Checked = True Then
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI070.CON", AtlantisEnglish.CHAPI070_BIS)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI071.CON", AtlantisEnglish.CHAPI071_BIS)
            ' Both branches write the same Muria.CINE147 into WAV. The audio file is therefore
            ' identical whether or not MuriaMusic is checked, and only the two scenario files
            ' differ.
            File.WriteAllBytes(gamedir & "WAV\CINE147.APC", Muria.CINE147)
        Else
            ' With the box unchecked, the plain AtlantisEnglish chapters overwrite any _BIS
            ' versions left by an earlier run that had the box checked.
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI070.CON", AtlantisEnglish.CHAPI070)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI071.CON", AtlantisEnglish.CHAPI071)
            File.WriteAllBytes(gamedir & "WAV\CINE147.APC", Muria.CINE147)
        End If
        ' The WAV and IMAGES directories must already exist under gamedir, because neither write
        ' creates a directory. A missing WAV directory throws here, before PREINTRO or anything
        ' after it is written.
        File.WriteAllBytes(gamedir & "WAV\CINEM173.APC", AtlantisFix.CINEM173)
        File.WriteAllBytes(gamedir & "IMAGES\PREINTRO.TGA", AtlantisFix.PREINTRO)
        ' This is the last progress update in this method. The visit-mode or standard writes and
        ' SELEMENU run without changing ProgressText again, so the label still reads 70% when the
        ' method returns.
        ProgressText.Text = "Updating... 70%"
        ' A checked run writes 15 files in this branch and an unchecked run writes 3 (CHAPI080,
        ' EPI.TXT and CREDITS.TXT). Switching the option off later therefore does not undo
        ' INTER.WAM or CHAPI081 to CHAPI091.
        If VisitMode.Checked = True Then
            ' The delete runs before the write. If the write that follows then fails, INTER.WAM is
            ' gone instead of being left in its old form.
            File.Delete(gamedir & "WAM\INTER.WAM")
            ' INTER has no language class in front of it, so the English, French and German
            ' methods all write the same INTER.WAM bytes.
            File.WriteAllBytes(gamedir & "WAM\INTER.WAM", INTER)
            ' CHAPI080 is written on every run whatever VisitMode says: this _BIS form here, or
            ' the plain AtlantisEnglish.CHAPI080 in the Else branch.
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI080.CON", AtlantisEnglish.CHAPI080_BIS)
            ' This is the second read of MuriaMusic. When it is checked, CHAPI081 and CHAPI083 get
            ' their _BIS bytes, matching the CHAPI070 and CHAPI071 _BIS pair written earlier in
            ' the same run.
            If MuriaMusic.Checked = True Then
                ' CHAPI081_BIS and the other unqualified chapter names in this branch do not come
                ' from AtlantisEnglish. The French and German methods write the same members, so
                ' these visit-mode chapters do not vary with language.
                File.WriteAllBytes(gamedir & "SCENAR\CHAPI081.CON", CHAPI081_BIS)
                File.WriteAllBytes(gamedir & "SCENAR\CHAPI083.CON", CHAPI083_BIS)
            Else
                File.WriteAllBytes(gamedir & "SCENAR\CHAPI081.CON", CHAPI081)
                File.WriteAllBytes(gamedir & "SCENAR\CHAPI083.CON", CHAPI083)
            End If
            ' CHAPI082 and CHAPI084 to CHAPI091 are nine files with a single variant each.
            ' Together with CHAPI081 and CHAPI083 they make up the eleven chapters 081 to 091, and
            ' no other path in this method writes them.
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI082.CON", CHAPI082)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI084.CON", CHAPI084)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI085.CON", CHAPI085)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI086.CON", CHAPI086)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI087.CON", CHAPI087)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI088.CON", CHAPI088)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI089.CON", CHAPI089)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI090.CON", CHAPI090)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI091.CON", CHAPI091)
            ' In visit mode, EPI.TXT and CREDITS.TXT get their _BIS forms from AtlantisEnglish.
            ' Like the other target directories, SPRLIST must already exist under gamedir.
            File.WriteAllBytes(gamedir & "SPRLIST\EPI.TXT", AtlantisEnglish.EPI_BIS)
            File.WriteAllBytes(gamedir & "SPRLIST\CREDITS.TXT", AtlantisEnglish.CREDITS_BIS)
        Else
            ' The plain CHAPI080 here overwrites a CHAPI080_BIS left by an earlier visit-mode run,
            ' and the next two lines reset EPI and CREDITS to their plain forms the same way.
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI080.CON", AtlantisEnglish.CHAPI080)
            File.WriteAllBytes(gamedir & "SPRLIST\EPI.TXT", AtlantisEnglish.EPI)
            File.WriteAllBytes(gamedir & "SPRLIST\CREDITS.TXT", AtlantisEnglish.CREDITS)
        End If
        ' SELEMENU.TXT is the last write and has a single English form. No call in this method
        ' catches exceptions, so a freshly written SELEMENU.TXT means every earlier write in this
        ' run succeeded.
        File.WriteAllBytes(gamedir & "SPRLIST\SELEMENU.TXT", AtlantisEnglish.SELEMENU)
    End Sub

    ''' <summary>
    ''' Writes the French program and data over the game folder in a fixed order. Any exception
    ''' stops the sequence, and files already written stay replaced. Each File.WriteAllBytes
    ''' overwrites an existing file completely.
    ''' </summary>
    Private Sub French_Installation()
        ' MAIN.EXE is replaced before any data file. A run that fails part way can therefore leave
        ' the French program beside chapters that are still in the previous language.
        File.WriteAllBytes(gamedir & "MAIN.EXE", AtlantisFrench.ATLANTIS_EXE)
        ' The numbered list skips 020, 031, 070, 071 and 080 to 091 because the option branches
        ' below write those files. A file added here must not also be written in a branch, or the
        ' later write decides the content.
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI001.CON", AtlantisFrench.CHAPI001)
        ' Each chapter write stands alone. If, for example, CHAPI040 fails, the chapters before it
        ' in this list are French and CHAPI040 onward keep whatever content they had.
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI002.CON", AtlantisFrench.CHAPI002)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI003.CON", AtlantisFrench.CHAPI003)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI004.CON", AtlantisFrench.CHAPI004)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI005.CON", AtlantisFrench.CHAPI005)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI006.CON", AtlantisFrench.CHAPI006)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI007.CON", AtlantisFrench.CHAPI007)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI008.CON", AtlantisFrench.CHAPI008)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI009.CON", AtlantisFrench.CHAPI009)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI010.CON", AtlantisFrench.CHAPI010)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI011.CON", AtlantisFrench.CHAPI011)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI012.CON", AtlantisFrench.CHAPI012)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI013.CON", AtlantisFrench.CHAPI013)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI014.CON", AtlantisFrench.CHAPI014)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI015.CON", AtlantisFrench.CHAPI015)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI016.CON", AtlantisFrench.CHAPI016)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI017.CON", AtlantisFrench.CHAPI017)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI018.CON", AtlantisFrench.CHAPI018)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI019.CON", AtlantisFrench.CHAPI019)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI021.CON", AtlantisFrench.CHAPI021)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI022.CON", AtlantisFrench.CHAPI022)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI023.CON", AtlantisFrench.CHAPI023)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI024.CON", AtlantisFrench.CHAPI024)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI025.CON", AtlantisFrench.CHAPI025)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI026.CON", AtlantisFrench.CHAPI026)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI027.CON", AtlantisFrench.CHAPI027)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI028.CON", AtlantisFrench.CHAPI028)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI029.CON", AtlantisFrench.CHAPI029)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI030.CON", AtlantisFrench.CHAPI030)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI032.CON", AtlantisFrench.CHAPI032)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI033.CON", AtlantisFrench.CHAPI033)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI034.CON", AtlantisFrench.CHAPI034)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI035.CON", AtlantisFrench.CHAPI035)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI036.CON", AtlantisFrench.CHAPI036)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI037.CON", AtlantisFrench.CHAPI037)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI038.CON", AtlantisFrench.CHAPI038)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI039.CON", AtlantisFrench.CHAPI039)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI040.CON", AtlantisFrench.CHAPI040)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI041.CON", AtlantisFrench.CHAPI041)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI042.CON", AtlantisFrench.CHAPI042)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI043.CON", AtlantisFrench.CHAPI043)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI044.CON", AtlantisFrench.CHAPI044)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI045.CON", AtlantisFrench.CHAPI045)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI046.CON", AtlantisFrench.CHAPI046)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI047.CON", AtlantisFrench.CHAPI047)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI048.CON", AtlantisFrench.CHAPI048)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI049.CON", AtlantisFrench.CHAPI049)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI050.CON", AtlantisFrench.CHAPI050)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI051.CON", AtlantisFrench.CHAPI051)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI052.CON", AtlantisFrench.CHAPI052)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI053.CON", AtlantisFrench.CHAPI053)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI054.CON", AtlantisFrench.CHAPI054)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI055.CON", AtlantisFrench.CHAPI055)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI056.CON", AtlantisFrench.CHAPI056)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI057.CON", AtlantisFrench.CHAPI057)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI058.CON", AtlantisFrench.CHAPI058)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI059.CON", AtlantisFrench.CHAPI059)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI060.CON", AtlantisFrench.CHAPI060)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI061.CON", AtlantisFrench.CHAPI061)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI062.CON", AtlantisFrench.CHAPI062)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI063.CON", AtlantisFrench.CHAPI063)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI064.CON", AtlantisFrench.CHAPI064)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI065.CON", AtlantisFrench.CHAPI065)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI066.CON", AtlantisFrench.CHAPI066)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI067.CON", AtlantisFrench.CHAPI067)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI068.CON", AtlantisFrench.CHAPI068)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI069.CON", AtlantisFrench.CHAPI069)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI072.CON", AtlantisFrench.CHAPI072)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI073.CON", AtlantisFrench.CHAPI073)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI074.CON", AtlantisFrench.CHAPI074)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI075.CON", AtlantisFrench.CHAPI075)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI076.CON", AtlantisFrench.CHAPI076)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI077.CON", AtlantisFrench.CHAPI077)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI078.CON", AtlantisFrench.CHAPI078)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI079.CON", AtlantisFrench.CHAPI079)
        ' Progress values are fixed milestones placed after each group, not counts of files
        ' written.
        ProgressText.Text = "Updating... 25%"
        ' If neither radio button is checked, this gives the same result as Played0: the plain
        ' CHAPI020 and CHAPI031. Only Played1 selects the _BIS pair, and both files always change
        ' together.
        If Played0.Checked = True Then
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI020.CON", AtlantisFrench.CHAPI020)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI031.CON", AtlantisFrench.CHAPI031)
        Else
            If Played1.Checked = True Then
                ' The _BIS pair is taken from AtlantisFrench, so this choice is made per language,
                ' and each of the three methods writes its own CHAPI020_BIS and CHAPI031_BIS.
                File.WriteAllBytes(gamedir & "SCENAR\CHAPI020.CON", AtlantisFrench.CHAPI020_BIS)
                File.WriteAllBytes(gamedir & "SCENAR\CHAPI031.CON", AtlantisFrench.CHAPI031_BIS)
            Else
                File.WriteAllBytes(gamedir & "SCENAR\CHAPI020.CON", AtlantisFrench.CHAPI020)
                File.WriteAllBytes(gamedir & "SCENAR\CHAPI031.CON", AtlantisFrench.CHAPI031)
            End If
        End If
        ProgressText.Text = "Updating... 40%"
        ' The alternative music swaps CHAPI070 and CHAPI071 as a pair. CINE147.APC is written from
        ' Muria in both branches.
        If MuriaMusic.Checked = True Then
            ' Both choices read the same checkbox. When it is checked, these _BIS chapters
            ' therefore go with CHAPI081_BIS and CHAPI083_BIS in the visit-mode branch.
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI070.CON", AtlantisFrench.CHAPI070_BIS)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI071.CON", AtlantisFrench.CHAPI071_BIS)
            File.WriteAllBytes(gamedir & "WAV\CINE147.APC", Muria.CINE147)
        Else
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI070.CON", AtlantisFrench.CHAPI070)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI071.CON", AtlantisFrench.CHAPI071)
            File.WriteAllBytes(gamedir & "WAV\CINE147.APC", Muria.CINE147)
        End If
        ' These two files come from AtlantisFix and do not depend on language or options. They are
        ' written in every run of both installers.
        File.WriteAllBytes(gamedir & "WAV\CINEM173.APC", AtlantisFix.CINEM173)
        ' File.WriteAllBytes creates files but not directories, so IMAGES must already exist for
        ' PREINTRO.TGA to be written.
        File.WriteAllBytes(gamedir & "IMAGES\PREINTRO.TGA", AtlantisFix.PREINTRO)
        ' No later line changes ProgressText, so the label stays at 70% after SELEMENU is written.
        ProgressText.Text = "Updating... 70%"
        ' Unchecked, this branch writes only CHAPI080, EPI and CREDITS in their standard form.
        ' CHAPI081 to CHAPI091 and INTER.WAM are left exactly as they already are in the folder,
        ' so unticking the option does not remove files written by an earlier visit-mode run.
        If VisitMode.Checked = True Then
            ' File.Delete does nothing when the file is absent, so a folder without INTER.WAM
            ' still passes this step. It throws if the WAM directory is missing.
            File.Delete(gamedir & "WAM\INTER.WAM")
            ' Between the delete and this write, INTER.WAM does not exist. If this call throws,
            ' the file stays absent.
            File.WriteAllBytes(gamedir & "WAM\INTER.WAM", INTER)
            ' CHAPI080_BIS still comes from AtlantisFrench even inside the visit-mode branch,
            ' unlike the chapters after it, which have no language prefix.
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI080.CON", AtlantisFrench.CHAPI080_BIS)
            ' In visit mode the CHAPI081 and CHAPI083 variants follow the music choice. Both of
            ' these come from the form's shared fields, not from AtlantisFrench.
            If MuriaMusic.Checked = True Then
                File.WriteAllBytes(gamedir & "SCENAR\CHAPI081.CON", CHAPI081_BIS)
                File.WriteAllBytes(gamedir & "SCENAR\CHAPI083.CON", CHAPI083_BIS)
            Else
                File.WriteAllBytes(gamedir & "SCENAR\CHAPI081.CON", CHAPI081)
                File.WriteAllBytes(gamedir & "SCENAR\CHAPI083.CON", CHAPI083)
            End If
            ' The rest of the visit-mode chapters have one variant, which is the same for both
            ' languages.
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI082.CON", CHAPI082)
            ' These are the nine single-variant chapters: 082, and 084 to 091.
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI084.CON", CHAPI084)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI085.CON", CHAPI085)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI086.CON", CHAPI086)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI087.CON", CHAPI087)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI088.CON", CHAPI088)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI089.CON", CHAPI089)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI090.CON", CHAPI090)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI091.CON", CHAPI091)
            ' EPI and CREDITS switch to their _BIS forms together with the visit-mode chapters.
            ' The Else branch writes the standard pair.
            File.WriteAllBytes(gamedir & "SPRLIST\EPI.TXT", AtlantisFrench.EPI_BIS)
            File.WriteAllBytes(gamedir & "SPRLIST\CREDITS.TXT", AtlantisFrench.CREDITS_BIS)
        Else
            ' Both branches write to this same path, so the plain CHAPI080 replaces any
            ' CHAPI080_BIS left from a previous visit-mode run.
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI080.CON", AtlantisFrench.CHAPI080)
            File.WriteAllBytes(gamedir & "SPRLIST\EPI.TXT", AtlantisFrench.EPI)
            File.WriteAllBytes(gamedir & "SPRLIST\CREDITS.TXT", AtlantisFrench.CREDITS)
        End If
        ' The menu text is written in every case, after all option-dependent files.
        File.WriteAllBytes(gamedir & "SPRLIST\SELEMENU.TXT", AtlantisFrench.SELEMENU)
    End Sub

    ''' <summary>
    ''' Writes the same set of paths in the same order as French_Installation. Only the language
    ''' data comes from AtlantisDeutsch. The Muria and AtlantisFix files, INTER, and the visit-mode
    ''' chapter fields are the same ones the French path uses. Any exception stops the sequence, and
    ''' files already written stay replaced.
    ''' </summary>
    Private Sub Deutsch_Installation()
        ' The German MAIN.EXE is on disk as soon as this call returns, before any German chapter
        ' exists.
        File.WriteAllBytes(gamedir & "MAIN.EXE", AtlantisDeutsch.ATLANTIS_EXE)
        ' As in the French list, 020, 031, 070, 071 and 080 to 091 are written only by the option
        ' branches below.
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI001.CON", AtlantisDeutsch.CHAPI001)
        ' Seventy-five chapter files follow MAIN.EXE in this list (the numbers 1 to 79 minus
        ' four), the same count as in the English and French lists.
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI002.CON", AtlantisDeutsch.CHAPI002)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI003.CON", AtlantisDeutsch.CHAPI003)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI004.CON", AtlantisDeutsch.CHAPI004)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI005.CON", AtlantisDeutsch.CHAPI005)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI006.CON", AtlantisDeutsch.CHAPI006)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI007.CON", AtlantisDeutsch.CHAPI007)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI008.CON", AtlantisDeutsch.CHAPI008)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI009.CON", AtlantisDeutsch.CHAPI009)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI010.CON", AtlantisDeutsch.CHAPI010)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI011.CON", AtlantisDeutsch.CHAPI011)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI012.CON", AtlantisDeutsch.CHAPI012)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI013.CON", AtlantisDeutsch.CHAPI013)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI014.CON", AtlantisDeutsch.CHAPI014)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI015.CON", AtlantisDeutsch.CHAPI015)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI016.CON", AtlantisDeutsch.CHAPI016)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI017.CON", AtlantisDeutsch.CHAPI017)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI018.CON", AtlantisDeutsch.CHAPI018)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI019.CON", AtlantisDeutsch.CHAPI019)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI021.CON", AtlantisDeutsch.CHAPI021)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI022.CON", AtlantisDeutsch.CHAPI022)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI023.CON", AtlantisDeutsch.CHAPI023)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI024.CON", AtlantisDeutsch.CHAPI024)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI025.CON", AtlantisDeutsch.CHAPI025)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI026.CON", AtlantisDeutsch.CHAPI026)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI027.CON", AtlantisDeutsch.CHAPI027)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI028.CON", AtlantisDeutsch.CHAPI028)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI029.CON", AtlantisDeutsch.CHAPI029)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI030.CON", AtlantisDeutsch.CHAPI030)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI032.CON", AtlantisDeutsch.CHAPI032)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI033.CON", AtlantisDeutsch.CHAPI033)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI034.CON", AtlantisDeutsch.CHAPI034)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI035.CON", AtlantisDeutsch.CHAPI035)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI036.CON", AtlantisDeutsch.CHAPI036)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI037.CON", AtlantisDeutsch.CHAPI037)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI038.CON", AtlantisDeutsch.CHAPI038)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI039.CON", AtlantisDeutsch.CHAPI039)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI040.CON", AtlantisDeutsch.CHAPI040)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI041.CON", AtlantisDeutsch.CHAPI041)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI042.CON", AtlantisDeutsch.CHAPI042)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI043.CON", AtlantisDeutsch.CHAPI043)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI044.CON", AtlantisDeutsch.CHAPI044)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI045.CON", AtlantisDeutsch.CHAPI045)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI046.CON", AtlantisDeutsch.CHAPI046)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI047.CON", AtlantisDeutsch.CHAPI047)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI048.CON", AtlantisDeutsch.CHAPI048)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI049.CON", AtlantisDeutsch.CHAPI049)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI050.CON", AtlantisDeutsch.CHAPI050)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI051.CON", AtlantisDeutsch.CHAPI051)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI052.CON", AtlantisDeutsch.CHAPI052)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI053.CON", AtlantisDeutsch.CHAPI053)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI054.CON", AtlantisDeutsch.CHAPI054)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI055.CON", AtlantisDeutsch.CHAPI055)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI056.CON", AtlantisDeutsch.CHAPI056)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI057.CON", AtlantisDeutsch.CHAPI057)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI058.CON", AtlantisDeutsch.CHAPI058)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI059.CON", AtlantisDeutsch.CHAPI059)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI060.CON", AtlantisDeutsch.CHAPI060)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI061.CON", AtlantisDeutsch.CHAPI061)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI062.CON", AtlantisDeutsch.CHAPI062)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI063.CON", AtlantisDeutsch.CHAPI063)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI064.CON", AtlantisDeutsch.CHAPI064)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI065.CON", AtlantisDeutsch.CHAPI065)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI066.CON", AtlantisDeutsch.CHAPI066)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI067.CON", AtlantisDeutsch.CHAPI067)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI068.CON", AtlantisDeutsch.CHAPI068)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI069.CON", AtlantisDeutsch.CHAPI069)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI072.CON", AtlantisDeutsch.CHAPI072)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI073.CON", AtlantisDeutsch.CHAPI073)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI074.CON", AtlantisDeutsch.CHAPI074)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI075.CON", AtlantisDeutsch.CHAPI075)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI076.CON", AtlantisDeutsch.CHAPI076)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI077.CON", AtlantisDeutsch.CHAPI077)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI078.CON", AtlantisDeutsch.CHAPI078)
        File.WriteAllBytes(gamedir & "SCENAR\CHAPI079.CON", AtlantisDeutsch.CHAPI079)
        ' Seventy-six writes come before this label. With visit mode checked the whole method
        ' makes 99 writes plus one delete, and without it 87, so 25% matches neither count.
        ProgressText.Text = "Updating... 25%"
        ' Neither radio button checked gives the same result as Played0. Only Played1 selects the
        ' _BIS pair.
        If Played0.Checked = True Then
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI020.CON", AtlantisDeutsch.CHAPI020)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI031.CON", AtlantisDeutsch.CHAPI031)
        Else
            If Played1.Checked = True Then
                ' The German _BIS pair is taken from AtlantisDeutsch, so a German install with
                ' Played1 checked never uses the French or English CHAPI020_BIS.
                File.WriteAllBytes(gamedir & "SCENAR\CHAPI020.CON", AtlantisDeutsch.CHAPI020_BIS)
                File.WriteAllBytes(gamedir & "SCENAR\CHAPI031.CON", AtlantisDeutsch.CHAPI031_BIS)
            Else
                File.WriteAllBytes(gamedir & "SCENAR\CHAPI020.CON", AtlantisDeutsch.CHAPI020)
                File.WriteAllBytes(gamedir & "SCENAR\CHAPI031.CON", AtlantisDeutsch.CHAPI031)
            End If
        End If
        ProgressText.Text = "Updating... 40%"
        ' CHAPI070 and CHAPI071 switch as a pair. CINE147.APC comes from Muria in both branches.
        If MuriaMusic.Checked = True Then
            ' With the box checked, a German visit-mode run writes four _BIS files in all: these
            ' two from AtlantisDeutsch, and the shared CHAPI081_BIS and CHAPI083_BIS further down.
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI070.CON", AtlantisDeutsch.CHAPI070_BIS)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI071.CON", AtlantisDeutsch.CHAPI071_BIS)
            File.WriteAllBytes(gamedir & "WAV\CINE147.APC", Muria.CINE147)
        Else
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI070.CON", AtlantisDeutsch.CHAPI070)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI071.CON", AtlantisDeutsch.CHAPI071)
            File.WriteAllBytes(gamedir & "WAV\CINE147.APC", Muria.CINE147)
        End If
        ' These are the same AtlantisFix members the other two languages write, so CINEM173.APC
        ' and PREINTRO.TGA are identical after any of the three installs.
        File.WriteAllBytes(gamedir & "WAV\CINEM173.APC", AtlantisFix.CINEM173)
        File.WriteAllBytes(gamedir & "IMAGES\PREINTRO.TGA", AtlantisFix.PREINTRO)
        ProgressText.Text = "Updating... 70%"
        ' Unchecked, CHAPI081 to CHAPI091 and INTER.WAM already in the folder are left untouched.
        If VisitMode.Checked = True Then
            ' File.Delete is silent when the file is absent, but it throws if the WAM directory is
            ' missing.
            File.Delete(gamedir & "WAM\INTER.WAM")
            ' INTER is the same unqualified member the English and French methods use, so German
            ' visit mode installs identical INTER.WAM bytes.
            File.WriteAllBytes(gamedir & "WAM\INTER.WAM", INTER)
            ' CHAPI080 is the only visit-mode chapter with a German-specific _BIS form. Chapters
            ' 081 to 091 come from the shared members.
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI080.CON", AtlantisDeutsch.CHAPI080_BIS)
            ' These two variants follow the music option and come from the shared form fields, so
            ' they match the French install byte for byte.
            If MuriaMusic.Checked = True Then
                File.WriteAllBytes(gamedir & "SCENAR\CHAPI081.CON", CHAPI081_BIS)
                File.WriteAllBytes(gamedir & "SCENAR\CHAPI083.CON", CHAPI083_BIS)
            Else
                File.WriteAllBytes(gamedir & "SCENAR\CHAPI081.CON", CHAPI081)
                File.WriteAllBytes(gamedir & "SCENAR\CHAPI083.CON", CHAPI083)
            End If
            ' CHAPI082, and after it 084 to 091, are written with no variant choice.
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI082.CON", CHAPI082)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI084.CON", CHAPI084)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI085.CON", CHAPI085)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI086.CON", CHAPI086)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI087.CON", CHAPI087)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI088.CON", CHAPI088)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI089.CON", CHAPI089)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI090.CON", CHAPI090)
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI091.CON", CHAPI091)
            ' EPI and CREDITS change together with the visit-mode chapters.
            File.WriteAllBytes(gamedir & "SPRLIST\EPI.TXT", AtlantisDeutsch.EPI_BIS)
            File.WriteAllBytes(gamedir & "SPRLIST\CREDITS.TXT", AtlantisDeutsch.CREDITS_BIS)
        Else
            ' When unchecked, this branch writes three German files: CHAPI080, EPI.TXT and
            ' CREDITS.TXT. Each one overwrites a visit-mode _BIS version if one is there.
            File.WriteAllBytes(gamedir & "SCENAR\CHAPI080.CON", AtlantisDeutsch.CHAPI080)
            ' EPI.TXT and CREDITS.TXT share the SPRLIST directory with SELEMENU.TXT, so a missing
            ' SPRLIST stops the method here, before the menu file is written.
            File.WriteAllBytes(gamedir & "SPRLIST\EPI.TXT", AtlantisDeutsch.EPI)
            File.WriteAllBytes(gamedir & "SPRLIST\CREDITS.TXT", AtlantisDeutsch.CREDITS)
        End If
        ' Written in every case, after all option-dependent files.
        File.WriteAllBytes(gamedir & "SPRLIST\SELEMENU.TXT", AtlantisDeutsch.SELEMENU)
    End Sub
End Class
