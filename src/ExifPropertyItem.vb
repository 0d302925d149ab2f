' Wraps one System.Drawing PropertyItem read from an image and turns it into display text. The
' constructor stores the item and runs Decode once. Decode first renders the raw bytes as a string
' through decodeValueTypeByte, according to the item's Type. It then maps the numeric Id to a
' readable label and a field name and, for some ids, to a friendlier decoded value. The fields are
' filled during construction, and the read-only properties only report them; FieldValue prefers
' the decoded text while OriginalValue returns the raw string. Option Strict Off allows the
' implicit conversions used below, such as the untyped Decode function and Double.Parse receiving
' an Integer in case 10.
Option Strict Off
Option Explicit On 
Imports System.Drawing.Imaging
Imports System.Drawing
Imports System.IO
Imports System.Text

Public Class ExifPropertyItem

''' <summary>
''' Kept after construction so TagId can format the Id on demand; Decode and decodeValueTypeByte
''' read its Id, Type, Len and Value.
''' </summary>
Private pPI As PropertyItem
''' <summary>
''' The property names run crosswise to these fields: TagName returns pExifTag, the descriptive
''' label, and Tag returns pExifField, the short field name.
''' </summary>
Private pExifTag, pExifField As String
Private pCategory, pValue As String
''' <summary>
''' Starts as an empty string so FieldValue can detect "no friendly decoding" with a plain Equals
''' check; Decode only assigns or appends to it for ids it knows how to interpret.
''' </summary>
Private pDecodedValue As String = ""

Public ReadOnly Property TagName() As String
    Get
        Return pExifTag
    End Get
End Property
Public ReadOnly Property Tag() As String
    Get
        Return pExifField
    End Get
End Property
Public ReadOnly Property FieldValue() As String
    Get
        ' For example, ResolutionUnit with raw "2" returns "inches", while ImageWidth, which
        ' Decode never decodes, returns its raw number string.
        If pDecodedValue.Equals("") Then
            Return pValue
        Else
            Return pDecodedValue
        End If
    End Get
End Property
Public ReadOnly Property TagId() As String
    Get
        ' Shows the id in decimal and hexadecimal; for example, Id 271 gives "271 (10F)".
        Return pPI.Id.ToString & " (" & Hex(pPI.Id) & ")"
    End Get
End Property
Public ReadOnly Property OriginalValue As String
    Get
        Return pValue
    End Get
End Property

''' <summary>
''' All decoding happens here, so any parse exception raised inside Decode surfaces from the
''' constructor.
''' </summary>
Public Sub New(ByVal aPropertyItem As PropertyItem)
    pPI = aPropertyItem
    Me.Decode()
End Sub

