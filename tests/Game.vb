Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' The program's form, made and shown as the program starts it, on a temporary copy of the
''' stand-in game folder (stubs/game). Each click answers from a timer on the UI thread the
''' dialogs and message boxes that it opens, so that none stays open.
''' </summary>
Friend Class Game
    Implements IDisposable

    Public ReadOnly Form As New Atlantis()
    Public ReadOnly Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

    Public Sub New()
        Dim root = AppDomain.CurrentDomain.BaseDirectory
        Do Until Directory.Exists(Path.Combine(root, "stubs", "game"))
            root = Path.GetDirectoryName(root.TrimEnd(Path.DirectorySeparatorChar))
        Loop
        Dim standIn = Path.Combine(root, "stubs", "game")
        For Each file In Directory.GetFiles(standIn, "*", SearchOption.AllDirectories)
            Dim copy = Folder & file.Substring(standIn.Length)
            Directory.CreateDirectory(Path.GetDirectoryName(copy))
            IO.File.Copy(file, copy)
        Next
        Form.Show()
    End Sub

    ''' <summary>Clicks the control, answers OK to each window it opens, and returns the texts of the message boxes.</summary>
    Public Function Click(control As Control) As List(Of String)
        Dim texts As New List(Of String)
        Using timer As New Timer With {.Interval = 20}
            AddHandler timer.Tick,
                Sub()
                    For Each window In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.Modal).ToList()
                        Dim text = window.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                        If text IsNot Nothing Then texts.Add(CStr(text.GetValue(window)))
                        window.DialogResult = DialogResult.OK
                    Next
                End Sub
            timer.Start()
            If TypeOf control Is Button Then DirectCast(control, Button).PerformClick() Else control.GetType().GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(control, {EventArgs.Empty})
        End Using
        Return texts
    End Function

    ''' <summary>Chooses the copied game folder in the folder dialog.</summary>
    Public Function ChooseFolder() As List(Of String)
        Form.GameFolderDialog.SelectedPath = Folder
        Return Click(Form.Change)
    End Function

    ''' <summary>Gives every Byte() field of the data modules and of the form the bytes of its own name, Owner.FIELD.</summary>
    Public Sub GiveOwnBytes()
        For Each owner In GetType(Atlantis).Assembly.GetTypes()
            For Each field In owner.GetFields(BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Static Or BindingFlags.Instance Or BindingFlags.DeclaredOnly)
                If field.FieldType Is GetType(Byte()) AndAlso (field.IsStatic OrElse owner Is GetType(Atlantis)) Then
                    field.SetValue(If(field.IsStatic, Nothing, Form), System.Text.Encoding.UTF8.GetBytes(owner.Name & "." & field.Name))
                End If
            Next
        Next
    End Sub

    ''' <summary>The text of a file in the game folder.</summary>
    Public Function Text(relativePath As String) As String
        Return IO.File.ReadAllText(Path.Combine(Folder, relativePath))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Form.Close()
        Form.Dispose()
        Directory.Delete(Folder, True)
    End Sub
End Class
