Imports System.IO

' Packs a page's literal text into a .res file as the Win32 resource (type 3771, name 101)
' that the generated page class reads with ReadStringResource.
' Usage: PackStringResource <text file> <.res file>
Module Program
    Sub Main(args As String())
        Dim data As Byte() = File.ReadAllBytes(args(0))
        Directory.CreateDirectory(Path.GetDirectoryName(Path.GetFullPath(args(1))))
        Using w As New BinaryWriter(File.Create(args(1)))
            ' The empty entry that opens every .res file, then the string resource.
            For Each entry As Integer() In {New Integer() {0, &HFFFF, &HFFFF, 0}, New Integer() {data.Length, &HEBBFFFF, &H65FFFF, &H30}}
                w.Write(entry(0)) : w.Write(32) : w.Write(entry(1)) : w.Write(entry(2))
                w.Write(0) : w.Write(CShort(entry(3))) : w.Write(CShort(0)) : w.Write(0) : w.Write(0)
            Next
            w.Write(data)
            w.Write(New Byte(2) {}, 0, (4 - data.Length Mod 4) Mod 4)
        End Using
    End Sub
End Module
