Imports System.IO

' Writes the page's markup (the first argument, a text file) as the .res file (the second argument) that
' the compiler embeds: an empty entry, then the Win32 string resource that ASP.NET's ReadStringResource
' reads, name 101 and type 0xEBB.
Module Program

    Sub Main(ByVal args As String())
        Dim data As Byte() = File.ReadAllBytes(args(0))
        Using writer As New BinaryWriter(File.Create(args(1)))
            For Each field As Integer In New Integer() {0, 32, &HFFFF, &HFFFF, 0, 0, 0, 0, data.Length, 32, &HEBBFFFF, &H65FFFF, 0, &H30, 0, 0}
                writer.Write(field)
            Next
            writer.Write(data)
        End Using
    End Sub

End Module
