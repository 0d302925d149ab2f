Imports System.IO

''' <summary>
''' Writes a small JPEG that carries an EXIF block (APP1) with the given entries, so that the
''' tests read real meta data back through Image.FromFile.
''' </summary>
Friend Class ExifFile

    Private Class Entry
        Public Tag As UShort
        Public Type As UShort
        Public Count As Integer
        Public Data As Byte()
    End Class

    ''' <summary>Entries of IFD0, the Exif IFD and the GPS IFD.</summary>
    Private ReadOnly ifds() As List(Of Entry) = {New List(Of Entry), New List(Of Entry), New List(Of Entry)}

    Public Const Main As Integer = 0, Exif As Integer = 1, Gps As Integer = 2

    Public Function Add(ByVal ifd As Integer, ByVal tag As Integer, ByVal type As Integer, ByVal count As Integer, ByVal data As Byte()) As ExifFile
        ifds(ifd).Add(New Entry With {.Tag = CUShort(tag), .Type = CUShort(type), .Count = count, .Data = data})
        Return Me
    End Function

    Public Function Ascii(ByVal ifd As Integer, ByVal tag As Integer, ByVal text As String) As ExifFile
        Return Add(ifd, tag, 2, text.Length + 1, System.Text.Encoding.ASCII.GetBytes(text & Chr(0)))
    End Function

    Public Function Short16(ByVal ifd As Integer, ByVal tag As Integer, ByVal value As Integer) As ExifFile
        Return Add(ifd, tag, 3, 1, BitConverter.GetBytes(CUShort(value)))
    End Function

    Public Function Rational(ByVal ifd As Integer, ByVal tag As Integer, ByVal type As Integer, ByVal num As Integer, ByVal den As Integer) As ExifFile
        Dim b As New List(Of Byte)(BitConverter.GetBytes(num))
        b.AddRange(BitConverter.GetBytes(den))
        Return Add(ifd, tag, type, 1, b.ToArray())
    End Function

    ''' <summary>Saves a 16 x 16 JPEG with the entries as its EXIF block.</summary>
    Public Function Save(ByVal name As String) As String
        Dim tiff As New MemoryStream
        Dim w As New BinaryWriter(tiff)
        w.Write(New Byte() {73, 73, 42, 0, 8, 0, 0, 0})
        ' Pointers to the Exif and GPS IFDs go into IFD0; their offsets are patched in later.
        If ifds(Exif).Count > 0 Then Add(Main, 34665, 4, 1, New Byte(3) {})
        If ifds(Gps).Count > 0 Then Add(Main, 34853, 4, 1, New Byte(3) {})
        Dim offsets(2) As Integer
        For i As Integer = 0 To 2
            If i > 0 AndAlso ifds(i).Count = 0 Then Continue For
            offsets(i) = CInt(tiff.Position)
            WriteIfd(w, ifds(i))
        Next
        ' Patch the pointer values now that every IFD has its place.
        For Each e As Entry In ifds(Main)
            If e.Tag = 34665 Then Patch(w, e, offsets(Exif))
            If e.Tag = 34853 Then Patch(w, e, offsets(Gps))
        Next

        Dim jpeg As New MemoryStream
        Using b As New Bitmap(16, 16)
            b.Save(jpeg, Imaging.ImageFormat.Jpeg)
        End Using
        Dim plain() As Byte = jpeg.ToArray()
        Dim app1 As New MemoryStream
        Dim exifBytes() As Byte = tiff.ToArray()
        Dim len As Integer = 2 + 6 + exifBytes.Length
        app1.Write(New Byte() {&HFF, &HD8, &HFF, &HE1, CByte(len >> 8), CByte(len And &HFF)}, 0, 6)
        app1.Write(System.Text.Encoding.ASCII.GetBytes("Exif" & Chr(0) & Chr(0)), 0, 6)
        app1.Write(exifBytes, 0, exifBytes.Length)
        app1.Write(plain, 2, plain.Length - 2)
        Dim file As String = TempFile(name)
        IO.File.WriteAllBytes(file, app1.ToArray())
        Return file
    End Function

    Private positions As New Dictionary(Of Entry, Long)

    ''' <summary>Writes one IFD: its entries, then the values longer than four bytes.</summary>
    Private Sub WriteIfd(ByVal w As BinaryWriter, ByVal entries As List(Of Entry))
        entries.Sort(Function(a, b) a.Tag.CompareTo(b.Tag))
        Dim dataAt As Long = w.BaseStream.Position + 2 + 12 * entries.Count + 4
        Dim data As New MemoryStream
        w.Write(CUShort(entries.Count))
        For Each e As Entry In entries
            w.Write(e.Tag)
            w.Write(e.Type)
            w.Write(e.Count)
            positions(e) = w.BaseStream.Position
            If e.Data.Length <= 4 Then
                Dim v(3) As Byte
                Array.Copy(e.Data, v, e.Data.Length)
                w.Write(v)
            Else
                w.Write(CInt(dataAt + data.Length))
                data.Write(e.Data, 0, e.Data.Length)
                If data.Length Mod 2 = 1 Then data.WriteByte(0)
            End If
        Next
        w.Write(0)
        w.Write(data.ToArray())
    End Sub

    Private Sub Patch(ByVal w As BinaryWriter, ByVal e As Entry, ByVal value As Integer)
        Dim here As Long = w.BaseStream.Position
        w.BaseStream.Position = positions(e)
        w.Write(value)
        w.BaseStream.Position = here
    End Sub

End Class