Private Function Decode()
    ' The raw string is built once, before the Select, so every case can compare against or
    ' reformat the same text, and it is also saved as pValue at the end.
    Dim tValues As String = Me.decodeValueTypeByte
    Dim tVals() As String
    Dim tVal, tValMax, tValMin As Integer
    Dim tV As Double

    Select Case pPI.Id
        Case 256
            pExifTag = "Image width"
            pExifField = "ImageWidth"
        Case 257
            pExifTag = "Image height"
            pExifField = "ImageLength"
        Case 258
            pExifTag = "Number of bits per component"
            pExifField = "BitsPerSample"
        Case 259
            pExifTag = "Compression scheme"
            pExifField = "Compression"
            ' Matches compare the whole trimmed string, so an item holding several values (for
            ' example "1 6") matches none of the Ifs and leaves pDecodedValue empty, making
            ' FieldValue fall back to the raw text.
            If (tValues.Trim.Equals("1")) Then pDecodedValue = "uncompressed"
            If (tValues.Trim.Equals("6")) Then pDecodedValue = "JPEG compression"
        Case 262
            pExifTag = "Pixel composition"
            pExifField = "PhotometricInterpretation"
            If (tValues.Trim.Equals("2")) Then pDecodedValue = "RGB"
            If (tValues.Trim.Equals("6")) Then pDecodedValue = "YCbCr"
        Case 270
            pExifTag = "Image title"
            pExifField = "ImageDescription"
        Case 271
            pExifTag = "Manufacturer of image input equipment"
            pExifField = "Make"
        Case 272
            pExifTag = "Model of image input equipment"
            pExifField = "Model"
        Case 273
            pExifTag = "Image data location"
            pExifField = "StripOffsets"
        Case 274
            pExifTag = "Orientation of image"
            pExifField = "Orientation"
            ' Each If tests a different literal, so at most one of these eight assignments runs
            ' for a given value.
            If (tValues.Trim.Equals("1")) Then pDecodedValue = "The 0th row is at the visual top of the image, and the 0th column is the visual left-hand side"
            If (tValues.Trim.Equals("2")) Then pDecodedValue = "The 0th row is at the visual top of the image, and the 0th column is the visual right-hand side"
            If (tValues.Trim.Equals("3")) Then pDecodedValue = "The 0th row is at the visual bottom of the image, and the 0th column is the visual right-hand side"
            If (tValues.Trim.Equals("4")) Then pDecodedValue = "The 0th row is at the visual bottom of the image, and the 0th column is the visual left-hand side"
            If (tValues.Trim.Equals("5")) Then pDecodedValue = "The 0th row is the visual left-hand side of of the image, and the 0th column is the visual top"
            If (tValues.Trim.Equals("6")) Then pDecodedValue = "The 0th row is the visual right -hand side of of the image, and the 0th column is the visual top"
            If (tValues.Trim.Equals("7")) Then pDecodedValue = "The 0th row is the visual right -hand side of of the image, and the 0th column is the visual bottom"
            If (tValues.Trim.Equals("8")) Then pDecodedValue = "The 0th row is the visual left-hand side of of the image, and the 0th column is the visual bottom"
        Case 277
            pExifTag = "Number of components"
            pExifField = " SamplesPerPixel"
        Case 278
            pExifTag = "Number of rows per strip"
            pExifField = " RowsPerStrip"
        Case 279
            pExifTag = "Bytes per compressed strip"
            pExifField = " StripByteCounts"
        Case 282
            pExifTag = "Image resolution in width direction"
            pExifField = "XResolution"
        Case 283
            pExifTag = "Image resolution in height direction"
            pExifField = "YResolution"
        Case 284
            pExifTag = "Image data arrangement"
            pExifField = "PlanarConfiguration"
            If (tValues.Trim.Equals("1")) Then pDecodedValue = "chunky format"
            If (tValues.Trim.Equals("2")) Then pDecodedValue = "planar format"
        Case 296
            pExifTag = "Unit of X and Y resolution"
            pExifField = "ResolutionUnit"
            If (tValues.Trim.Equals("2")) Then pDecodedValue = "inches"
            If (tValues.Trim.Equals("3")) Then pDecodedValue = "centimeters"
        Case 301
            pExifTag = "Transfer function"
            pExifField = "TransferFunction"
        Case 305
            pExifTag = "Software used"
            pExifField = "Software"
        Case 306
            pExifTag = "File change date and time"
            pExifField = "DateTime"
        Case 315
            pExifTag = "Person who created the image"
            pExifField = "Artist"
        Case 318
            pExifTag = "White point chromaticity"
            pExifField = "WhitePoint"
        Case 319
            pExifTag = "Chromaticities of primaries "
            pExifField = "PrimaryChromaticities"
        Case 513
            pExifTag = "Offset to JPEG SOI"
            pExifField = "JPEGInterchangeFormat"
        Case 514
            pExifTag = "Bytes of JPEG data"
            pExifField = "JPEGInterchangeFormatLength"
        Case 529
            pExifTag = "Color space transformation matrix coefficients()"
            pExifField = "YCbCrCoefficients"
        Case 530
            pExifTag = "Subsampling ratio of Y to C"
            pExifField = "YCbCrSubSampling"
            ' Two type-3 shorts 2 and 1 come out of decodeValueTypeByte as "2 1", which is what
            ' this comparison expects.
            If (tValues.Trim.Equals("2 1")) Then pDecodedValue = "YCbCr4:2:2"
            If (tValues.Trim.Equals("2 2")) Then pDecodedValue = "YCbCr4:2:0"
        Case 531
            pExifTag = "Y and C positioning"
            pExifField = "YCbCrPositioning"
            If (tValues.Trim.Equals("1")) Then pDecodedValue = "centered"
            If (tValues.Trim.Equals("2")) Then pDecodedValue = "co-sited"
        Case 532
            pExifTag = "Pair of black and white reference values()"
            pExifField = "ReferenceBlackWhite"
        Case 33432
            pExifTag = "Copyright holder"
            pExifField = "Copyright"

            ' Exif IFD
        Case 34665
            pExifTag = "Exif tag Exif IFD"
            pExifField = "Pointer"
        Case 34853
            pExifTag = "GPS tag"
            pExifField = "GPSInfo IFD Pointer"
        Case 33434
            pExifTag = "Exposure time"
            pExifField = "ExposureTime"
            ' Worked example: a rational of 1/250 is rendered as "0.004"; since that is below 1,
            ' its reciprocal gives "1/250 s", while a value such as "2" gives "2 s".
            If Double.Parse(tValues) < 1 Then
                Me.pDecodedValue = "1/" & (1 / Double.Parse(tValues)).ToString & " s"
            Else
                pDecodedValue = tValues & " s"
            End If
        Case 33437
            pExifTag = "F-Number"
            pExifField = "FNumber"
            ' A rational of 28/10 is rendered as "2.8", so the decoded value reads "F/2.8".
            pDecodedValue = "F/" & tValues
        Case 34850
            pExifTag = "Exposure program"
            pExifField = "ExposureProgram"
            If (tValues.Trim.Equals("1")) Then pDecodedValue = "Manual"
            If (tValues.Trim.Equals("2")) Then pDecodedValue = "Normal program"
            If (tValues.Trim.Equals("3")) Then pDecodedValue = "Aperture priority"
            If (tValues.Trim.Equals("4")) Then pDecodedValue = "Shutter priority"
            If (tValues.Trim.Equals("5")) Then pDecodedValue = "Creative program (biased toward depth of field)"
            If (tValues.Trim.Equals("6")) Then pDecodedValue = "Action program (biased toward fast shutter speed)"
            If (tValues.Trim.Equals("7")) Then pDecodedValue = "Portrait mode (for closeup photos with the background out of focus)"
            If (tValues.Trim.Equals("8")) Then pDecodedValue = "Landscape mode (for landscape photos with the background in focus)"

        Case 34852
            pExifTag = "Spectral sensitivity"
            pExifField = "SpectralSensitivity"

        Case 34855
            pExifTag = "ISO speed ratings"
            pExifField = "ISOSpeedRatings"
            pDecodedValue = tValues & " ISO"
        Case 34856
            pExifTag = "Optoelectric coefficient"
            pExifField = "OECF"
        Case 36864
            pExifTag = "Exif Version"
            pExifField = "ExifVersion"
        Case 36867
            pExifTag = "Date and time original image was generated()"
            pExifField = "DateTimeOriginal"
        Case 36868
            pExifTag = "Date and time image was made digital(Data)"
            pExifField = "DateTimeDigitized"
        Case 37121
            pExifTag = "Meaning of each component"
            pExifField = "ComponentsConfiguration"
        Case 37122
            pExifTag = "Image compression mode"
            pExifField = "CompressedBitsPerPixel"
        Case 37377
            pExifTag = "Shutter speed"
            pExifField = "ShutterSpeedValue"
            ' Only the unit text is appended; the number itself is shown as stored, without any
            ' conversion.
            pDecodedValue = tValues & " APEX"
        Case 37378
            pExifTag = "Aperture"
            pExifField = "ApertureValue"
            pDecodedValue = tValues & " APEX"
        Case 37379
            pExifTag = "Brightness"
            pExifField = "BrightnessValue"
            pDecodedValue = tValues & " APEX"
        Case 37380
            pExifTag = "Exposure bias"
            pExifField = "ExposureBiasValue"
            pDecodedValue = tValues & " APEX"
        Case 37381
            pExifTag = "Maximum lens aperture"
            pExifField = "MaxApertureValue"
            pDecodedValue = tValues & " APEX"
        Case 37382
            pExifTag = "Subject distance"
            pExifField = "SubjectDistance"
        Case 37383
            pExifTag = "Metering mode"
            pExifField = "MeteringMode"
            If (tValues.Trim.Equals("1")) Then pDecodedValue = "Average"
            If (tValues.Trim.Equals("2")) Then pDecodedValue = "CenterWeightedAverage"
            If (tValues.Trim.Equals("3")) Then pDecodedValue = "Spot"
            If (tValues.Trim.Equals("4")) Then pDecodedValue = "MultiSpot"
            If (tValues.Trim.Equals("5")) Then pDecodedValue = "Pattern"
            If (tValues.Trim.Equals("6")) Then pDecodedValue = "Partial"
        Case 37384
            pExifTag = "Light source"
            pExifField = "LightSource"
            If (tValues.Trim.Equals("1")) Then pDecodedValue = "Daylight"
            If (tValues.Trim.Equals("2")) Then pDecodedValue = "Fluorescent"
            If (tValues.Trim.Equals("3")) Then pDecodedValue = "Tungsten"
            If (tValues.Trim.Equals("17")) Then pDecodedValue = "Standard light A"
            If (tValues.Trim.Equals("18")) Then pDecodedValue = "Standard light B"
            If (tValues.Trim.Equals("19")) Then pDecodedValue = "Standard light C"
            If (tValues.Trim.Equals("20")) Then pDecodedValue = "D55"
            If (tValues.Trim.Equals("21")) Then pDecodedValue = "D65"
            If (tValues.Trim.Equals("22")) Then pDecodedValue = "D75"
        Case 37385
            pExifTag = "Flash"
            pExifField = "Flash"
            ' The parity tests set a general message first, and the equality tests below run
            ' afterwards and overwrite it. For example, 5 is odd and first gives "Flash Fired",
            ' then matches "5" and ends with the longer message, while 16 stays "Flash did not
            ' Fire".
            If (Integer.Parse(tValues) Mod 2 = 0) Then pDecodedValue = "Flash did not Fire"
            If (Integer.Parse(tValues) Mod 2 = 1) Then pDecodedValue = "Flash Fired"
            If (tValues.Trim.Equals("1")) Then pDecodedValue = "Flash fired"

            If (tValues.Trim.Equals("5")) Then pDecodedValue = "Flash fired and strobe return light not detected"
            If (tValues.Trim.Equals("7")) Then pDecodedValue = "Flash fired and strobe return light detected."
        Case 37386
            pExifTag = "Lens focal length"
            pExifField = "FocalLength"
            pDecodedValue = tValues & " mm"
        Case 37500
            pExifTag = "Manufacturer notes"
            pExifField = "MakerNote"
        Case 37510
            pExifTag = "User comments"
            pExifField = "UserComment"
            ' Decoding only happens when the comment bytes begin with this exact eight-number
            ' prefix; otherwise pDecodedValue stays empty and the raw byte list is shown.
            If tValues.StartsWith("65 83 67 73 73 0 0 0") Then
                ' tValues is a space-separated list of decimal byte values, so splitting on single
                ' spaces yields one number per byte.
                Dim tStr() As String = Split(tValues, " ")
                tValMax = tStr.GetUpperBound(0)
                ' Index 7 is the last element of the prefix and is zero, so the nonzero filter
                ' drops it. The text therefore starts at index 8, and each remaining nonzero
                ' number becomes the character with that code, so zero padding and terminators
                ' vanish.
                For tVal = 7 To tValMax
                    If Integer.Parse(tStr(tVal)) <> 0 Then pDecodedValue &= Chr(Integer.Parse(tStr(tVal)))
                Next
            End If
        Case 37520
            pExifTag = "DateTime subseconds"
            pExifField = "SubSecTime"
        Case 37521
            pExifTag = "DateTimeOriginal subseconds"
            pExifField = "SubSecTimeOriginal"
        Case 37522
            pExifTag = "DateTimeDigitized subseconds"
            pExifField = "SubSecTimeDigitized"
        Case 40960
            pExifTag = "Supported FlashPix version"
            pExifField = "FlashPixVersion"
            ' Types 1 and 7 both list bytes as decimal numbers separated by single spaces, so
            ' the four ASCII digits "0100" read "48 49 48 48" for either type.
            If (tValues.Trim.Equals("48 49 48 48")) Then pDecodedValue = "FlashPix Format Version 1.0"
        Case 40961
            pExifTag = "Color space information"
            pExifField = "ColorSpace"
            If (tValues.Trim.Equals("1")) Then pDecodedValue = "sRGB"
            If (tValues.Trim.Equals("65535")) Then pDecodedValue = "uncalibrated"
        Case 40962
            pExifTag = "Valid image width"
            pExifField = "PixelXDimension"
        Case 40963
            pExifTag = "Valid image height"
            pExifField = "PixelYDimension"
        Case 40964
            pExifTag = "Related audio file"
            pExifField = "RelatedSoundFile"
        Case 40965
            pExifTag = "Interoperability tag"
            pExifField = "Interoperability"
        Case 41483
            pExifTag = "Flash energy"
            pExifField = "FlashEnergy"
            pDecodedValue = tValues & " Beam Candle Power Seconds (BCPS)"
        Case 41484
            pExifTag = "Spatial frequency response"
            pExifField = "SpatialFrequencyResponse"
        Case 41486
            pExifTag = "Focal plane X resolution"
            pExifField = "FocalPlaneXResolution"
        Case 41487
            pExifTag = "Focal plane Y resolution"
            pExifField = "FocalPlaneYResolution"
        Case 41488
            pExifTag = "Focal plane resolution unit"
            pExifField = "FocalPlaneResolutionUnit"
            If (tValues.Trim.Equals("2")) Then pDecodedValue = "inches"
            If (tValues.Trim.Equals("3")) Then pDecodedValue = "centimeters"
        Case 41492
            pExifTag = "Subject location"
            pExifField = "SubjectLocation"
        Case 41493
            pExifTag = "Exposure index"
            pExifField = "ExposureIndex"
        Case 41495
            pExifTag = "Sensing method"
            pExifField = "SensingMethod"
            If (tValues.Trim.Equals("2")) Then pDecodedValue = "One-chip color area sensor"
            If (tValues.Trim.Equals("3")) Then pDecodedValue = "Two-chip color area sensor"
            If (tValues.Trim.Equals("4")) Then pDecodedValue = "Three-chip color area sensor"
            If (tValues.Trim.Equals("5")) Then pDecodedValue = "Color sequential area sensor"
            If (tValues.Trim.Equals("6")) Then pDecodedValue = "Trilinear sensor"
            If (tValues.Trim.Equals("7")) Then pDecodedValue = "Color sequential linear sensor"
        Case 41728
            pExifTag = "File source"
            pExifField = "FileSource"
            If (tValues.Trim.Equals("3")) Then pDecodedValue = "DSC"
        Case 41729
            pExifTag = "Scene type"
            pExifField = "SceneType"
            If (tValues.Trim.Equals("1")) Then pDecodedValue = "Directly photographed image"
        Case 41730
            pExifTag = "CFA pattern"
            pExifField = "CFAPattern"

            ' GPS IFD
        Case 0
            pExifTag = "GPS tag version"
            pExifField = "GPSVersionID"
        Case 1
            pExifTag = "North or South Latitude"
            pExifField = "GPSLatitudeRef"
        Case 2
            pExifTag = "Latitude"
            pExifField = "GPSLatitude"
        Case 3
            pExifTag = "East or West Longitude"
            pExifField = "GPSLongitudeRef"
        Case 4
            pExifTag = "Longitude"
            pExifField = "GPSLongitude"
        Case 5
            pExifTag = "Altitude reference"
            pExifField = "GPSAltitudeRef"
        Case 6
            pExifTag = "Altitude"
            pExifField = "GPSAltitude"
        Case 7
            pExifTag = "GPS time (atomic clock)"
            pExifField = "GPSTimeStamp"
        Case 8
            pExifTag = "GPS satellites used for measurement"
            pExifField = "GPSSatellites"
        Case 9
            pExifTag = "GPS receiver status"
            pExifField = "GPSStatus"
        Case 10
            pExifTag = "GPS measurement mode"
            pExifField = "GPSMeasureMode"
        Case 11
            pExifTag = "Measurement precision"
            pExifField = "GPSDOP"
        Case 12
            pExifTag = "Speed unit"
            pExifField = "GPSSpeedRef"
        Case 13
            pExifTag = "Speed of GPS receiver"
            pExifField = "GPSSpeed"
        Case 14
            pExifTag = "Reference for direction of movement"
            pExifField = "GPSTrackRef"
        Case 15
            pExifTag = "Direction of movement"
            pExifField = "GPSTrack"
        Case 16
            pExifTag = "Reference for direction of image"
            pExifField = "GPSImgDirectionRef"
        Case 17
            pExifTag = "Direction of image"
            pExifField = "GPSImgDirection"
        Case 18
            pExifTag = "Geodetic survey data used"
            pExifField = "GPSMapDatum"
        Case 19
            pExifTag = "Reference for latitude of destination"
            pExifField = "GPSDestLatitudeRef"
        Case 20
            pExifTag = "Latitude of destination"
            pExifField = "GPSDestLatitude"
        Case 21
            pExifTag = "Reference for longitude of destination"
            pExifField = "GPSDestLongitudeRef"
        Case 22
            pExifTag = "Longitude of destination"
            pExifField = "GPSDestLongitude"
        Case 23
            pExifTag = "Reference for bearing of destination"
            pExifField = "GPSDestBearingRef"
        Case 24
            pExifTag = "Bearing of destination"
            pExifField = "GPSDestBearing"
        Case 25
            pExifTag = "Reference for distance to destination"
            pExifField = "GPSDestDistanceRef"
        Case 26
            pExifTag = "Distance to destination"
            pExifField = "GPSDestDistance"

            ' exif 2.0

        Case 20624
            pExifTag = "Luminance Table"
            pExifField = "LuminanceTable"
        Case 20625
            pExifTag = "Chrominance Table"
            pExifField = "ChrominanceTable"
        ' Ids not listed still get a usable entry. For example, Id 999 yields label "Unknown Tag"
        ' and field "Tag 999", and FieldValue shows the raw string.
        Case Else
            pExifTag = "Unknown Tag"
            pExifField = "Tag " & pPI.Id.ToString
    End Select
    ' Set after the Select, so OriginalValue and the FieldValue fallback both report the undecoded
    ' rendering whichever case ran.
    pValue = tValues
