Imports System.Runtime.InteropServices
Imports System.Security.AccessControl


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Atlantis
    Inherits System.Windows.Forms.Form

    'Game files we need to change

    Public CHAPI081 As Byte()
    Public CHAPI082 As Byte()
    Public CHAPI083 As Byte()
    Public CHAPI084 As Byte()
    Public CHAPI085 As Byte()
    Public CHAPI086 As Byte()
    Public CHAPI087 As Byte()
    Public CHAPI088 As Byte()
    Public CHAPI089 As Byte()
    Public CHAPI090 As Byte()
    Public CHAPI091 As Byte()
    Public CHAPI081_BIS As Byte()
    Public CHAPI083_BIS As Byte()

    ''' <summary>
    ''' Unlike the Public CHAPI arrays, these two can only be reached from inside Atlantis.
    ''' </summary>
    Private SPWATL3 As Byte()
    Private INTER As Byte()

    Private disclamerStr As String

    ''' <summary>
    ''' Dim at class level is Private here, so check and gamedir are only visible inside Atlantis.
    ''' Until assigned, check is False and gamedir is Nothing.
    ''' </summary>
    Dim check As Boolean
    Dim gamedir As String

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With WithEvents, Handles clauses attach to whatever control the field holds, so assigning a
    ''' new control moves those handlers to it.
    ''' </summary>
    Friend WithEvents startAtlantis As Button
    Friend WithEvents Install As Button
    Friend WithEvents Change As Button
    Friend WithEvents gamedirAtl As Label
    Friend WithEvents Disclamer As Button
    Friend WithEvents Played0 As RadioButton
    Friend WithEvents Played1 As RadioButton
    Friend WithEvents MuriaMusic As CheckBox
    Friend WithEvents credits1 As Label
    Friend WithEvents credits3 As Label
    Friend WithEvents credits2 As Label
    Friend WithEvents ProgressText As Label
    Friend WithEvents VisitMode As CheckBox
    Friend WithEvents UpdaterVersion As Label
    Friend WithEvents GogInfo As Label

    Friend GameFolderDialog As New FolderBrowserDialog()

    Public Sub New()
        InitializeComponent()
        ' InitializeComponent runs first so that every control already exists before the form is
        ' handed to FillFields below.
        disclamerStr = "This is an unofficial update, neither made nor supported by the game's publishers." & vbCrLf &
            "It overwrites the game's files with no backup: use it at your own risk."
        My.Resources.FillFields(Me)
    End Sub

    ''' <summary>
    ''' This handler serves both the Change button and a click on the path label. Cancelling the
    ''' dialog leaves gamedir, check and the label as they were.
    ''' </summary>
    Private Sub Change_Click(sender As Object, e As EventArgs) Handles Change.Click, gamedirAtl.Click
        If GameFolderDialog.ShowDialog() = DialogResult.OK Then
            gamedir = GameFolderDialog.SelectedPath
            ' The trailing backslash lets file names be appended directly. For example,
            ' "C:\Games\Atlantis" becomes "C:\Games\Atlantis\", so the test below looks for
            ' "C:\Games\Atlantis\MAIN.EXE".
            If Not gamedir.EndsWith("\") Then gamedir &= "\"
            gamedirAtl.Text = gamedir
            ' The check is re-run on every pick. A folder without MAIN.EXE sets check to False,
            ' which blocks installing and deleting saves, even though the label still shows the
            ' new path.
            check = IO.File.Exists(gamedir & "MAIN.EXE")
            If check = False Then MsgBox("This is not the game's folder: it holds no MAIN.EXE.", MsgBoxStyle.Exclamation)
        End If
    End Sub

    Private Sub Disclamer_Click(sender As Object, e As EventArgs) Handles Disclamer.Click
        MsgBox(disclamerStr, MsgBoxStyle.Information, "Disclaimer")
    End Sub

    ''' <summary>
    ''' Only files directly inside SAVE are deleted; subfolders are left alone. If SAVE does not
    ''' exist, the message reports 0.
    ''' </summary>
    Private Sub DeleteSaves_Click(sender As Object, e As EventArgs) Handles DeleteSaves.Click
        If check = False Then
            MsgBox("Please select the game's folder first.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Dim deleted As Integer = 0
        If IO.Directory.Exists(gamedir & "SAVE") Then
            For Each saveFile In IO.Directory.GetFiles(gamedir & "SAVE")
                IO.File.Delete(saveFile)
                deleted += 1
            Next
        End If
        MsgBox(deleted & " save file(s) deleted.", MsgBoxStyle.Information)
    End Sub

    Private Sub Install_Click(sender As Object, e As EventArgs) Handles Install.Click
        If check = False Then
            MsgBox("Please select the game's folder first.", MsgBoxStyle.Exclamation)
            Exit Sub
        End If
        Try
            ' Indexes 1 to 7 pick a language. Index 0, -1 (nothing selected) or any other value
            ' falls through to English.
            Select Case LanguageSelected.SelectedIndex
                Case 1 : French_Installation()
                Case 2 : Deutsch_Installation()
                Case 3 : Spanish_Installation()
                Case 4 : Italian_Installation()
                Case 5 : Dutch_Installation()
                Case 6 : Swedish_Installation()
                Case 7 : Polish_Installation()
                Case Else : English_Installation()
            End Select
            'Files shared by every language
            IO.File.WriteAllBytes(gamedir & "ATLANTIS.EXE", AtlantisLauncher.ATLANTIS_EXE)
            IO.File.WriteAllBytes(gamedir & "DDRAW.DLL", AtlantisFix.DDRAW)
            IO.File.WriteAllBytes(gamedir & "CRYO.CFG", AtlantisFix.CRYO_CFG)
            IO.Directory.CreateDirectory(gamedir & "DxWnd")
            ' Each public field of DxWnd becomes a file in the DxWnd folder. Its value is read
            ' with GetValue(Nothing), so these must be Shared fields holding bytes.
            For Each field In GetType(DxWnd).GetFields()
                ' The last underscore in the field name becomes the extension dot, so a field
                ' named "dxwnd_ini" is written as "dxwnd.ini". A name with no underscore gives -1
                ' here, and Remove then throws, which the Catch reports.
                Dim dot = field.Name.LastIndexOf("_"c)
                IO.File.WriteAllBytes(gamedir & "DxWnd\" & field.Name.Remove(dot, 1).Insert(dot, "."), field.GetValue(Nothing))
            Next
            Launcher_LanguageWriter()
            ProgressText.Text = "Updating... 100%"
            ' Launching is enabled only after every write above has succeeded.
            startAtlantis.Enabled = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub

    Private Sub startAtlantis_Click(sender As Object, e As EventArgs) Handles startAtlantis.Click
        Try
            ' The working directory comes from the dialog's SelectedPath. It lacks the backslash
            ' added to gamedir but names the same folder. A missing ATLANTIS.EXE surfaces as an
            ' exception message.
            Diagnostics.Process.Start(New Diagnostics.ProcessStartInfo(gamedir & "ATLANTIS.EXE") With {.WorkingDirectory = GameFolderDialog.SelectedPath})
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical)
        End Try
    End Sub
End Class
