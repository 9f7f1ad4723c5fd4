' Stand-in for the resource editor that W7SBC writes out as res.exe, which can't be had here.
' It knows just the two commands W7SBC gives it, done for real on PE files through AsmResolver:
'   res.exe -extract SRC, DST, TYPE, ID,   writes resource TYPE ID of SRC to DST as a .bmp file
'   res.exe -script FILE                   reads Exe= and SaveAs= under [FILENAMES] and carries out
'                                          each "-addoverwrite BMP, TYPE, ID," under [COMMANDS]
Module Res
    Sub Main(args As String())
        If args(0) = "-script" Then
            RunScript(args(1))
        Else
            Dim f = Fields(String.Join(" ", args.Skip(1)))
            Extract(PEImage.FromFile(f(0)).Resources, f(1), f(2), f(3))
        End If
    End Sub

    Function Fields(text As String) As String()
        Return text.Split(","c).Select(Function(s) s.Trim()).ToArray()
    End Function

    Function GetIdDirectory(root As ResourceDirectory, type As String, id As String) As ResourceDirectory
        Dim typeDirectory As ResourceDirectory = Nothing
        Dim typeId = CType([Enum].Parse(GetType(ResourceType), type), ResourceType)
        If Not root.TryGetDirectory(typeId, typeDirectory) Then
            typeDirectory = New ResourceDirectory(typeId)
            root.InsertOrReplaceEntry(typeDirectory)
        End If
        Dim idDirectory As ResourceDirectory = Nothing
        If Not typeDirectory.TryGetDirectory(CUInt(id), idDirectory) Then
            idDirectory = New ResourceDirectory(CUInt(id))
            typeDirectory.InsertOrReplaceEntry(idDirectory)
        End If
        Return idDirectory
    End Function

    Sub Extract(root As ResourceDirectory, destination As String, type As String, id As String)
        Dim data = CType(GetIdDirectory(root, type, id).Entries(0), ResourceData)
        Dim dib = data.Contents.WriteIntoArray()
        ' The pixels follow the header, the BI_BITFIELDS masks and the colour table.
        Dim headerSize = BitConverter.ToInt32(dib, 0)
        Dim masks = If(headerSize = 40 AndAlso BitConverter.ToInt32(dib, 16) = 3, 12, 0)
        Dim colours = BitConverter.ToInt32(dib, 32)
        If colours = 0 AndAlso BitConverter.ToInt16(dib, 14) <= 8 Then colours = 1 << BitConverter.ToInt16(dib, 14)
        Dim header = New Byte(13) {}
        header(0) = AscW("B"c) : header(1) = AscW("M"c)
        BitConverter.GetBytes(14 + dib.Length).CopyTo(header, 2)
        BitConverter.GetBytes(14 + headerSize + masks + 4 * colours).CopyTo(header, 10)
        File.WriteAllBytes(destination, header.Concat(dib).ToArray())
    End Sub

    Sub RunScript(script As String)
        Dim lines = File.ReadAllLines(script)
        Dim setting = Function(name As String) lines.First(Function(l) l.StartsWith(name & "=")).Substring(name.Length + 1)
        Dim image = PEImage.FromFile(setting("Exe"))
        For Each line In lines.Where(Function(l) l.StartsWith("-addoverwrite "))
            Dim f = Fields(line.Substring(14))
            Dim idDirectory = GetIdDirectory(image.Resources, f(1), f(2))
            Dim language = If(idDirectory.Entries.Count > 0, idDirectory.Entries(0).Id, 0UI)
            idDirectory.InsertOrReplaceEntry(New ResourceData(language, New DataSegment(File.ReadAllBytes(f(0)).Skip(14).ToArray())))
        Next
        image.ToPEFile(New TemplatedPEFileBuilder()).Write(setting("SaveAs"))
    End Sub
End Module
