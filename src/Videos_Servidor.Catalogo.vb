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

    ' The catalogue (1 to CTV_Modelo_Items_tot), filled by whoever loads it from the server.
    ' Videos reads the item chosen here (Video_Seleccionado).
    Public Shared CTV_Modelo_Items(999) As Video_Catalogo
    Public Shared CTV_Modelo_Items_tot As Integer

End Class
