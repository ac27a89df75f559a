' Loads embedded resource bytes into Byte() fields by reflection. The public overload fills the
' static fields of each listed module type first, then the instance fields of the given form. A
' missing resource stops the fill with an exception.
Imports System.Reflection

Namespace My.Resources

    ''' <summary>
    ''' Fills every Byte() field of the data modules and of the form with the file embedded under
    ''' the name Module.FIELD (Resources\Data\). A field that code replaces afterwards keeps its value.
    ''' </summary>
    Friend Module Resources

        ''' <summary>
        ''' Only types in this list have their static fields filled; a type left out keeps its
        ''' fields as they are.
        ''' </summary>
        Private ReadOnly DataModules As Type() = {GetType(AtlantisEnglish), GetType(AtlantisFrench),
            GetType(AtlantisDeutsch), GetType(AtlantisSpanish), GetType(AtlantisItalian), GetType(AtlantisDutch),
            GetType(AtlantisSwedish), GetType(AtlantisPolish), GetType(AtlantisLauncher), GetType(AtlantisFix),
            GetType(Muria), GetType(DxWnd)}

        Friend Sub FillFields(form As Atlantis)
            For Each dataModule In DataModules
                FillFields(dataModule, Nothing)
            Next
            FillFields(GetType(Atlantis), form)
        End Sub

        Private Sub FillFields(owner As Type, target As Object)
            ' DeclaredOnly skips inherited fields, so for the form only fields declared on
            ' Atlantis itself are filled.
            Dim flags = BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.DeclaredOnly Or
                If(target Is Nothing, BindingFlags.Static, BindingFlags.Instance)
            For Each field In owner.GetFields(flags)
                If field.FieldType Is GetType(Byte()) Then
                    ' Type.Name has no namespace, so field Setup in module Muria looks up resource
                    ' Muria.Setup.
                    Dim name = owner.Name & "." & field.Name
                    Using stream = owner.Assembly.GetManifestResourceStream(name), bytes As New IO.MemoryStream()
                        ' Fields set before this one keep their new bytes.
                        If stream Is Nothing Then Throw New Global.System.Resources.MissingManifestResourceException("Missing embedded resource " & name)
                        stream.CopyTo(bytes)
                        field.SetValue(target, bytes.ToArray())
                    End Using
                End If
            Next
        End Sub
    End Module
End Namespace
