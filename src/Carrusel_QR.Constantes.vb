Partial Class Carrusel_QR

    ' The QR picture is kept as <working folder>\codigo_qr.png.
    Private Const NOM_img_qr As String = "codigo_qr"
    Private Const punto As String = "."

    ' Working folder: the base folder.
    Private Shared ReadOnly Property path_fich_parcial_xm As String
        Get
            Return DirPath & IO.Path.DirectorySeparatorChar
        End Get
    End Property

    ' Leaves the logo Archivo of the folder of Destino (the QR picture) beside it as
    ' <Nombre>_qr.bmp, where the logo is read from; a copy already there stays unless
    ' Sobrescribir.
    Private Sub graba_carrega_img_pdf_qr(ByVal Nombre As String, ByVal Destino As String, ByVal Archivo As String, ByVal Sobrescribir As Boolean)
        Dim Carpeta As String = IO.Path.GetDirectoryName(Destino)
        Dim Logo As String = IO.Path.Combine(Carpeta, Nombre & "_qr.bmp")
        If Sobrescribir OrElse Not IO.File.Exists(Logo) Then
            Using Imagen As New Bitmap(IO.Path.Combine(Carpeta, Archivo))
                Imagen.Save(Logo, Imaging.ImageFormat.Bmp)
            End Using
        End If
    End Sub

End Class
