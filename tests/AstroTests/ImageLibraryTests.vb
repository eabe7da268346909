Imports VALRILINImage

Public Class ImageLibraryTests

    <Fact>
    Public Sub getImage_ReturnsTheStoredPictureOrThePlaceholder()
        Dim lib1 As New VALRILINImage.VALRILINImage
        ' The stored placeholders are 64x48; the library's own "no image" picture is 120x90.
        Assert.Equal(New Size(64, 48), lib1.getImage("42", imageType.messier).Size)
        Assert.Equal(New Size(120, 90), lib1.getImage("41", imageType.messier).Size)
        ' The catalogue prefix and spaces are stripped before the lookup.
        Assert.Equal(New Size(64, 48), lib1.getImage("NGC 224", imageType.ngc).Size)
        Assert.Equal(New Size(64, 48), lib1.getImage("IC 434", imageType.ic).Size)
        ' The type is part of the key.
        Assert.Equal(New Size(120, 90), lib1.getImage("224", imageType.caldwell).Size)
    End Sub

End Class
