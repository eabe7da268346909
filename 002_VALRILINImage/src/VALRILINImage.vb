' Looks up a stored picture by code and type through a SQL Server CE table adapter, then decodes
' the bytes into an Image. When no bytes come back, a bundled placeholder image is returned
' instead.
Imports System.IO
Imports System.Drawing
Imports System.Data.SqlServerCe

Public Class VALRILINImage

    Public Function getImage(pID As String, pType As imageType) As Image

        Dim imageBytes As Byte() = Nothing
        ' Every space and every "NGC" or "IC" is removed, so "NGC 224" becomes "224" before the
        ' lookup.
        Dim id = pID.Replace(" ", "")
        id = id.Replace("NGC", "")
        id = id.Replace("IC", "")

        imageBytes = getImageFromDB(id, pType)

        ' A lookup that finds no bytes gives the placeholder instead of an error.
        If imageBytes Is Nothing Then
            Return My.Resources.NoImageAvailable
        End If

        Return imageFromByteArray(imageBytes)

    End Function

    Private Function getImageFromDB(pCode As String, pType As imageType) As Byte()

        Dim dbImage As New VALRILINImagesDataSetTableAdapters.imagesTableAdapter
        Dim type = ""

        ' Enum values are mapped to the type text used in the query.
        Select Case pType
            Case imageType.messier
                type = "MESSIER"
            Case imageType.caldwell
                type = "CALDWELL"
            Case imageType.ngc
                type = "NGC"
            Case imageType.ic
                type = "IC"
            Case imageType.planet
                type = "PLANET"
        End Select

        Return CType(dbImage.getImageByCodeAndType(pCode, type), Byte())
    End Function

    Private Function imageFromByteArray(pBytes As Byte()) As Image

        Dim ms As New MemoryStream(pBytes, 0, pBytes.Length)
        ms.Write(pBytes, 0, pBytes.Length)
        ' The stream is left open, since GDI+ needs its source stream for as long as the Image is
        ' used.
        Return Image.FromStream(ms, True)

    End Function

End Class
