' Resizes and crops GDI+ bitmaps. Each method builds a new bitmap, draws into it through a
' Graphics object that it disposes before returning, and hands the new bitmap to the caller. The
' methods share no state.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging


Public Class Photo

    Public Function ResizePhoto(ByVal isourcePhoto As Bitmap, ByVal newSize As Size) As Bitmap
        Dim sourcePhoto As New Bitmap(isourcePhoto, newSize.Width, newSize.Height)
        Dim g As Graphics = Graphics.FromImage(sourcePhoto)
        ' This changes the DPI of the caller's bitmap, not only the copy.
        isourcePhoto.SetResolution(96.0F, 96.0F)
        g.InterpolationMode = InterpolationMode.HighQualityBicubic
        g.DrawImage(isourcePhoto, 0, 0, newSize.Width, newSize.Height)
        g.Dispose()
        Return sourcePhoto
    End Function

    Public Function ResizePhoto1(ByVal iSourcePhoto As Bitmap, ByVal newSize As Size) As Bitmap
        ' Width and height are swapped here, so a 200x100 newSize gives a bitmap 100 wide and 200
        ' tall.
        Dim sourcePhoto As New Bitmap(iSourcePhoto, newSize.Height, newSize.Width)
        Dim g As Graphics = Graphics.FromImage(sourcePhoto)
        iSourcePhoto.SetResolution(96.0F, 96.0F)
        g.InterpolationMode = InterpolationMode.HighQualityBicubic
        g.DrawImage(sourcePhoto, 0, 0, newSize.Height, newSize.Width)
        g.Dispose()
        Return sourcePhoto
    End Function

    Public Function CropPhoto(ByVal inputPhoto As Bitmap,
                          ByVal cropShape As Rectangle) As Bitmap

        ' 24bpp RGB has no alpha channel, so the crop is opaque.
        Dim outputImage As Bitmap = New Bitmap(cropShape.Width,
                                               cropShape.Height,
                                               PixelFormat.Format24bppRgb)

        Dim g As Graphics = Graphics.FromImage(outputImage)
        ' Copies the cropShape region of the input to the output's origin at a 1:1 pixel scale.
        g.DrawImage(inputPhoto,
                New Rectangle(0, 0, cropShape.Width, cropShape.Height),
                cropShape,
                GraphicsUnit.Pixel)

        g.Dispose()

        Return outputImage

    End Function

End Class
