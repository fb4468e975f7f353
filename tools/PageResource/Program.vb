' Turns the page's view into the Win32 resource file that the compiled page reads its literal markup
' from: usage PageResource VIEW RES.
' The view is split by marker lines "<!--#part OFFSET SIZE-->" into parts in offset order. Each part
' runs from the line after its marker to the line break before the next marker (which is not part of
' it), and is padded with spaces to SIZE before its last line break.
Module Program

    Private Const MarkerPrefix As String = "<!--#part "

    Function Main(args As String()) As Integer
        Try
            File.WriteAllBytes(args(1), ResourceFile(Resource(File.ReadAllText(args(0)).Replace(vbCrLf, vbLf))))
            Return 0
        Catch ex As InvalidDataException
            Console.Error.WriteLine(args(0) & ": error: " & ex.Message)
            Return 1
        End Try
    End Function

    ' The parts, padded, one after the other.
    Function Resource(view As String) As Byte()
        Dim result As New StringBuilder()
        Dim lines = view.Split(vbLf)
        Dim i = 0
        While i < lines.Length
            Dim marker = lines(i).Trim()
            If Not marker.StartsWith(MarkerPrefix) OrElse Not marker.EndsWith("-->") Then
                Throw New InvalidDataException("line " & (i + 1) & ": a part marker was expected")
            End If
            Dim fields = marker.Substring(MarkerPrefix.Length, marker.Length - MarkerPrefix.Length - 3).Split(" "c)
            Dim offset = Integer.Parse(fields(0)), size = Integer.Parse(fields(1))
            If offset <> result.Length Then Throw New InvalidDataException("part " & offset & " starts at " & result.Length)
            Dim first = i + 1
            i = first
            While i < lines.Length AndAlso Not lines(i).Trim().StartsWith(MarkerPrefix)
                i += 1
            End While
            Dim part = String.Join(vbLf, lines, first, i - first)
            If i = lines.Length AndAlso part.EndsWith(vbLf) Then part = part.Substring(0, part.Length - 1)
            If part.Length > size Then Throw New InvalidDataException("part " & offset & " is " & part.Length & " characters long, more than its " & size)
            Dim lastBreak = part.LastIndexOf(vbLf)
            If part.Length < size AndAlso lastBreak < 0 Then Throw New InvalidDataException("part " & offset & " has no line break to pad at")
            result.Append(If(part.Length < size, part.Insert(lastBreak, New String(" "c, size - part.Length)), part))
        End While
        Dim text = result.ToString()
        If text.Any(Function(c) AscW(c) > 127) Then Throw New InvalidDataException("the view holds characters that are not ASCII")
        Return Encoding.ASCII.GetBytes(text)
    End Function

    ' A .res file: an empty first entry, then the data as resource type 3771, name 101.
    Function ResourceFile(data As Byte()) As Byte()
        Using stream As New MemoryStream(), writer As New BinaryWriter(stream)
            WriteHeader(writer, 0, 0, 0, 0)
            WriteHeader(writer, data.Length, 3771, 101, &H30)
            writer.Write(data)
            Dim padding = (4 - data.Length Mod 4) Mod 4
            writer.Write(New Byte(padding - 1) {})
            Return stream.ToArray()
        End Using
    End Function

    Sub WriteHeader(writer As BinaryWriter, dataSize As Integer, type As UShort, name As UShort, memoryFlags As UShort)
        writer.Write(CUInt(dataSize))
        writer.Write(32UI)
        writer.Write(&HFFFFUS) : writer.Write(type)
        writer.Write(&HFFFFUS) : writer.Write(name)
        writer.Write(0UI)
        writer.Write(memoryFlags)
        writer.Write(0US)
        writer.Write(0UI)
        writer.Write(0UI)
    End Sub

End Module
