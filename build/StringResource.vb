Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions

' Writes the page's string resource, which CreateResourceBasedLiteralControl and
' WriteUTF8ResourceString read at fixed offsets, as a Win32 .res file: an empty entry, then one
' entry of type 0xEBB, name 101. The source holds the pieces, each after a line "@@<offset>";
' every piece is padded with spaces up to the offset of the next one. What stands before the first
' such line is a note for the reader.
' Usage: StringResource <source .txt> <output .res>
Module StringResource
    Function Main(ByVal args() As String) As Integer
        Dim text As New StringBuilder()
        For Each piece As String In Regex.Split(File.ReadAllText(args(0)), "^@@", RegexOptions.Multiline).Skip(1)
            Dim lineEnd As Integer = piece.IndexOf(vbLf)
            Dim offset As Integer = CInt(piece.Substring(0, If(lineEnd < 0, piece.Length, lineEnd)).Trim())
            If text.Length > offset Then
                Console.Error.WriteLine("StringResource: the piece before offset " & offset & " is " & (text.Length - offset) & " characters too long")
                Return 1
            End If
            text.Append(" "c, offset - text.Length)
            If lineEnd >= 0 Then text.Append(piece.Substring(lineEnd + 1))
        Next
        Dim data() As Byte = Encoding.ASCII.GetBytes(text.ToString())
        Using writer As New BinaryWriter(File.Create(args(1)))
            For Each value As Integer In New Integer() {0, 32, &HFFFF, &HFFFF, 0, 0, 0, 0, data.Length, 32, &HEBBFFFF, &H65FFFF, 0, &H30, 0, 0}
                writer.Write(value)
            Next
            writer.Write(data)
            writer.Write(New Byte(3) {}, 0, (4 - data.Length Mod 4) Mod 4)
        End Using
        Return 0
    End Function
End Module
