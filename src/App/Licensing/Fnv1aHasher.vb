Namespace App.Licensing
NotInheritable Class Fnv1aHasher

    ''' <summary>
    ''' Computes 32-bit FNV-1a over each UTF-16 code unit, masking the 64-bit product so CUInt
    ''' cannot overflow; null or empty input returns 2166136261.
    ''' </summary>
    Friend Shared Function ComputeFnvHash(ByVal m As String) As UInteger
        Dim nHash As UInteger = 2166136261UI
        If m Is Nothing = False Then
            For index As Integer = 0 To m.Length - 1
                nHash = CUInt(((CUInt(AscW(m(index))) Xor nHash) * 16777619UL) And &HFFFFFFFFUL)
            Next
        End If
        Return nHash
    End Function
End Class
End Namespace
