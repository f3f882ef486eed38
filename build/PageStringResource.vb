' Build task: writes the page's Win32 string resource (type 101) as a blank placeholder.
' The compiled page reads its literal markup from that resource by offset; the text is not
' in the sources, so the placeholder holds only spaces, Length of them.
Public Class WritePageStringResource
    Inherits Microsoft.Build.Utilities.Task

    Public Property Path As String
    Public Property Length As Integer

    Public Overrides Function Execute() As Boolean
        Using w As New System.IO.BinaryWriter(System.IO.File.Create(Path))
            ' A .res file opens with an empty entry, then the string resource: type 101, name 101.
            For Each size As Integer In New Integer() {0, Length}
                w.Write(size)
                w.Write(32)
                w.Write(CShort(-1)) : w.Write(CShort(If(size = 0, 0, 101)))
                w.Write(CShort(-1)) : w.Write(CShort(If(size = 0, 0, 101)))
                w.Write(0)
                w.Write(CShort(If(size = 0, 0, &H30)))
                w.Write(CShort(0))
                w.Write(0L)
                w.Write(New String(" "c, ((size + 3) \ 4) * 4).ToCharArray())
            Next
        End Using
        Return True
    End Function
End Class
