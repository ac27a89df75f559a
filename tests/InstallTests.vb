Imports Microsoft.Win32

Public Class InstallTests

    ''' <summary>
    ''' Registry value path under the current user where the update writes the launcher's texts in
    ''' the chosen language.
    ''' </summary>
    Private Const LanguageKey = "HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language"
    ''' <summary>
    ''' The order matches the LanguageSelected indexes 0 to 7. After GiveOwnBytes, a written file's
    ''' text names the module it came from, such as AtlantisFrench.CHAPI001.
    ''' </summary>
    Private Shared ReadOnly Languages As String() = {"AtlantisEnglish", "AtlantisFrench", "AtlantisDeutsch",
        "AtlantisSpanish", "AtlantisItalian", "AtlantisDutch", "AtlantisSwedish", "AtlantisPolish"}

    ''' <summary>Updates a new copy of the game folder in each language, with the fields' own bytes, after prepare; then checks it.</summary>
    Private Shared Sub UpdateEachLanguage(prepare As Action(Of Game), check As Action(Of Game, String))
        ' Indexes 0 to 7 cover all eight entries of Languages, each on a fresh copy of the folder.
        For index = 0 To 7
            Using game As New Game()
                ' This must run before Install so that every written file holds its field's own
                ' name instead of real data.
                game.GiveOwnBytes()
                game.ChooseFolder()
                game.Form.LanguageSelected.SelectedIndex = index
                prepare(game)
                ' prepare runs after the language is picked, so it can change options and files
                ' first. Install must then finish without any message box.
                Assert.Empty(game.Click(game.Form.Install))
                check(game, Languages(index))
            End Using
        Next
    End Sub

    <Fact>
    Public Sub TheUpdateRunsFromTheProgramsStart()
        ' Deletes the key first so the values read below can only come from this update. Passing
        ' False means a missing key is not an error.
        Registry.CurrentUser.DeleteSubKeyTree("Software\Cryo\Atlantis\Language", False)
        Using game As New Game()
            ' This test skips GiveOwnBytes, so the real embedded data is written.
            Assert.Empty(game.ChooseFolder())
            game.Form.LanguageSelected.SelectedIndex = 2
            game.Form.Played1.Checked = True
            game.Form.MuriaMusic.Checked = True
            game.Form.VisitMode.Checked = True
            Assert.Empty(game.Click(game.Form.Install))
            For Each name In {"MAIN.EXE", "ATLANTIS.EXE", "DDRAW.DLL", "CRYO.CFG", "WAV\CINE147.APC", "WAV\CINEM173.APC",
                              "IMAGES\PREINTRO.TGA", "SPRLIST\EPI.TXT", "SPRLIST\CREDITS.TXT", "SPRLIST\SELEMENU.TXT"}
                Assert.True(File.Exists(Path.Combine(game.Folder, name)), name)
            Next
            ' Expects 91 CHAPI0*.CON files in SCENAR once the update has run with VisitMode on.
            Assert.Equal(91, Directory.GetFiles(Path.Combine(game.Folder, "SCENAR"), "CHAPI0*.CON").Length)
            Assert.Equal(23, Directory.GetFiles(Path.Combine(game.Folder, "DxWnd")).Length)
            ' Index 2 is AtlantisDeutsch, so the registry must hold the German texts.
            Assert.Equal("Starte das Spiel", Registry.GetValue(LanguageKey, "Start", Nothing))
            Assert.Equal("Vollbildschirm", Registry.GetValue(LanguageKey, "FullScreen", Nothing))
            Assert.Equal("Updating... 100%", game.Form.ProgressText.Text)
            Assert.True(game.Form.startAtlantis.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub EachEntryWritesItsOwnLanguageAndTheSharedFiles()
        ' Expected Start texts, in the same order as Languages.
        Dim starts = {"Start the game", "Démarrer le jeu", "Starte das Spiel", "Comenzar el juego", "Inizia il gioco",
                      "Start het spel", "Starta spelet", "Rozpocznij grę"}
        ' Index -1 leaves the list with no selection. Its expected results are those of index 0,
        ' so no choice falls back to AtlantisEnglish.
        For index = -1 To 7
            Using game As New Game()
                game.GiveOwnBytes()
                game.ChooseFolder()
                game.Form.LanguageSelected.SelectedIndex = index
                Assert.Empty(game.Click(game.Form.Install))
                ' Math.Max maps -1 to 0. For example, index -1 expects
                ' AtlantisEnglish.ATLANTIS_EXE in MAIN.EXE.
                Dim language = Languages(Math.Max(index, 0))
                Assert.Equal(language & ".ATLANTIS_EXE", game.Text("MAIN.EXE"))
                For chapter = 1 To 79
                    ' Chapters 20, 31, 70 and 71 depend on the Played and MuriaMusic options, so
                    ' the tests below check them instead.
                    If {20, 31, 70, 71}.Contains(chapter) Then Continue For
                    Assert.Equal($"{language}.CHAPI{chapter:000}", game.Text($"SCENAR\CHAPI{chapter:000}.CON"))
                Next
                Assert.Equal(language & ".SELEMENU", game.Text("SPRLIST\SELEMENU.TXT"))
                Assert.Equal(starts(Math.Max(index, 0)), Registry.GetValue(LanguageKey, "Start", Nothing))
                ' WindowedFull is checked only for English and for no selection.
                If index <= 0 Then Assert.Equal("Windowed Full Screen", Registry.GetValue(LanguageKey, "WindowedFull", Nothing))
                ' The shared files come from the launcher, fix and DxWnd modules whatever the
                ' language.
                Assert.Equal("AtlantisLauncher.ATLANTIS_EXE", game.Text("ATLANTIS.EXE"))
                Assert.Equal("AtlantisFix.DDRAW", game.Text("DDRAW.DLL"))
                Assert.Equal("AtlantisFix.CRYO_CFG", game.Text("CRYO.CFG"))
                Assert.Equal("AtlantisFix.CINEM173", game.Text("WAV\CINEM173.APC"))
                Assert.Equal("AtlantisFix.PREINTRO", game.Text("IMAGES\PREINTRO.TGA"))
                Assert.Equal("DxWnd.dxwnd_exe", game.Text("DxWnd\dxwnd.exe"))
                Assert.Equal("DxWnd.SDL2_DLL", game.Text("DxWnd\SDL2.DLL"))
                Assert.Equal("DxWnd.dxwnd_traceall_dll", game.Text("DxWnd\dxwnd_traceall.dll"))
                Assert.Equal("DxWnd.tweaks_ini", game.Text("DxWnd\tweaks.ini"))
            End Using
        Next
    End Sub

    <Fact>
    Public Sub OnlyPlayed1WritesTheSecondVisitChapters()
        ' neither leaves both boxes unchecked. Only Played1 selects the _BIS variants of chapters
        ' 20 and 31.
        For Each played In {"Played0", "Played1", "neither"}
            UpdateEachLanguage(
                Sub(game)
                    game.Form.Played0.Checked = (played = "Played0")
                    game.Form.Played1.Checked = (played = "Played1")
                End Sub,
                Sub(game, language)
                    Dim suffix = If(played = "Played1", "_BIS", "")
                    Assert.Equal(language & ".CHAPI020" & suffix, game.Text("SCENAR\CHAPI020.CON"))
                    Assert.Equal(language & ".CHAPI031" & suffix, game.Text("SCENAR\CHAPI031.CON"))
                End Sub)
        Next
    End Sub

    <Fact>
    Public Sub MuriaMusicChoosesChapters070071081And083()
        For Each muria In {True, False}
            UpdateEachLanguage(
                Sub(game)
                    game.Form.MuriaMusic.Checked = muria
                    ' VisitMode is turned on because chapters 081 and 083 are written only then.
                    game.Form.VisitMode.Checked = True
                End Sub,
                Sub(game, language)
                    Dim suffix = If(muria, "_BIS", "")
                    Assert.Equal(language & ".CHAPI070" & suffix, game.Text("SCENAR\CHAPI070.CON"))
                    Assert.Equal(language & ".CHAPI071" & suffix, game.Text("SCENAR\CHAPI071.CON"))
                    ' Chapters 081 and 083 come from the form's own fields, so their text starts
                    ' with Atlantis rather than a language module.
                    Assert.Equal("Atlantis.CHAPI081" & suffix, game.Text("SCENAR\CHAPI081.CON"))
                    Assert.Equal("Atlantis.CHAPI083" & suffix, game.Text("SCENAR\CHAPI083.CON"))
                    ' CINE147 comes from Muria whether the box is checked or not.
                    Assert.Equal("Muria.CINE147", game.Text("WAV\CINE147.APC"))
                End Sub)
        Next
    End Sub

    <Fact>
    Public Sub VisitModeWritesTheExtendedEndingAndOffLeavesItAlone()
        For Each visit In {True, False}
            UpdateEachLanguage(
                Sub(game)
                    game.Form.VisitMode.Checked = visit
                    ' Chapters 81 to 91 and INTER.WAM are pre-filled with old, so the check can
                    ' show that visit off leaves them untouched.
                    For chapter = 81 To 91
                        File.WriteAllText(Path.Combine(game.Folder, $"SCENAR\CHAPI{chapter:000}.CON"), "old")
                    Next
                    File.WriteAllText(Path.Combine(game.Folder, "WAM\INTER.WAM"), "old")
                End Sub,
                Sub(game, language)
                    Dim suffix = If(visit, "_BIS", "")
                    Assert.Equal(language & ".CHAPI080" & suffix, game.Text("SCENAR\CHAPI080.CON"))
                    Assert.Equal(language & ".EPI" & suffix, game.Text("SPRLIST\EPI.TXT"))
                    Assert.Equal(language & ".CREDITS" & suffix, game.Text("SPRLIST\CREDITS.TXT"))
                    For chapter = 81 To 91
                        Assert.Equal(If(visit, $"Atlantis.CHAPI{chapter:000}", "old"), game.Text($"SCENAR\CHAPI{chapter:000}.CON"))
                    Next
                    Assert.Equal(If(visit, "Atlantis.INTER", "old"), game.Text("WAM\INTER.WAM"))
                End Sub)
        Next
    End Sub

    <Fact>
    Public Sub AMissingSubfolderStopsTheUpdateAndTheProgramGoesOn()
        ' Repeats the test for each of the five subfolders, each on a fresh copy.
        For Each subfolder In {"SCENAR", "WAV", "IMAGES", "WAM", "SPRLIST"}
            Using game As New Game()
                game.ChooseFolder()
                game.Form.VisitMode.Checked = True
                Directory.Delete(Path.Combine(game.Folder, subfolder), True)
                ' The single message must name the missing subfolder, and start stays disabled.
                Assert.Contains(subfolder, game.Click(game.Form.Install).Single())
                Assert.False(game.Form.startAtlantis.Enabled)
                ' Recreating the folder empty is enough for a second Install to succeed, so the
                ' form recovers without being restarted.
                Directory.CreateDirectory(Path.Combine(game.Folder, subfolder))
                Assert.Empty(game.Click(game.Form.Install))
                Assert.True(game.Form.startAtlantis.Enabled)
            End Using
        Next
    End Sub
End Class
