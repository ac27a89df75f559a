Imports System.IO

Partial Public Class Atlantis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Overwrites existing files in place and catches nothing. A missing subfolder such as SCENAR
    ''' or WAV, or any write error, stops the install partway and leaves the folder partly patched.
    ''' </summary>
    Private Sub Italian_Installation()
        ' gamedir is joined to each relative name by plain string concatenation, so it must
        ' already end with a backslash. With gamedir set to C:\Game\ this writes C:\Game\MAIN.EXE,
        ' while C:\Game would give C:\GameMAIN.EXE. File.WriteAllBytes creates each target or
        ' truncates it first, so every file ends up holding exactly the bytes of its resource. The
        ' executable goes first, so a failure anywhere later leaves the new MAIN.EXE beside older
        ' data files.
        File.WriteAllBytes(gamedir + "MAIN.EXE", AtlantisItalian.ATLANTIS_EXE)
        ' This list skips 020, 031, 070, 071 and 080 because the option branches below write them.
        ' That way each scenario file from 001 to 080 is written exactly once.
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI001.CON", AtlantisItalian.CHAPI001)
        ' Each SCENAR line pairs the file name CHAPInnn.CON with the AtlantisItalian member of the
        ' same number. Nothing here checks that the two match, so adding or moving a chapter means
        ' keeping both in step by hand.
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI002.CON", AtlantisItalian.CHAPI002)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI003.CON", AtlantisItalian.CHAPI003)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI004.CON", AtlantisItalian.CHAPI004)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI005.CON", AtlantisItalian.CHAPI005)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI006.CON", AtlantisItalian.CHAPI006)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI007.CON", AtlantisItalian.CHAPI007)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI008.CON", AtlantisItalian.CHAPI008)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI009.CON", AtlantisItalian.CHAPI009)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI010.CON", AtlantisItalian.CHAPI010)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI011.CON", AtlantisItalian.CHAPI011)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI012.CON", AtlantisItalian.CHAPI012)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI013.CON", AtlantisItalian.CHAPI013)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI014.CON", AtlantisItalian.CHAPI014)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI015.CON", AtlantisItalian.CHAPI015)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI016.CON", AtlantisItalian.CHAPI016)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI017.CON", AtlantisItalian.CHAPI017)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI018.CON", AtlantisItalian.CHAPI018)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI019.CON", AtlantisItalian.CHAPI019)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI021.CON", AtlantisItalian.CHAPI021)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI022.CON", AtlantisItalian.CHAPI022)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI023.CON", AtlantisItalian.CHAPI023)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI024.CON", AtlantisItalian.CHAPI024)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI025.CON", AtlantisItalian.CHAPI025)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI026.CON", AtlantisItalian.CHAPI026)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI027.CON", AtlantisItalian.CHAPI027)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI028.CON", AtlantisItalian.CHAPI028)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI029.CON", AtlantisItalian.CHAPI029)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI030.CON", AtlantisItalian.CHAPI030)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI032.CON", AtlantisItalian.CHAPI032)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI033.CON", AtlantisItalian.CHAPI033)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI034.CON", AtlantisItalian.CHAPI034)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI035.CON", AtlantisItalian.CHAPI035)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI036.CON", AtlantisItalian.CHAPI036)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI037.CON", AtlantisItalian.CHAPI037)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI038.CON", AtlantisItalian.CHAPI038)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI039.CON", AtlantisItalian.CHAPI039)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI040.CON", AtlantisItalian.CHAPI040)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI041.CON", AtlantisItalian.CHAPI041)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI042.CON", AtlantisItalian.CHAPI042)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI043.CON", AtlantisItalian.CHAPI043)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI044.CON", AtlantisItalian.CHAPI044)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI045.CON", AtlantisItalian.CHAPI045)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI046.CON", AtlantisItalian.CHAPI046)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI047.CON", AtlantisItalian.CHAPI047)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI048.CON", AtlantisItalian.CHAPI048)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI049.CON", AtlantisItalian.CHAPI049)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI050.CON", AtlantisItalian.CHAPI050)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI051.CON", AtlantisItalian.CHAPI051)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI052.CON", AtlantisItalian.CHAPI052)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI053.CON", AtlantisItalian.CHAPI053)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI054.CON", AtlantisItalian.CHAPI054)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI055.CON", AtlantisItalian.CHAPI055)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI056.CON", AtlantisItalian.CHAPI056)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI057.CON", AtlantisItalian.CHAPI057)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI058.CON", AtlantisItalian.CHAPI058)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI059.CON", AtlantisItalian.CHAPI059)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI060.CON", AtlantisItalian.CHAPI060)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI061.CON", AtlantisItalian.CHAPI061)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI062.CON", AtlantisItalian.CHAPI062)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI063.CON", AtlantisItalian.CHAPI063)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI064.CON", AtlantisItalian.CHAPI064)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI065.CON", AtlantisItalian.CHAPI065)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI066.CON", AtlantisItalian.CHAPI066)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI067.CON", AtlantisItalian.CHAPI067)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI068.CON", AtlantisItalian.CHAPI068)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI069.CON", AtlantisItalian.CHAPI069)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI072.CON", AtlantisItalian.CHAPI072)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI073.CON", AtlantisItalian.CHAPI073)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI074.CON", AtlantisItalian.CHAPI074)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI075.CON", AtlantisItalian.CHAPI075)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI076.CON", AtlantisItalian.CHAPI076)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI077.CON", AtlantisItalian.CHAPI077)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI078.CON", AtlantisItalian.CHAPI078)
        File.WriteAllBytes(gamedir + "SCENAR\CHAPI079.CON", AtlantisItalian.CHAPI079)

        ' The progress figures are fixed milestones set between groups of writes, not computed
        ' from how many files or bytes have been written. 25% marks the end of the unconditional
        ' scenario list.
        ProgressText.Text = "Updating... 25%"

        ' If neither radio button is checked, the Else branch writes the same files as Played0.
        If Played0.Checked Then
            ' Played0 is tested first, so if both Played0 and Played1 report Checked, the plain
            ' versions are written and Played1 is ignored.
            File.WriteAllBytes(gamedir + "SCENAR\CHAPI020.CON", AtlantisItalian.CHAPI020)
            File.WriteAllBytes(gamedir + "SCENAR\CHAPI031.CON", AtlantisItalian.CHAPI031)
        ElseIf Played1.Checked Then
            ' The _BIS resources go to the same file names as the plain ones, so the game reads
            ' the alternative content from its usual paths. Files 020 and 031 always change
            ' together.
            File.WriteAllBytes(gamedir + "SCENAR\CHAPI020.CON", AtlantisItalian.CHAPI020_BIS)
            File.WriteAllBytes(gamedir + "SCENAR\CHAPI031.CON", AtlantisItalian.CHAPI031_BIS)
        Else
            File.WriteAllBytes(gamedir + "SCENAR\CHAPI020.CON", AtlantisItalian.CHAPI020)
            File.WriteAllBytes(gamedir + "SCENAR\CHAPI031.CON", AtlantisItalian.CHAPI031)
        End If


        ' 40% follows the Played choice. The next block reads MuriaMusic, which is read again
        ' further down.
        ProgressText.Text = "Updating... 40%"

        ' In visit mode this checkbox also selects which versions of 081 and 083 are written.
        If MuriaMusic.Checked Then
            ' MuriaMusic.Checked is read here and again inside the visit-mode block. With both
            ' options checked, the _BIS versions of 070, 071, 081 and 083 are written. With
            ' MuriaMusic checked and visit mode off, only 070 and 071 change.
            File.WriteAllBytes(gamedir + "SCENAR\CHAPI070.CON", AtlantisItalian.CHAPI070_BIS)
            File.WriteAllBytes(gamedir + "SCENAR\CHAPI071.CON", AtlantisItalian.CHAPI071_BIS)
            ' CINE147 gets the same data in both branches, so only the two scenario files depend
            ' on this option.
            File.WriteAllBytes(gamedir + "WAV\CINE147.APC", Muria.CINE147)
        Else
            File.WriteAllBytes(gamedir + "SCENAR\CHAPI070.CON", AtlantisItalian.CHAPI070)
            File.WriteAllBytes(gamedir + "SCENAR\CHAPI071.CON", AtlantisItalian.CHAPI071)
            ' CINE147 comes from the Muria holder, not AtlantisItalian, and lands in the WAV
            ' folder, which must exist alongside SCENAR.
            File.WriteAllBytes(gamedir + "WAV\CINE147.APC", Muria.CINE147)
        End If

        ' These two writes from AtlantisFix sit outside every option branch, so they happen on
        ' each run. IMAGES is another subfolder that has to be present.
        File.WriteAllBytes(gamedir + "WAV\CINEM173.APC", AtlantisFix.CINEM173)
        File.WriteAllBytes(gamedir + "IMAGES\PREINTRO.TGA", AtlantisFix.PREINTRO)

        ' 70% is the last value this method sets. Nothing here moves the text higher, even after
        ' the remaining writes finish.
        ProgressText.Text = "Updating... 70%"

        ' Visit mode decides a matched set of files: INTER.WAM, the _BIS version of 080, scenarios
        ' 081 to 091, and the _BIS epilogue and credits.
        If VisitMode.Checked Then
            ' File.Delete does not throw when the file is absent. The write that follows would
            ' overwrite the file anyway.
            File.Delete(gamedir + "WAM\INTER.WAM")
            ' The WAM folder is used only in visit mode, so it needs to exist only when this
            ' option is checked. INTER and the CHAPI081 to CHAPI091 values below are named without
            ' the AtlantisItalian prefix used elsewhere.
            File.WriteAllBytes(gamedir + "WAM\INTER.WAM", INTER)
            ' In visit mode 080 takes its _BIS version, which completes the rule that each of 001
            ' to 080 is written once per run.
            File.WriteAllBytes(gamedir + "SCENAR\CHAPI080.CON", AtlantisItalian.CHAPI080_BIS)
            If MuriaMusic.Checked Then
                File.WriteAllBytes(gamedir + "SCENAR\CHAPI081.CON", CHAPI081_BIS)
                File.WriteAllBytes(gamedir + "SCENAR\CHAPI083.CON", CHAPI083_BIS)
            Else
                File.WriteAllBytes(gamedir + "SCENAR\CHAPI081.CON", CHAPI081)
                File.WriteAllBytes(gamedir + "SCENAR\CHAPI083.CON", CHAPI083)
            End If
            ' Files 081 to 091 are written only in this branch. Without visit mode, any copies
            ' already in the folder stay as they are.
            File.WriteAllBytes(gamedir + "SCENAR\CHAPI082.CON", CHAPI082)
            ' Apart from 081 and 083, the chapters 082 and 084 to 091 have a single version each.
            ' They are written the same way whatever MuriaMusic says.
            File.WriteAllBytes(gamedir + "SCENAR\CHAPI084.CON", CHAPI084)
            File.WriteAllBytes(gamedir + "SCENAR\CHAPI085.CON", CHAPI085)
            File.WriteAllBytes(gamedir + "SCENAR\CHAPI086.CON", CHAPI086)
            File.WriteAllBytes(gamedir + "SCENAR\CHAPI087.CON", CHAPI087)
            File.WriteAllBytes(gamedir + "SCENAR\CHAPI088.CON", CHAPI088)
            File.WriteAllBytes(gamedir + "SCENAR\CHAPI089.CON", CHAPI089)
            File.WriteAllBytes(gamedir + "SCENAR\CHAPI090.CON", CHAPI090)
            File.WriteAllBytes(gamedir + "SCENAR\CHAPI091.CON", CHAPI091)
            ' The epilogue and credits texts are paired with the scenario set, so the plain and
            ' visit versions must not be mixed.
            File.WriteAllBytes(gamedir + "SPRLIST\EPI.TXT", AtlantisItalian.EPI_BIS)
            File.WriteAllBytes(gamedir + "SPRLIST\CREDITS.TXT", AtlantisItalian.CREDITS_BIS)
        Else
            ' Without visit mode, 080 and the two texts get their plain versions, and
            ' WAM\INTER.WAM is left alone. An INTER.WAM written by an earlier visit-mode run
            ' therefore stays in the folder.
            File.WriteAllBytes(gamedir + "SCENAR\CHAPI080.CON", AtlantisItalian.CHAPI080)
            File.WriteAllBytes(gamedir + "SPRLIST\EPI.TXT", AtlantisItalian.EPI)
            File.WriteAllBytes(gamedir + "SPRLIST\CREDITS.TXT", AtlantisItalian.CREDITS)
        End If

        ' Written last and regardless of the options chosen.
        File.WriteAllBytes(gamedir + "SPRLIST\SELEMENU.TXT", AtlantisItalian.SELEMENU)
    End Sub
End Class
