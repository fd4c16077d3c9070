Partial Class Inicio

    ' What the start reads from the version and licence answers (Form1_Shown).
    Friend VENDOR As String
    Friend Valor_Licencia As String
    Friend Dias_de_Licencia As Integer
    Friend VIDEOS_TODOS As Integer
    Friend DFINICIO As Integer

    ' The licence's entries, one folder each (<INDEX>, <NOMBRE>, <ARCHIVO>, ...).
    Friend Structure Entrada_Licencia
        Public Index As Integer
        Public Nombre As String
        Public VID_ARCHIVO As String
        Public Image_Tamano As String
        Public Image_Tiempo As String
        Public Image_Animacion As String
        Public VID_FECHA_FIN As String
    End Structure
    Friend Login_List(999) As Entrada_Licencia
    Friend Login_Index As Integer

    ' The PNG / QR list and the other webs list.
    Friend Structure Elemento_PNG
        Public PNG_FICHERO As String
        Public PNG_ARCHIVO As String
        Public QR As String
    End Structure
    Friend LIS_ELEMENTO_LIS(999) As Elemento_PNG
    Friend LIS_ELEMENTO As Integer

    Friend Structure Otra_Web
        Public Nombre As String
        Public Web As String
        Public Orientacion As String
        Public Categoria As String
        Public Texto As String
        Public Color As String
        Public TENANT As String
    End Structure
    Friend Login_Otras_Webs(999) As Otra_Web
    Friend Login_Otra_Webs As Integer

    ' Writes Clave=Valor in the [Seccion] of the INI file Archivo (made when missing).
    Private Sub _INI(ByVal Seccion As String, ByVal Archivo As String, ByVal Clave As String, ByVal Valor As Boolean)
        Try
            Dim Lineas As New List(Of String)
            If IO.File.Exists(Archivo) Then Lineas.AddRange(IO.File.ReadAllLines(Archivo))
            Dim Posicion As Integer = Lineas.IndexOf("[" & Seccion & "]")
            If Posicion < 0 Then
                Lineas.Add("[" & Seccion & "]")
                Posicion = Lineas.Count - 1
            End If
            Posicion += 1
            Do While Posicion < Lineas.Count AndAlso Not Lineas(Posicion).StartsWith("[")
                If Lineas(Posicion).StartsWith(Clave & "=") Then Lineas.RemoveAt(Posicion) Else Posicion += 1
            Loop
            Lineas.Insert(Posicion, Clave & "=" & Valor.ToString)
            IO.File.WriteAllLines(Archivo, Lineas)
        Catch ex As Exception
        End Try
    End Sub

    ' Brings from the server the files of kind Tipo of the licence's entry Indice into its folder,
    ' leaving those already there. The server answers the list, one name a line.
    Private Sub Descargar_Archivos(ByVal Tipo As String, ByVal Indice As Integer)
        Dim Direccion As String = My.Settings.Servidor & "archivos?usuario=" & Net.WebUtility.UrlEncode(ID_USUARIO) & "&nombre=" & Net.WebUtility.UrlEncode(Login_List(Indice).Nombre) & "&tipo=" & Net.WebUtility.UrlEncode(Tipo)
        For Each Linea As String In Split(웹문자열(Direccion), vbCr)
            Dim Archivo As String = IO.Path.GetFileName(Linea.Trim)
            Dim Destino As String = IO.Path.Combine(DirPath & "<CARPETA_VIDEOS>" & Indice, Archivo)
            If Archivo <> "" AndAlso Not IO.File.Exists(Destino) Then
                My.Computer.Network.DownloadFile(Direccion & "&archivo=" & Net.WebUtility.UrlEncode(Archivo), Destino)
            End If
        Next
    End Sub

End Class
