' Stand-in for the ActiveX TIFF viewer control (AxTIFFVIEWERLib.AxTiffViewer), which needs COM
' and cannot be had here. It shows, counts and exports the pages of a TIFF file through
' System.Drawing, reading the file through System.IO so that MONO_IOMAP maps its path.
Public Class AxTiffViewer
    Inherits System.Windows.Forms.PictureBox

    Public Property OcxState As System.Windows.Forms.AxHost.State

    ''' <summary>
    ''' Shows page <paramref name="page"/> of the file, counting from 1.
    ''' </summary>
    Public Sub LoadTiffPage(ByVal path As String, ByVal page As Integer)
        Me.Image = ReadPage(path, page)
    End Sub

    Public Function GetTiffPageCount(ByVal path As String) As Integer
        Using stream As System.IO.Stream = System.IO.File.OpenRead(path), img As System.Drawing.Image = System.Drawing.Image.FromStream(stream)
            Return img.GetFrameCount(System.Drawing.Imaging.FrameDimension.Page)
        End Using
    End Function

    ''' <summary>
    ''' Writes page <paramref name="page"/> of the file to target & "." & format in lower case,
    ''' encoded as that format: BMP, GIF, JPG, PNG or TIF.
    ''' </summary>
    Public Sub ExportTiffPage(ByVal path As String, ByVal target As String, ByVal format As String, ByVal page As Integer)
        Dim encoding As System.Drawing.Imaging.ImageFormat = Nothing
        Select Case format
            Case "BMP" : encoding = System.Drawing.Imaging.ImageFormat.Bmp
            Case "GIF" : encoding = System.Drawing.Imaging.ImageFormat.Gif
            Case "JPG" : encoding = System.Drawing.Imaging.ImageFormat.Jpeg
            Case "PNG" : encoding = System.Drawing.Imaging.ImageFormat.Png
            Case "TIF" : encoding = System.Drawing.Imaging.ImageFormat.Tiff
        End Select
        Using pageImage As System.Drawing.Image = ReadPage(path, page)
            pageImage.Save(target & "." & format.ToLower(), encoding)
        End Using
    End Sub

    Private Shared Function ReadPage(ByVal path As String, ByVal page As Integer) As System.Drawing.Bitmap
        Using stream As System.IO.Stream = System.IO.File.OpenRead(path), img As System.Drawing.Image = System.Drawing.Image.FromStream(stream)
            img.SelectActiveFrame(System.Drawing.Imaging.FrameDimension.Page, page - 1)
            Return New System.Drawing.Bitmap(img)
        End Using
    End Function
End Class
