' Converts between char arrays and byte arrays at one byte per character, using the VB Asc and Chr
' functions instead of a System.Text encoding.
Imports System.Text
''' <summary>
''' Classe per codificare e decodificare stringhe ASCII
''' </summary>
Public Class ASCII8Encoding

        Public Function GetBytes(ByVal CharsArray() As Char) As Byte()
                Dim lngCount As Long
                ' GetUpperBound gives the last index, so Bytes(lngTotal) holds one byte per char,
                ' and an empty array gives -1 and an empty result.
                Dim lngTotal As Long = CharsArray.GetUpperBound(0)
                Dim Bytes(lngTotal) As Byte

                For lngCount = 0 To lngTotal
                        Bytes(lngCount) = Asc(CharsArray(lngCount))
                Next
                Return Bytes
        End Function

        Public Function GetString(ByVal ByteArray() As Byte, ByVal StartIndex As Long, ByVal Lenght As Long) As String
                Dim lngCount As Long
                Dim MyStrBuilder As StringBuilder = New StringBuilder

                ' For example, StartIndex 2 and Lenght 3 read indexes 2 to 4, and Lenght 0 returns
                ' an empty string.
                For lngCount = StartIndex To StartIndex + Lenght - 1
                        MyStrBuilder.Append(Chr(ByteArray(lngCount)))
                Next
                GetString = MyStrBuilder.ToString

        End Function

End Class
