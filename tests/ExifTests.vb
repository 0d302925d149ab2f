Imports System.Drawing.Imaging

''' <summary>
''' ExifPropertyItem's names and decodings, on the meta data of real JPEG files.
''' </summary>
Public Class ExifTests

    Private Shared Function Items(ByVal f As ExifFile) As Dictionary(Of Integer, ExifPropertyItem)
        Dim d As New Dictionary(Of Integer, ExifPropertyItem)
        Using img As Image = Image.FromFile(f.Save(Guid.NewGuid().ToString() & ".jpg"))
            For Each p As PropertyItem In img.PropertyItems
                d(p.Id) = New ExifPropertyItem(p)
            Next
        End Using
        Return d
    End Function

    <Fact> Public Sub NamesTextsAndUnknownTags()
        Dim d = Items(New ExifFile().Ascii(ExifFile.Main, 271, "Canon").Ascii(ExifFile.Main, 272, "EOS 5D").Short16(ExifFile.Main, 274, 6) _
            .Short16(ExifFile.Exif, 41985, 1).Add(ExifFile.Gps, 0, 1, 4, New Byte() {2, 2, 0, 0}).Add(ExifFile.Exif, 40962, 4, 1, BitConverter.GetBytes(640)))
        Assert.Equal("Manufacturer of image input equipment", d(271).TagName)
        Assert.Equal("Make", d(271).Tag)
        Assert.Equal("Canon", d(271).FieldValue)
        Assert.Equal("EOS 5D", d(272).FieldValue)
        Assert.Equal("The 0th row is the visual right -hand side of of the image, and the 0th column is the visual top", d(274).FieldValue)
        Assert.Equal("6", d(274).OriginalValue)
        Assert.Equal("274 (112)", d(274).TagId)
        Assert.Equal("Unknown Tag", d(41985).TagName)
        Assert.Equal("Tag 41985", d(41985).Tag)
        Assert.Equal("1", d(41985).FieldValue)
        Assert.Equal("GPS tag version", d(0).TagName)
        Assert.Equal("2 2 0 0", d(0).FieldValue)
        Assert.Equal("640", d(40962).FieldValue)
    End Sub

    <Fact> Public Sub ExposureApertureIsoAndApexValues()
        Dim d = Items(New ExifFile().Rational(ExifFile.Exif, 33434, 5, 1, 250).Rational(ExifFile.Exif, 33437, 5, 28, 10) _
            .Short16(ExifFile.Exif, 34855, 200).Rational(ExifFile.Exif, 37380, 10, -1, 4))
        Assert.Equal("1/250 s", d(33434).FieldValue)
        Assert.Equal("0.004", d(33434).OriginalValue)
        Assert.Equal("F/2.8", d(33437).FieldValue)
        Assert.Equal("200 ISO", d(34855).FieldValue)
        Assert.Equal("-0.25 APEX", d(37380).FieldValue)
        ' Exposures of a second or more keep their decimal form.
        Assert.Equal("2 s", Items(New ExifFile().Rational(ExifFile.Exif, 33434, 5, 2, 1))(33434).FieldValue)
    End Sub

    <Fact> Public Sub FlashCodesByParityAndByExactCode()
        Dim flash = Function(code As Integer) Items(New ExifFile().Short16(ExifFile.Exif, 37385, code))(37385).FieldValue
        Assert.Equal("Flash did not Fire", flash(16))
        Assert.Equal("Flash Fired", flash(25))
        Assert.Equal("Flash fired", flash(1))
        Assert.Equal("Flash fired and strobe return light not detected", flash(5))
    End Sub

    <Fact> Public Sub UserCommentIsDecodedOnlyAfterTheAsciiPrefix()
        Dim comment = Function(bytes As Byte()) Items(New ExifFile().Add(ExifFile.Exif, 37510, 7, bytes.Length, bytes))(37510).FieldValue
        Assert.Equal("Hi!", comment(New Byte() {65, 83, 67, 73, 73, 0, 0, 0, 72, 105, 0, 0, 33}))
        Dim unicode() As Byte = {85, 78, 73, 67, 79, 68, 69, 0, 72, 0}
        Assert.Equal("85 78 73 67 79 68 69 0 72 0", comment(unicode))
    End Sub

End Class
