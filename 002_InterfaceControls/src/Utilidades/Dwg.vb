' Extracts a preview image from a drawing file. An offset near the start of the file leads to a
' table of images, whose entries are read in turn until the first entry of type 2 or 6 becomes a
' Bitmap with its default transparent colour cleared. Type 2 data starts at its info header, so a
' bitmap file header is built in memory in front of it before GDI+ reads it. Type 6 data is handed
' to Bitmap.FromStream unchanged. Nothing is returned when the table has fewer than two entries,
' when a type 3 entry comes first, or when no entry matches.
Imports System
Imports System.Collections.Generic
Imports System.Drawing.Imaging
Imports System.Linq
Imports System.IO
Imports System.Windows.Forms

Namespace Utilidades
Public Class dwg


    '/// <summary>
    '/// Gets a bitmap with transparency from an AutoCAD drawing.
    '/// </summary>
    '/// <param name="fileName">The path and filename of the drawing.</param>
    '/// <returns>The bitmap of the drawing.</returns>
    Public Shared Function GetBitmap(ByVal fileName As String) As Bitmap
        Using fstream As New System.IO.FileStream(fileName, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
            Using binReader As New System.IO.BinaryReader(fstream)
                fstream.Seek(13, SeekOrigin.Begin)
                ' The Int32 stored at offset 13, plus 20, gives the position of the image table.
                fstream.Seek(20 + binReader.ReadInt32(), SeekOrigin.Begin)
                Dim numberOfImages As Byte = binReader.ReadByte()

                If numberOfImages <= 1 Then Return Nothing


                ' Each entry is one type byte followed by a start offset and a size, both Int32.
                ' The loop only moves past entries of other types, because types 2, 6 and 3 all
                ' return.
                For i As Short = 1 To numberOfImages
                    Dim imageType As Byte = binReader.ReadByte()
                    Dim imageStart As Integer = binReader.ReadInt32()
                    Dim imageSize As Integer = binReader.ReadInt32()

                    ' for AutoCad images...
                    If imageType = 2 Then
                        ' code to copy autocad images from stream
                        ' as bitmap with transparency...
                        ' The bit count and the image size are read from the image's own header.
                        fstream.Seek(imageStart, SeekOrigin.Begin)
                        binReader.ReadBytes(14)
                        Dim bitCount As UShort = binReader.ReadUInt16()
                        binReader.ReadBytes(4)
                        Dim pixelDataSize As UInteger = binReader.ReadUInt32()
                        fstream.Seek(imageStart, SeekOrigin.Begin)

                        Dim imageData As Byte() = binReader.ReadBytes(imageSize)
                        Dim palsize As UInteger
                        ' 16 o 256 cols
                        If bitCount < 9 Then
                            ' The palette takes 4 bytes per colour: bitCount 8 gives 256 × 4 = 1024
                            ' bytes, and bitCount 4 gives 64.
                            palsize = CUInt((Math.Pow(2, bitCount) * 4))
                        Else
                            palsize = 0
                        End If

                        Using msin As New MemoryStream()
                            Using stmW As New BinaryWriter(msin)

                                ' Writes the 14-byte file header: the signature, the total size,
                                ' two reserved words, and the pixel-data offset, which lies after
                                ' 54 bytes of file and info header plus the palette. For bitCount
                                ' 8 and 10000 bytes of pixels, the size is 54 + 1024 + 10000 =
                                ' 11078 and the offset is 1078.
                                stmW.Write(CUShort(&H4D42))
                                stmW.Write(54UI + palsize + pixelDataSize)
                                stmW.Write(CUShort(0))
                                stmW.Write(CUShort(0))
                                stmW.Write(54UI + palsize)
                                stmW.Write(imageData)
                                Dim retImg As New Bitmap(msin)
                                retImg.MakeTransparent()
                                Return retImg
                            End Using
                        End Using

                    ElseIf imageType = 6 Then
                        fstream.Seek(imageStart, SeekOrigin.Begin)
                        Using imageStream As New MemoryStream()

                            fstream.CopyTo(imageStream, imageStart)

                            Dim imgexit As Bitmap = CType(System.Drawing.Bitmap.FromStream(imageStream), Bitmap)
                            imgexit.MakeTransparent()


                            Return imgexit
                        End Using
                    ElseIf imageType = 3 Then
                        Return Nothing
                    End If

                Next
            End Using
        End Using



        Return Nothing

    End Function
End Class
End Namespace
