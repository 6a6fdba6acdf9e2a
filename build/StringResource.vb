''' <summary>
''' Writes a page's string resource for the build: StringResource SOURCE OUTPUT turns the bytes of
''' the text file SOURCE into the Win32 resource file OUTPUT, as type RT_RCDATA (10) with name id
''' 101, the resource that a page's ReadStringResource reads under Mono.
''' </summary>
Module StringResource

    Sub Main(args As String())
        Dim data As Byte() = IO.File.ReadAllBytes(args(0))
        Using writer As New IO.BinaryWriter(IO.File.Create(args(1)))
            ' Each entry's header: DataSize, HeaderSize, type and name (0xFFFF and a numeric id),
            ' then DataVersion, MemoryFlags and LanguageId, Version, Characteristics. A .res file
            ' opens with an empty entry.
            For Each field As Integer In {0, 32, &HFFFF, &HFFFF, 0, 0, 0, 0, data.Length, 32, &HAFFFF, &H65FFFF, 0, 0, 0, 0}
                writer.Write(field)
            Next
            writer.Write(data)
            ' The data is padded to a multiple of 4 bytes.
            writer.Write(New Byte((-data.Length And 3) - 1) {})
        End Using
    End Sub

End Module
