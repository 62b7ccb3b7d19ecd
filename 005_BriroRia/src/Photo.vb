Imports System.Drawing.Drawing2D

Public Class Photo

    ''' <summary>
    ''' Resizes the photo given the photo and the new size
    ''' </summary>
    ''' <param name="isourcePhoto">Specified photo to be resized</param>
    ''' <param name="newSize">Width and Height to be resized to</param>
    ''' <returns>Returns the resized photo</returns>
    Public Function ResizePhoto(ByVal isourcePhoto As Bitmap, ByVal newSize As Size) As Bitmap
        ' The returned bitmap belongs to the caller, who must dispose of it.
        Dim newPhoto = New Bitmap(CType(isourcePhoto, Image), newSize.Width, newSize.Height)

        ' Create a graphics variable to draw the new bitmap
        Dim g As Graphics = Graphics.FromImage(CType(newPhoto, Image))

        ' Set resolution
        isourcePhoto.SetResolution(96, 96)

        ' Set interpolation mode to high quality
        g.InterpolationMode = InterpolationMode.HighQualityBicubic

        ' Draw the resized image to the graphics
        g.DrawImage(CType(isourcePhoto, Image), 0, 0, newSize.Width, newSize.Height)
        g.Dispose()

        Return newPhoto
    End Function

    ''' <summary>
    ''' Used to crop a bitmap
    ''' </summary>
    ''' <returns>A cropped Bitmap</returns>
    Public Function CropPhoto(ByVal inputPhoto As Bitmap, ByVal cropShape As Rectangle) As Bitmap
        ' The result is always 24-bit RGB, so any transparency is lost. Parts of cropShape that
        ' lie outside inputPhoto stay black. A zero width or height makes the Bitmap constructor
        ' throw.
        Dim croppedImage As New Bitmap(cropShape.Width, cropShape.Height, Drawing.Imaging.PixelFormat.Format24bppRgb)
        Dim croppedPhoto As Graphics = Graphics.FromImage(croppedImage)
        croppedPhoto.DrawImage(inputPhoto, New Rectangle(0, 0, cropShape.Width, cropShape.Height), cropShape, GraphicsUnit.Pixel)
        croppedPhoto.Dispose()
        Return croppedImage
    End Function


End Class
