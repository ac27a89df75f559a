''' <summary>
''' Drives the form through the Game helper to check choosing the game folder, the refusals of
''' Install and DeleteSaves before a valid folder is chosen, the disclaimer, deleting saves, and
''' starting the launcher. Each test works on its own fresh copy of the game folder. Each Click
''' returns the texts of the message boxes it answered, so Single and Empty assert exactly how many
''' messages appeared.
''' </summary>
Public Class FolderTests

    ''' <summary>
    ''' Text expected in the refusal shown by Install and DeleteSaves while no valid game folder is
    ''' chosen.
    ''' </summary>
    Private Const ChooseFirst = "select the game's folder first"

    <Fact>
    Public Sub ChoosingTheGameFolderShowsItEndingInABackslash()
        Using game As New Game()
            ' A valid choice shows no message box at all.
            Assert.Empty(game.ChooseFolder())
            Assert.Equal(game.Folder & "\", game.Form.gamedirAtl.Text)
            ' SAVE has no MAIN.EXE, so choosing it must be rejected. The box still shows the
            ' chosen path with the trailing backslash added.
            game.Form.GameFolderDialog.SelectedPath = Path.Combine(game.Folder, "SAVE")
            ' Clicking the path box itself opens the same folder dialog as the Change button, as
            ' the message for the SAVE choice shows.
            Assert.Contains("not the game's folder", game.Click(game.Form.gamedirAtl).Single())
            Assert.Equal(Path.Combine(game.Folder, "SAVE") & "\", game.Form.gamedirAtl.Text)
        End Using
    End Sub

    <Fact>
    Public Sub AFolderWithoutMainExeIsNotTheGamesAndIsNotUpdated()
        Using game As New Game()
            File.Delete(Path.Combine(game.Folder, "MAIN.EXE"))
            Assert.Contains("not the game's folder", game.ChooseFolder().Single())
            ' The rejected folder counts as no choice, so Install refuses. MAIN.EXE staying absent
            ' afterwards shows that nothing was written.
            Assert.Contains(ChooseFirst, game.Click(game.Form.Install).Single())
            Assert.False(File.Exists(Path.Combine(game.Folder, "MAIN.EXE")))
        End Using
    End Sub

    <Fact>
    Public Sub WithNoFolderChosenDeleteSavesAndUpdateRefuse()
        Using game As New Game()
            Assert.Contains(ChooseFirst, game.Click(game.Form.DeleteSaves).Single())
            Assert.Contains(ChooseFirst, game.Click(game.Form.Install).Single())
            ' The copied folder starts with two save files, and both must survive the refused
            ' delete.
            Assert.Equal(2, Directory.GetFiles(Path.Combine(game.Folder, "SAVE")).Length)
            ' Start stays disabled until an update succeeds.
            Assert.False(game.Form.startAtlantis.Enabled)
        End Using
    End Sub

    <Fact>
    Public Sub TheDisclaimerIsShown()
        Using game As New Game()
            Dim text = game.Click(game.Form.Disclamer).Single()
            Assert.Contains("unofficial update", text)
            Assert.Contains("no backup", text)
            Assert.Contains("own risk", text)
        End Using
    End Sub

    <Fact>
    Public Sub DeleteSavesDeletesEverySaveAndNothingElse()
        Using game As New Game()
            game.ChooseFolder()
            ' Counts every file in the copy except the two saves. The count after deleting then
            ' proves that only saves were removed.
            Dim others = Directory.GetFiles(game.Folder, "*", SearchOption.AllDirectories).Length - 2
            Assert.Contains("2 save file(s) deleted", game.Click(game.Form.DeleteSaves).Single())
            Assert.Empty(Directory.GetFiles(Path.Combine(game.Folder, "SAVE")))
            Assert.Equal(others, Directory.GetFiles(game.Folder, "*", SearchOption.AllDirectories).Length)
        End Using
    End Sub

    <Fact>
    Public Sub AGameFolderWithNoSaveFolderHasNoSavesToDelete()
        Using game As New Game()
            ' With SAVE removed entirely, DeleteSaves must report a zero count rather than fail.
            Directory.Delete(Path.Combine(game.Folder, "SAVE"), True)
            game.ChooseFolder()
            Assert.Contains("0 save file(s) deleted", game.Click(game.Form.DeleteSaves).Single())
        End Using
    End Sub

    <Fact>
    Public Sub StartRunsTheLauncherInTheGameFolder()
        Using game As New Game()
            game.ChooseFolder()
            Assert.Empty(game.Click(game.Form.Install))
            ' The update's launcher is a blank placeholder: its start fails, and the message says so.
            Assert.Single(game.Click(game.Form.startAtlantis))
            Dim launcher = Path.Combine(game.Folder, "ATLANTIS.EXE")
            ' Replaces the launcher with a shell script that records its working directory. Making
            ' it executable with chmod means this step needs sh and chmod on the machine.
            File.WriteAllText(launcher, "#!/bin/sh" & vbLf & "pwd > started.txt" & vbLf)
            Diagnostics.Process.Start("chmod", "+x " & launcher).WaitForExit()
            Assert.Empty(game.Click(game.Form.startAtlantis))
            Dim started = Path.Combine(game.Folder, "started.txt")
            ' The script runs as a separate process, so the loop waits up to about 10 seconds (100
            ' tries of 100 ms) for the file to have content.
            For tries = 1 To 100
                If File.Exists(started) AndAlso New FileInfo(started).Length > 0 Then Exit For
                Threading.Thread.Sleep(100)
            Next
            ' The recorded directory must equal the game folder, which proves the launcher starts
            ' there.
            Assert.Equal(game.Folder, File.ReadAllText(started).Trim())
        End Using
    End Sub
End Class
