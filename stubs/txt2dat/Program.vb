' Stand-in for the bundled txt2dat.exe, an outside tool that can't be had here. Its own binary
' layout, not the game's: "TDAT", then a record a line: kind 1 opening tag, 2 closing tag, 3 row.
' Usage: txt2dat IN OUT
Module Program
    Sub Main(args As String())
        Using w As New BinaryWriter(File.Create(args(1)))
            w.Write(System.Text.Encoding.ASCII.GetBytes("TDAT"))
            For Each line As String In File.ReadAllLines(args(0))
                Dim gt As Integer = line.IndexOf(">")
                Dim colon As Integer = If(gt < 0, -1, line.IndexOf(":", gt))
                If line.StartsWith("[/") AndAlso line.EndsWith("]") Then
                    w.Write(CByte(2))
                    w.Write(line.Substring(2, line.Length - 3))
                ElseIf line.StartsWith("[") AndAlso line.EndsWith("]") Then
                    w.Write(CByte(1))
                    w.Write(line.Substring(1, line.Length - 2))
                ElseIf line.StartsWith("<") AndAlso colon > 0 Then
                    w.Write(CByte(3))
                    w.Write(line.Substring(1, gt - 1))
                    w.Write(line.Substring(gt + 1, colon - gt - 1))
                    w.Write(line.Substring(colon + 1))
                End If
            Next
        End Using
    End Sub
End Module
