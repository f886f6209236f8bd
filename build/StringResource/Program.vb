' Build step: wraps a page's static markup into a Win32 .res file, as the string resource
' (type 0xEBB, name 101) that ASP.NET's TemplateControl.ReadStringResource reads.
' Usage: StringResource <markup file> <.res file>
Module Program
    Sub Main(args As String())
        Dim data As Byte() = IO.File.ReadAllBytes(args(0))
        Using w As New IO.BinaryWriter(IO.File.Create(args(1)))
            ' A .res file starts with an empty entry, then holds one entry for the markup.
            WriteEntry(w, 0, 0, New Byte() {})
            WriteEntry(w, &HEBB, 101, data)
        End Using
    End Sub

    Private Sub WriteEntry(w As IO.BinaryWriter, type As UShort, name As UShort, data As Byte())
        w.Write(data.Length)
        w.Write(32) ' header size
        w.Write(UShort.MaxValue) : w.Write(type)
        w.Write(UShort.MaxValue) : w.Write(name)
        w.Write(0) ' data version
        w.Write(CUShort(If(data.Length = 0, 0, &H30))) ' memory flags
        w.Write(CUShort(0)) ' language
        w.Write(0) ' version
        w.Write(0) ' characteristics
        w.Write(data)
        w.Write(New Byte((4 - data.Length Mod 4) Mod 4 - 1) {}) ' pad to four bytes
    End Sub
End Module
