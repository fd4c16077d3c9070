Partial Public Class Videos_Servidor

    ''' <summary>
    ''' One video of the server's catalogue. Item_Familia is the screen orientation it is made
    ''' for (as Carpetas().Carpeta_Orientacion), Item_Categoria its category, Item_Archivo_Low the
    ''' file name; the file is at conf1.httpsDirectorio_Listing &amp; familia/categoría/archivo,
    ''' and its thumbnail (same name, .png) in DirPath\Items\Videos.
    ''' </summary>
    Public Structure Video_Catalogo
        Public Item_Familia As String
        Public Item_Categoria As String
        Public Item_Archivo_Low As String
        Public Item_Pic As PictureBox
    End Structure

    ' The catalogue (1 to CTV_Modelo_Items_tot), filled from the server by Cargar_Catalogo.
    ' Videos reads the item chosen here (Video_Seleccionado).
    Public Shared CTV_Modelo_Items(999) As Video_Catalogo
    Public Shared CTV_Modelo_Items_tot As Integer

    ' Tags of the server's list, a video a line (the server stand-in writes them with these names).
    Friend Const Etiqueta_Familia As String = "familia"
    Friend Const Etiqueta_Categoria As String = "categoria"
    Friend Const Etiqueta_Archivo As String = "archivo"

    ''' <summary>
    ''' Fills the catalogue from the server's list (conf1.httpsDirectorio_Listing) and brings the
    ''' thumbnails it lacks into DirPath\Items\Videos. The form's Load starts it, because the
    ''' category buttons and the thumbnails are built from the catalogue right after.
    ''' </summary>
    Public Shared Sub Cargar_Catalogo()
        Dim Miniaturas As String = IO.Path.Combine(DirPath, "Items", "Videos") & IO.Path.DirectorySeparatorChar
        IO.Directory.CreateDirectory(Miniaturas)
        CTV_Modelo_Items_tot = 0
        For Each Linea As String In CStr(문자열다운로드(conf1.httpsDirectorio_Listing)).Split(CChar(vbLf))
            If 태그값(Linea, Etiqueta_Archivo) = "" Then Continue For
            CTV_Modelo_Items_tot += 1
            With CTV_Modelo_Items(CTV_Modelo_Items_tot)
                .Item_Familia = 태그값(Linea, Etiqueta_Familia)
                .Item_Categoria = 태그값(Linea, Etiqueta_Categoria)
                .Item_Archivo_Low = 태그값(Linea, Etiqueta_Archivo)
                파일다운로드(conf1.httpsDirectorio_Listing & .Item_Familia & conf1.slash & .Item_Categoria & conf1.slash, Miniaturas, .Item_Archivo_Low.Replace(".mp4", ".png"), False)
            End With
        Next
    End Sub

End Class
