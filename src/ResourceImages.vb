' Placeholder for the program's hidden images. Their data is not part of this project, so each
' GetBitmapNN returns a blank 16 x 16 bitmap that lets the forms that show them open.
Friend NotInheritable Class ResourceImages

    ''' <summary>
    ''' Builds a new 16 x 16 bitmap on every call, so no two callers share one image, and disposing
    ''' the bitmap one control was given leaves the others intact. A new Bitmap of this size starts
    ''' with every pixel transparent, so the image shows nothing.
    ''' </summary>
    Private Shared Function Blank() As Bitmap
        Return New Bitmap(16, 16)
    End Function

    ''' <summary>
    ''' Every GetBitmapNN method hands back its own fresh result from Blank. Nothing is cached here,
    ''' so a caller that keeps the image, as a tool bar button does, owns that object.
    ''' </summary>
    Public Shared Function GetBitmap02() As Bitmap
        Return Blank()
    End Function

    Public Shared Function GetBitmap03() As Bitmap
        Return Blank()
    End Function

    Public Shared Function GetBitmap04() As Bitmap
        Return Blank()
    End Function

    Public Shared Function GetBitmap07() As Bitmap
        Return Blank()
    End Function

    Public Shared Function GetBitmap10() As Bitmap
        Return Blank()
    End Function

    Public Shared Function GetBitmap11() As Bitmap
        Return Blank()
    End Function

    Public Shared Function GetBitmap12() As Bitmap
        Return Blank()
    End Function

    Public Shared Function GetBitmap13() As Bitmap
        Return Blank()
    End Function

    Public Shared Function GetBitmap14() As Bitmap
        Return Blank()
    End Function

    Public Shared Function GetBitmap15() As Bitmap
        Return Blank()
    End Function

    Public Shared Function GetBitmap16() As Bitmap
        Return Blank()
    End Function

    Public Shared Function GetBitmap17() As Bitmap
        Return Blank()
    End Function

    Public Shared Function GetBitmap18() As Bitmap
        Return Blank()
    End Function

    Public Shared Function GetBitmap19() As Bitmap
        Return Blank()
    End Function

    Public Shared Function GetBitmap20() As Bitmap
        Return Blank()
    End Function

    Public Shared Function GetBitmap22() As Bitmap
        Return Blank()
    End Function

    Public Shared Function GetBitmap23() As Bitmap
        Return Blank()
    End Function

    Public Shared Function GetBitmap24() As Bitmap
        Return Blank()
    End Function

    ''' <summary>
    ''' RichTextBrowser.RefreshToolbar gives the link button this image when no link can be removed,
    ''' and GetBitmap30 when one can. Both return the same blank bitmap, so the image gives no cue
    ''' and only the tooltip changes.
    ''' </summary>
    Public Shared Function GetBitmap26() As Bitmap
        Return Blank()
    End Function

    Public Shared Function GetBitmap27() As Bitmap
        Return Blank()
    End Function

    Public Shared Function GetBitmap28() As Bitmap
        Return Blank()
    End Function

    Public Shared Function GetBitmap29() As Bitmap
        Return Blank()
    End Function

    ''' <summary>
    ''' This is the counterpart of GetBitmap26. RefreshToolbar picks between the two by
    ''' IsUnlinkEnabled after every mouse-up and key-up in the editor's document.
    ''' </summary>
    Public Shared Function GetBitmap30() As Bitmap
        Return Blank()
    End Function

    Public Shared Function GetBitmap31() As Bitmap
        Return Blank()
    End Function

    Public Shared Function GetBitmap32() As Bitmap
        Return Blank()
    End Function

    Public Shared Function GetBitmap35() As Bitmap
        Return Blank()
    End Function

    Public Shared Function GetBitmap36() As Bitmap
        Return Blank()
    End Function

    Public Shared Function GetBitmap37() As Bitmap
        Return Blank()
    End Function

    Public Shared Function GetBitmap38() As Bitmap
        Return Blank()
    End Function

    Public Shared Function GetBitmap39() As Bitmap
        Return Blank()
    End Function

    Public Shared Function GetBitmap41() As Bitmap
        Return Blank()
    End Function

    Public Shared Function GetBitmap42() As Bitmap
        Return Blank()
    End Function

    Public Shared Function GetBitmap43() As Bitmap
        Return Blank()
    End Function

    Public Shared Function GetBitmap44() As Bitmap
        Return Blank()
    End Function

    Public Shared Function GetBitmap45() As Bitmap
        Return Blank()
    End Function

    Public Shared Function GetBitmap46() As Bitmap
        Return Blank()
    End Function

    Public Shared Function GetBitmap47() As Bitmap
        Return Blank()
    End Function

    Public Shared Function GetBitmap48() As Bitmap
        Return Blank()
    End Function

    Public Shared Function GetBitmap49() As Bitmap
        Return Blank()
    End Function

    ''' <summary>
    ''' The list ends here. Calling a GetBitmapNN name that this class does not declare fails at
    ''' compile time rather than giving a blank image.
    ''' </summary>
    Public Shared Function GetBitmap55() As Bitmap
        Return Blank()
    End Function

End Class
