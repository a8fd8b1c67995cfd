''' <summary>
''' An OpenKore field file (.fld): the width and the height as unsigned 16-bit little-endian
''' numbers, then one byte a cell, row after row from y = 0, the south edge. Cells 0 and 3 are
''' walkable, every other value is blocked.
''' </summary>
Public Class Field
    Private width As Integer
    Private height As Integer
    Private cells() As Byte

    Public Sub ReadFieldFile(ByVal path As String)
        Dim data() As Byte = System.IO.File.ReadAllBytes(path)
        width = data(0) Or (CInt(data(1)) << 8)
        height = data(2) Or (CInt(data(3)) << 8)
        cells = data
    End Sub

    ''' <summary>
    ''' Paints the field with y = 0 at the bottom and a red dot at (x, y), large enough to see when
    ''' the picture box stretches the map.
    ''' </summary>
    Public Function PaintLocation(ByVal x As Integer, ByVal y As Integer) As Bitmap
        Dim map As New Bitmap(width, height)
        For row As Integer = 0 To height - 1
            For col As Integer = 0 To width - 1
                Dim cell As Byte = cells(4 + row * width + col)
                If cell = 0 Or cell = 3 Then
                    map.SetPixel(col, height - 1 - row, Color.White)
                Else
                    map.SetPixel(col, height - 1 - row, Color.DimGray)
                End If
            Next
        Next

        Dim radius As Integer = Math.Max(2, Math.Max(width, height) \ 60)
        Using g As Graphics = Graphics.FromImage(map)
            g.FillEllipse(Brushes.Red, x - radius, height - 1 - y - radius, radius * 2 + 1, radius * 2 + 1)
        End Using
        Return map
    End Function
End Class
