''' <summary>
''' Appends an item to a ByRef array, making a one-element array when it is Nothing; each append
''' copies into a new, longer array.
''' </summary>
Friend Module ArrayExtension

    Public Sub Add(Of T)(ByRef arr() As T, ByVal item As T)
        If arr IsNot Nothing Then
            Array.Resize(Of T)(arr, arr.Length + 1)
            arr(arr.Length - 1) = item
        Else
            ReDim arr(0)
            arr(0) = item
        End If
    End Sub
End Module
