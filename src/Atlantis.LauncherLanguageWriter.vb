Imports Microsoft.Win32
Imports System.Threading

Partial Public Class Atlantis
    Inherits System.Windows.Forms.Form

#Region "Language"
    ''' <summary>
    ''' Writes seventeen menu labels under one key in HKEY_CURRENT_USER.
    ''' LanguageSelected.SelectedIndex picks the text: 0 English, 1 French, 2 German, 3 Spanish, 4
    ''' Italian, 5 Dutch, 6 Swedish and 7 Polish. Any other index, including -1 when nothing is
    ''' selected, goes to the English fallback at the end. Registry.SetValue creates the key if it
    ''' does not exist yet, so a first run needs no setup. Nothing is returned, so the result is
    ''' whatever values the chosen branch leaves in the registry.
    ''' </summary>
    Private Sub Launcher_LanguageWriter()
        'If the selected menu language is english
        If LanguageSelected.SelectedIndex = 0 Then
            ' The second argument is the name the menu looks each label up by. It must be spelled
            ' the same in every branch and match what the menu reads, and only the third argument
            ' is meant to change between languages. A misspelled name does not fail here. It
            ' silently creates an extra value and leaves the real one untouched. Passing a String
            ' stores each value as a registry string, REG_SZ.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "ControlFPS", "Control FPS")
            ' Every branch writes the same seventeen names in the same alphabetical order, from
            ' ControlFPS to WindowedFull. That lets a branch be checked against its neighbours
            ' line by line. A branch that skipped a name would leave that label in whichever
            ' language was written last.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Custom", "Custom")
            ' The first argument, the key path, must be spelled the same in every call. A call
            ' with a different path would put its value under a separate key, apart from the other
            ' sixteen labels.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Default", "Default")
            ' Exceptions from SetValue, such as a refused write, are not caught in this method.
            ' They stop the branch at that call and pass to whoever called
            ' Launcher_LanguageWriter. Values written before the failing call keep their new text.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Display", "Display")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Fixed", "Fixed")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "FullScreen", "Full Screen")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Height", "Height")
            ' Only existing names are overwritten. Nothing here deletes a value, so any other
            ' value already stored under this key stays as it was.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Reset", "Reset")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Resolution", "Resolution")
            ' The value name and the stored text need not match. Here the name Return holds "Back
            ' to main menu", and a lookup must use the name Return, not the English wording.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Return", "Back to main menu")
            ' Label lengths differ widely between languages. "Save changes" is 12 characters,
            ' while the French value for the same name, "Enregistrer les modifications", is 29.
            ' Any layout that shows these labels has to allow for the longer texts.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Save", "Save changes")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Settings", "Settings")
            ' Worked case: with SelectedIndex 0 this stores "Start the game" under Start. With
            ' SelectedIndex 6, the Swedish branch writes "Starta spelet" to the same name instead.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Start", "Start the game")
            ' Title is not a word-for-word translation of the English text. Each branch carries
            ' its own subtitle, so a new language needs its own Title wording rather than a
            ' translation of "The Lost Tales".
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Title", "The Lost Tales")
            ' Width and Height are stored as separate labels, so each one is translated on its own
            ' in every branch.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Width", "Width")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Windowed", "Windowed")
            ' This is the last write of the English branch. Only after it does the key hold a
            ' complete English set.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "WindowedFull", "Windowed Full Screen")
        ElseIf LanguageSelected.SelectedIndex = 1 Then
            'French version, the menu being installed in french
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "ControlFPS", "Réglage des FPS")
            ' Accented letters such as é, ü, ñ, å and ł are passed through as Unicode text. This
            ' file must stay saved in an encoding that keeps them, or the menu will show
            ' replacement characters instead of these labels.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Custom", "Personnalisé")
            ' SelectedIndex 1 leads here. From this call on, each name receives its French text in
            ' the same order as the English branch.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Default", "Par défaut")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Display", "Affichage")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Fixed", "Fixe")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "FullScreen", "Plein écran")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Height", "Hauteur")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Reset", "Remise à zéro")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Resolution", "Résolution")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Return", "Retour au menu principal")
            ' This is the 29-character French text for Save, compared with 12 characters in
            ' English.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Save", "Enregistrer les modifications")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Settings", "Paramètres")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Start", "Démarrer le jeu")
            ' The apostrophe sits inside a double-quoted string literal, so Visual Basic does not
            ' read it as the start of a comment. Outside the quotes it would cut the line short.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Title", "Secret d'un monde oublié")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Width", "Largeur")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Windowed", "Fenêtré")
            ' This is the last French write. The French set is complete once it returns.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "WindowedFull", "Pleine fenêtre")
        ElseIf LanguageSelected.SelectedIndex = 2 Then
            'German version, the game being installed in german
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "ControlFPS", "FPS Einstellen")
            ' Each value is written as its own call, so a reader of the registry may briefly see
            ' some labels in the new language and others still in the old one while this branch
            ' runs.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Custom", "Brauch")
            ' German values, for SelectedIndex 2, follow the same seventeen names.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Default", "Voreinstellung")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Display", "Anzeige")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Fixed", "Fest")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "FullScreen", "Vollbildschirm")
            ' Worked case: with SelectedIndex 2 the name Height receives "Höhe", replacing
            ' whatever text an earlier run left there.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Height", "Höhe")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Reset", "Zurücksetzen")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Resolution", "Auflösung")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Return", "Zurück zum Hauptmenü")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Save", "Änderungen Speichern")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Settings", "Einstellungen")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Start", "Starte das Spiel")
            ' This is the German value for Title, written under the same name as the other
            ' branches' subtitles.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Title", "Das Sagenhafte Abenteuer")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Width", "Breite")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Windowed", "Fenster")
            ' This is the last German write.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "WindowedFull", "Volles Fenster")
        ElseIf LanguageSelected.SelectedIndex = 3 Then
            'Spanish version, the game being installed in spanish
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "ControlFPS", "Establecer FPS")
            ' SelectedIndex 3 leads here, to the Spanish set of the same seventeen names.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Custom", "Personalizado")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Default", "Defecto")
            ' "Monitor" is also the Italian value for Display. Each branch holds its own copy of
            ' the literal, so editing one does not change the other.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Display", "Monitor")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Fixed", "Fijo")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "FullScreen", "Pantalla Completa")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Height", "Altura")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Reset", "Reiniciar")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Resolution", "Resolución")
            ' This is the Spanish text for Return. The name stays Return, as in every branch.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Return", "Volver al menú principal")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Save", "Guardar modificaciones")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Settings", "Ajustes")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Start", "Comenzar el juego")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Title", "Los Cuentos Perdidos")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Width", "Anchura")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Windowed", "Ventana")
            ' This is the last Spanish write.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "WindowedFull", "Ventana Completa")
        ElseIf LanguageSelected.SelectedIndex = 4 Then
            'Italian version, the game being installed in italian
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "ControlFPS", "Imposta FPS")
            ' SelectedIndex 4 leads here, to the Italian set.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Custom", "Costume")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Default", "Predefinito")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Display", "Monitor")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Fixed", "Fisso")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "FullScreen", "A Schermo Intero")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Height", "Altezza")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Reset", "Reiniciar")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Resolution", "Risoluzione")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Return", "Indietro al menù principale")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Save", "Salva le modifiche")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Settings", "Impostazioni")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Start", "Inizia il gioco")
            ' As in the French Title, the apostrophe is inside the string and is stored as part of
            ' the label.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Title", "Segreti d'un mondo perduto")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Width", "Larghezza")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Windowed", "Finestra")
            ' This is the last Italian write.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "WindowedFull", "Pieno Finestra")
        ElseIf LanguageSelected.SelectedIndex = 5 Then
            '<Nederlands>
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "ControlFPS", "Wijzig FPS")
            ' SelectedIndex 5 leads here. The Dutch set sits between its own marker comments, so
            ' it can be found as one block.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Custom", "Aangepast")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Default", "Standaard")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Display", "Weergave")
            ' A value may be a phrase rather than a single word. The registry stores it exactly as
            ' given, spaces included.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Fixed", "Vaste Resolutie")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "FullScreen", "Volledig scherm")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Height", "Hoogte")
            ' Some values match the English text. They are still written, so switching from German
            ' replaces "Zurücksetzen" with "Reset" instead of leaving the German word.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Reset", "Reset")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Resolution", "Resolutie")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Return", "Terug naar Hoofdmenu")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Save", "Opslaan")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Settings", "Instellingen")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Start", "Start het spel")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Title", "De Verloren Legende")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Width", "Breedte")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Windowed", "Kader")
            ' This is the last Dutch write.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "WindowedFull", "Volledig scherm in kader")
            '</Nederlands>
        ElseIf LanguageSelected.SelectedIndex = 6 Then
            '<Svenska>
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "ControlFPS", "Ändra FPS")
            ' SelectedIndex 6 leads here, to the Swedish set.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Custom", "Eget")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Default", "Standard")
            ' Several Swedish values repeat the English text, such as Display here and FullScreen,
            ' Windowed and WindowedFull below. Each is still written, so a switch from French
            ' replaces "Affichage" with "Display".
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Display", "Display")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Fixed", "Fixat")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "FullScreen", "Full Screen")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Height", "Höjd")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Reset", "Återställ")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Resolution", "Upplösning")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Return", "Tillbaka till huvudmenyn")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Save", "Spara ändringar")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Settings", "Inställningar")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Start", "Starta spelet")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Title", "Det Försvunna Riket")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Width", "Bredd")
            ' Worked case: switching from index 1 to index 6 turns Windowed from "Fenêtré" into
            ' "Windowed".
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Windowed", "Windowed")
            ' This is the last Swedish write.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "WindowedFull", "Windowed Full Screen")
            '</Svenska>
        ElseIf LanguageSelected.SelectedIndex = 7 Then
            '<Polski>
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "ControlFPS", "Ustawienia FPS")
            ' SelectedIndex 7 leads here, to the Polish set.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Custom", "Niestandardowa")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Default", "Domyślne")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Display", "Ustawienia ekranu")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Fixed", "Ustalona")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "FullScreen", "Pełny ekran")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Height", "Wysokość")
            ' As in the Dutch branch, Reset keeps the English word but is written anyway, so a
            ' previous language's text is replaced.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Reset", "Reset")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Resolution", "Rozdzielczość")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Return", "Powrót do menu głównego")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Save", "Zapisz zmiany")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Settings", "Ustawienia")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Start", "Rozpocznij grę")
            ' This is the Polish value for Title.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Title", "Zapomniane opowieści")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Width", "Szerokość")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Windowed", "W oknie")
            ' This is the last Polish write.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "WindowedFull", "Pełnoekranowe okno")
            '</Polski>
        Else
            'Unknow entry or error = menu goes to default language: english!
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "ControlFPS", "Control FPS")
            ' This fallback repeats the English text so that an unknown index still leaves the
            ' registry fully populated, and the menu never finds a value name missing.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Custom", "Custom")
            ' This fallback has to stay identical to the index 0 branch. If the English wording
            ' changes in only one of the two places, the menu text will depend on whether index 0
            ' or an unknown index was selected.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Default", "Default")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Display", "Display")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Fixed", "Fixed")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "FullScreen", "Full Screen")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Height", "Height")
            ' Worked case: SelectedIndex 8 or -1 matches none of the earlier conditions and writes
            ' "Reset" here, the same as index 0.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Reset", "Reset")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Resolution", "Resolution")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Return", "Back to main menu")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Save", "Save changes")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Settings", "Settings")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Start", "Start the game")
            ' This is the English Title again, matching the index 0 branch.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Title", "The Lost Tales")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Width", "Width")
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "Windowed", "Windowed")
            ' This is the last write of the fallback and of the method. After it, the key holds a
            ' full English set whatever index was passed.
            My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Software\Cryo\Atlantis\Language", "WindowedFull", "Windowed Full Screen")
        End If
    End Sub
#End Region
End Class