End Function

''' <summary>
''' Turns the item's byte array into text according to its Type code. Multiple values are separated
''' by spaces, and paired values within one element are joined with "-". The result is trimmed, and
''' Decode relies on that for its exact string comparisons.
''' </summary>
Private Function decodeValueTypeByte() As String
    Dim i As Integer
    Dim br As BinaryReader
    Dim tMemStream As MemoryStream
    Dim tRet As New StringBuilder
    With pPI
        ' The branch is chosen by the numeric Type; a type with no Case here leaves the builder
        ' empty, so the method returns an empty string.
        Select Case .Type
            Case 1
                For i = 0 To .Len - 1
                    ' Each byte is written as a decimal number followed by a space; bytes 2 and 1
                    ' give "2 1 ", trimmed to "2 1" at the end.
                    tRet.Append(.Value(i).ToString & " ")
                Next
            Case 2
                For i = 0 To .Len - 1
                    ' Zero bytes are skipped wherever they occur, not only at the end, so embedded
                    ' and trailing nulls never reach the text.
                    If .Value(i) > 0 Then tRet.Append(Chr(.Value(i)))
                Next
            Case 3
                ' BinaryReader reads little-endian, and the loop advances two bytes per value. For
                ' example, bytes 01 00 06 00 give "1 6".
                br = New BinaryReader(New MemoryStream(.Value))
                For i = 0 To .Len - 1 Step 2
                    tRet.Append(br.ReadUInt16.ToString & " ")
                Next
            Case 4
                ' Same pattern as case 3 but four bytes per unsigned value.
                br = New BinaryReader(New MemoryStream(.Value))
                For i = 0 To .Len - 1 Step 4
                    tRet.Append(br.ReadUInt32.ToString & " ")
                Next
            Case 5
                br = New BinaryReader(New MemoryStream(.Value))
                Dim tInt As UInt32
                Dim t2 As UInt32
                Dim tDouble As Double
                ' Each element is eight bytes: an unsigned numerator, then a denominator, divided
                ' as Double. For example, 28 and 10 give 2.8. A zero denominator produces Infinity
                ' or NaN rather than an exception, because this is floating-point division.
                For i = 0 To .Len - 1 Step 8
                    tInt = br.ReadUInt32
                    t2 = br.ReadUInt32
                    tDouble = Double.Parse(tInt.ToString) / Double.Parse(t2.ToString)
                    tRet.Append(tDouble.ToString & " ")
                Next
            Case 6
                br = New BinaryReader(New MemoryStream(.Value))
                For i = 0 To .Len - 1 Step 8
                    ' Both halves of each eight-byte element are printed as raw integers joined by
                    ' "-", with no division performed.
                    tRet.Append(br.ReadUInt32.ToString & "-" & br.ReadUInt32.ToString & " ")
                Next
            Case 7
                For i = 0 To .Len - 1
                    ' Appending a Byte writes its decimal value, so this produces the same
                    ' space-separated number list as case 1. The UserComment and FlashPixVersion
                    ' checks depend on that format.
                    tRet.Append(.Value(i))
                    tRet.Append(" ")
                Next
            Case 8
                Dim t1, t2 As UInt32
                br = New BinaryReader(New MemoryStream(.Value))
                Dim tDouble As Double
                ' Each step consumes sixteen bytes as two rationals, each computed like case 5,
                ' written as "first-second".
                For i = 0 To .Len - 1 Step 16
                    t1 = br.ReadUInt32
                    t2 = br.ReadUInt32
                    tDouble = Double.Parse(t1.ToString) / Double.Parse(t2.ToString)
                    tRet.Append(tDouble.ToString & "-")
                    t1 = br.ReadUInt32
                    t2 = br.ReadUInt32
                    tDouble = Double.Parse(t1.ToString) / Double.Parse(t2.ToString)
                    tRet.Append(tDouble.ToString & " ")
                Next
                br = New BinaryReader(New MemoryStream(.Value))
                For i = 0 To .Len - 1 Step 4
                    tRet.Append(br.ReadInt32)
                    tRet.Append(" ")
                Next
            Case 10

                br = New BinaryReader(New MemoryStream(.Value))
                Dim tD As Double

                For i = 0 To .Len - 1 Step 8
                    ' Signed counterpart of case 5: the numerator and denominator are each read as
                    ' Int32 and divided as Double, so negative values keep their sign.
                    tD = Double.Parse(br.ReadInt32) / Double.Parse(br.ReadInt32)
                    tRet.Append(tD.ToString & " ")

                    tRet.Append(" ")
                Next
        End Select
    End With
    ' Trim removes the trailing separator left by every loop. An empty Value or an unhandled Type
    ' returns an empty string.
    Return tRet.ToString.Trim
End Function

End Class
