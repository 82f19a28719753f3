' Stand-in for the bundled dat2txt.exe, an outside tool that can't be had here. It reads the
' layout that the stand-in txt2dat writes, not the game's, and writes the lines as UTF-16.
' Usage: dat2txt IN OUT; on a bad file it writes nothing and exits with 1.
Module Program
    Function Main(args As String()) As Integer
        Dim lines As New List(Of String)
        Try
            Using r As New BinaryReader(File.OpenRead(args(0)))
                If System.Text.Encoding.ASCII.GetString(r.ReadBytes(4)) <> "TDAT" Then Return 1
                While r.BaseStream.Position < r.BaseStream.Length
                    Select Case r.ReadByte()
                        Case 1
                            lines.Add("[" & r.ReadString() & "]")
                        Case 2
                            lines.Add("[/" & r.ReadString() & "]")
                        Case 3
                            lines.Add("<" & r.ReadString() & ">" & r.ReadString() & ":" & r.ReadString())
                        Case Else
                            Return 1
                    End Select
                End While
            End Using
        Catch ex As EndOfStreamException
            Return 1
        End Try
        File.WriteAllText(args(1), String.Join(vbCrLf, lines), System.Text.Encoding.Unicode)
        Return 0
    End Function
End Module
