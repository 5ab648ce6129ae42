' Build tool: writes a page's static markup as a Win32 resource file (type RCDATA, id 101), the string
' resource that the compiled page reads by offset and size. A marker <!--@N--> in the markup starts the
' chunk at offset N, and the last marker ends the resource. Each chunk is filled with spaces up to the
' next offset, at the start of its last line.
Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions

Module Program
    Function Main(args As String()) As Integer
        Dim parts As String() = Regex.Split(File.ReadAllText(args(0)), "<!--@(\d+)-->")
        Dim data As New StringBuilder()
        For i As Integer = 0 To parts.Length - 3 Step 2
            Dim chunk As String = parts(i)
            Dim size As Integer = CInt(parts(i + 1)) - data.Length
            If chunk.Length > size Then
                Console.Error.WriteLine($"{args(0)}: the chunk at offset {data.Length} is {chunk.Length} characters long, more than its {size}")
                Return 1
            End If
            data.Append(chunk.Insert(chunk.LastIndexOf(vbLf) + 1, New String(" "c, size - chunk.Length)))
        Next
        Dim bytes As Byte() = Encoding.ASCII.GetBytes(data.ToString())
        Using w As New BinaryWriter(File.Create(args(1)))
            WriteHeader(w, 0, 0, 0)
            WriteHeader(w, bytes.Length, 10, 101)
            w.Write(bytes)
            While w.BaseStream.Position Mod 4 <> 0
                w.Write(CByte(0))
            End While
        End Using
        Return 0
    End Function

    ' One RESOURCEHEADER with numeric type and name; the file begins with an empty one.
    Private Sub WriteHeader(w As BinaryWriter, size As Integer, type As UShort, name As UShort)
        w.Write(size)
        w.Write(32)
        w.Write(&HFFFFUS) : w.Write(type)
        w.Write(&HFFFFUS) : w.Write(name)
        w.Write(0)
        w.Write(If(size = 0, 0US, &H30US))
        w.Write(0US)
        w.Write(0)
        w.Write(0)
    End Sub
End Module
