' Build step of App.vbproj: writes the page's string resource as a Win32 .res (name id 101, type 0xEBB).
' Arguments: the resource's source text, the designer class, the .res to write. The source holds the pieces in
' offset order, each after a line "#piece"; each piece is padded with spaces to the size that the designer's
' CreateResourceBasedLiteralControl(offset, size, ...) calls read.
Imports System.IO
Imports System.Text.RegularExpressions

Module PageResource

    Function Main(ByVal args() As String) As Integer
        Dim places = Regex.Matches(File.ReadAllText(args(1)), "CreateResourceBasedLiteralControl\((\d+), (\d+)").
            Select(Function(m) (Offset:=CInt(m.Groups(1).Value), Size:=CInt(m.Groups(2).Value))).OrderBy(Function(p) p.Offset).ToList()
        Dim pieces = File.ReadAllText(args(0)).Replace(vbCrLf, vbLf).Split("#piece" & vbLf).Skip(1).ToList()
        If pieces.Count <> places.Count Then
            Console.Error.WriteLine("{0}: {1} pieces for {2} resource places", args(0), pieces.Count, places.Count)
            Return 1
        End If
        Dim data As New MemoryStream()
        For i As Integer = 0 To places.Count - 1
            Dim bytes = System.Text.Encoding.UTF8.GetBytes(pieces(i))
            If data.Length <> places(i).Offset OrElse bytes.Length > places(i).Size Then
                Console.Error.WriteLine("{0}: piece {1} ({2} bytes) does not fit at {3}, {4}", args(0), i + 1, bytes.Length, places(i).Offset, places(i).Size)
                Return 1
            End If
            data.Write(bytes, 0, bytes.Length)
            data.Write(Enumerable.Repeat(CByte(32), places(i).Size - bytes.Length).ToArray(), 0, places(i).Size - bytes.Length)
        Next
        Using w As New BinaryWriter(File.Create(args(2)))
            ' An empty first entry, then the header: DataSize, HeaderSize, type 0xEBB, name 101, DataVersion,
            ' MemoryFlags, LanguageId, Version, Characteristics; then the bytes.
            w.Write(New Byte() {0, 0, 0, 0, 32, 0, 0, 0, 255, 255, 0, 0, 255, 255, 0, 0})
            w.Write(New Byte(15) {})
            w.Write(CInt(data.Length)) : w.Write(32) : w.Write(&HEBBFFFF) : w.Write(&H65FFFF)
            w.Write(0) : w.Write(CShort(&H30)) : w.Write(CShort(0)) : w.Write(0) : w.Write(0)
            w.Write(data.ToArray())
        End Using
        Return 0
    End Function

End Module
