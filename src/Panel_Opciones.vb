''' <summary>
''' Runs the main options form. It loads the folder table from the web service into the shared
''' Carpetas array, lists the folders in ListView_Carpetas under one of two filters, and previews
''' the chosen folder's carousel in WebBrowser_Carrusel. The shared index Cliente_Visualizado_id
''' ties these together: the list, the five client buttons and the edit handler set it, and
''' Ver_Cliente reads it to pick what to show. Adding or editing a folder sends a request to ws_url.
''' Only when the reply's DB_Resultado value equals ValorOK does the form call Recargar_Carpetas and
''' then Listar_Carpetas, in that order, so the list is rebuilt from fresh slots. Configurado picks
''' the layout: 0 shows the admin panels and 1 shows the user panel with client buttons.
''' </summary>
Public Class Panel_Opciones
    ''' <summary>
    ''' Holds slots 0 to 5, but only 1 to 5 are filled, so a button's index matches its Tag and the
    ''' folder slot it shows; slot 0 stays Nothing.
    ''' </summary>
    Private Botones(5) As Button
    ''' <summary>
    ''' Filter for Listar_Carpetas: 1 lists active folders (Carpeta_Operacion equals No_Activa), 2
    ''' lists informative ones (any other value).
    ''' </summary>
    Private Solo_Activos As Integer
#Region "INICIO"

    Private Sub Panel_Opciones_Load(sender As Object, e As EventArgs) Handles Me.Load
        Label_Version.Text = Codigo_Version
        ' Runs before the layout switch so id_carpetas and Carpetas are filled when the client
        ' buttons read them below.
        Recargar_Carpetas()
        ' Set before Listar_Carpetas at the end of Load, so the first listing uses the active
        ' filter and highlights Boton_Opcion_1.
        Solo_Activos = 1
        Select Case Configurado
            Case 0
                Panel_Usuario.Visible = False
                Panel_Admin.Visible = True
                Panel_Admin_Opciones.Visible = True
            Case 1
                Panel_Usuario.Visible = True
                Panel_Admin.Visible = False
                Panel_Admin_Opciones.Visible = False
                Botones(1) = Boton_Cliente_1
                Boton_Cliente_1.Tag = 1
                Botones(2) = Boton_Cliente_2
                Boton_Cliente_2.Tag = 2
                Botones(3) = Boton_Cliente_3
                Boton_Cliente_3.Tag = 3
                Botones(4) = Boton_Cliente_4
                Boton_Cliente_4.Tag = 4
                Botones(5) = Boton_Cliente_5
                Boton_Cliente_5.Tag = 5

                ' Shows a button only for slots that exist; with id_carpetas = 3, buttons 1 to 3
                ' show name and locator on two lines, and buttons 4 and 5 are hidden.
                For i = 1 To 5
                    If id_carpetas >= i Then
                        Botones(i).Text = Carpetas(i).Carpeta_Nombre & vbCrLf & Carpetas(i).Carpeta_Localizador
                        Botones(i).Visible = True
                    Else
                        Botones(i).Visible = False
                    End If
                Next
                ' Default selection; Listar_Carpetas below replaces it with the first listed
                ' folder when any folder passes the filter.
                Cliente_Visualizado_id = 1
        End Select
        Listar_Carpetas()

    End Sub

    Public Sub Listar_Carpetas()
        Try
            ' Marks the active filter button green and white and dims the other, so the colours
            ' always match Solo_Activos.
            If Solo_Activos = 1 Then
                Boton_Opcion_1.P_Color_Fondo = Color.Green
                Boton_Opcion_1.P_texto_Color = Color.White
                Boton_Opcion_2.P_Color_Fondo = Color.SlateGray
                Boton_Opcion_2.P_texto_Color = Color.LightGray
            Else
                Boton_Opcion_1.P_Color_Fondo = Color.SlateGray
                Boton_Opcion_1.P_texto_Color = Color.LightGray
                Boton_Opcion_2.P_Color_Fondo = Color.Green
                Boton_Opcion_2.P_texto_Color = Color.White
            End If

            ListView_Carpetas.Items.Clear()
            ListView_Carpetas.View = View.Details
            ListView_Carpetas.FullRowSelect = True
            ' Columns are cleared and added again on each call; without the clear, every refresh
            ' would append another pair of columns.
            ListView_Carpetas.Columns.Clear()
            ListView_Carpetas.Columns.Add("Nombre", 300, HorizontalAlignment.Left)
            ListView_Carpetas.Columns.Add("Localizador", 300, HorizontalAlignment.Left)
            Dim Carpetas_Visibles As Integer = 0
            ' Only slots 1 to id_carpetas are read, so entries left from an earlier, longer load
            ' are ignored.
            For i = 1 To id_carpetas
                Select Case Solo_Activos
                    Case 1 'Activas
                        If Carpetas(i).Carpeta_Operacion = No_Activa Then
                            Carpetas_Visibles = Carpetas_Visibles + 1
                            Dim item As New ListViewItem
                            ' The Tag keeps the Carpetas slot index, not the row position, so a
                            ' selection maps back to the right folder after filtering or sorting.
                            item.Tag = i
                            item.Text = Carpetas(i).Carpeta_Nombre
                            item.SubItems.Add(Carpetas(i).Carpeta_Localizador)
                            ListView_Carpetas.Items.Add(item)
                        End If
                    Case 2 'Informativas
                        If Carpetas(i).Carpeta_Operacion <> No_Activa Then
                            Carpetas_Visibles = Carpetas_Visibles + 1
                            Dim item As New ListViewItem
                            item.Tag = i
                            ' Informative rows show the name and zone of the
                            ' Tabla_paneles_guardieros entry that 항목번호찾기 returns for the folder's
                            ' Carpeta_Operacion, not the folder's own name and locator.
                            Dim Guardiero_id As Integer = 항목번호찾기(Carpetas(i).Carpeta_Operacion)
                            item.Text = Tabla_paneles_guardieros(Guardiero_id).Nombre
                            item.SubItems.Add(Tabla_paneles_guardieros(Guardiero_id).Zona)
                            ListView_Carpetas.Items.Add(item)
                        End If
                End Select
            Next

            ' With no visible rows, nothing is selected and Ver_Cliente is not called, so the
            ' preview keeps showing the previous folder.
            If Carpetas_Visibles > 0 Then
                ListView_Carpetas.Items(0).Selected = True
                Cliente_Visualizado_id = ListView_Carpetas.Items(0).Tag
                Ver_Cliente()
            End If
        Catch ex As Exception
            ' Any failure while building the list, such as a bad index into
            ' Tabla_paneles_guardieros, is only shown in a message box; rows added before it stay
            ' in the list.
            MsgBox(ex.Message)
        End Try
    End Sub

#End Region

    Public Sub Ver_Cliente()
        Try
            ' The client buttons are recoloured only in the user layout, because Botones is filled
            ' only when Configurado is 1.
            Select Case Configurado
                Case 1
                    ' Highlights the button whose index equals Cliente_Visualizado_id; when the id
                    ' is above 5, every button is dimmed.
                    For i = 1 To 5
                        If i = Cliente_Visualizado_id Then
                            Botones(i).BackColor = Color.Green
                            Botones(i).ForeColor = Color.White
                        Else
                            Botones(i).BackColor = Color.SlateGray
                            Botones(i).ForeColor = Color.LightGray
                        End If
                    Next
            End Select

            ' The carousel button shows the folder mode, plus a second line with Apagar when
            ' Carpeta_ST equals encendido.
            Boton_Carrusel.P_Texto = Carpetas(Cliente_Visualizado_id).Carpeta_Modo
            If Carpetas(Cliente_Visualizado_id).Carpeta_ST = encendido Then
                Boton_Carrusel.P_Texto = Boton_Carrusel.P_Texto & vbCrLf & Apagar
            End If

            Select Case Carpetas(Cliente_Visualizado_id).Carpeta_Modo
                Case Web
                    ' In Web mode the preview is a remote page, addressed by concatenating the
                    ' configurator id and the folder name into the carousel URL.
                    WebBrowser_Carrusel.Navigate(Web_Carrusel & id_configurador & web_Carrusel_id & Carpetas(Cliente_Visualizado_id).Carpeta_Nombre & Actualizar_Web_Carrusel)

                Case Carrusel_com_HTML
                    Try
                        ' The carousel file is read per folder index, not per Carpeta_ID, so it
                        ' follows the slot number that the reload in Añadir_carpeta and the edit
                        ' handler assigns. When the file is missing or can't be read, the preview is
                        ' left blank rather than showing the previous folder.
                        Dim Codigo_web As String = Decodificar(IO.File.ReadAllText(Ruta_app & Carpetas_app & Cliente_Visualizado_id & Carrusel_HTML), clave_encriptacion_aplicacion, Semilla_encriptacion_aplicacion)
                        ' ComillaBajaHTML, ComillaAltaHTML and Ampersan are all turned into
                        ' ComillaHTML before the decoded code is embedded in the page.
                        Codigo_web = Codigo_web.Replace(ComillaBajaHTML, ComillaHTML).Replace(ComillaAltaHTML, ComillaHTML).Replace(Ampersan, ComillaHTML)
                        Dim path_web As String = "file:///" & Ruta_app & Carpetas_app & Cliente_Visualizado_id & Carpetas_app_index & Codigo_web
                        ' The page zoom scales a 1200-pixel-wide layout to the browser width less
                        ' 20; with a width of 620, factor = 600 / 1200 = 0.5.
                        Dim html As String = "<html><body style=""background-color: rgb(0, 0, 0);"">" & path_web & "<script type=""text/javascript"">" & vbCrLf &
                                                   "function screenResize() {" & vbCrLf &
                                                   "var width = " & WebBrowser_Carrusel.Width - 20 & ";" & vbCrLf &
                                                   "var factor = width / 1200.0;" & vbCrLf &
                                                   "document.body.style.zoom = factor;" & vbCrLf &
                                                   "}" & vbCrLf &
                                                   "screenResize();" & vbCrLf &
                                                   "window.addEventListener('resize', screenResize);" & vbCrLf &
                                                   "</script></body></html>"
                        WebBrowser_Carrusel.DocumentText = html
                    Catch ex As Exception
                        WebBrowser_Carrusel.DocumentText = String.Empty
                    End Try
            End Select
        Catch ex As Exception
            ' Errors outside the HTML branch, such as an index out of range in Carpetas, end in a
            ' message box instead of clearing the preview.
            MsgBox(ex.Message)
        End Try

    End Sub
    Private Sub Boton_Carrusel_Load(sender As Object, e As EventArgs) Handles Boton_Carrusel.Load

    End Sub

    Private Sub Boton_Carrusel_Click(sender As Object, e As EventArgs) Handles Boton_Carrusel.Click

        ' Web folders open Carrusel_Conf and then reload the browser after a 500 ms pause on the
        ' UI thread; HTML carousel folders open Carrusel without reloading the preview.
        Select Case Carpetas(Cliente_Visualizado_id).Carpeta_Modo
            Case Web
                Carrusel_Conf.ShowDialog()
                Threading.Thread.Sleep(500)
                WebBrowser_Carrusel.Refresh()
            Case Carrusel_com_HTML
                Carrusel.ShowDialog()
        End Select


    End Sub

    Private Sub Boton_Cliente_Click(sender As Object, e As EventArgs) Handles Boton_Cliente_5.Click, Boton_Cliente_4.Click, Boton_Cliente_3.Click, Boton_Cliente_2.Click, Boton_Cliente_1.Click
        ' The Tag set in Load (1 to 5) is the Carpetas slot, read late-bound from sender.
        Cliente_Visualizado_id = sender.Tag
        Ver_Cliente()
    End Sub


    ''' <summary>
    ''' Declared WithEvents so that assigning the loaded document hooks Doc_Carrusel_Click to clicks
    ''' inside the preview.
    ''' </summary>
    Private WithEvents doc_carrusel As HtmlDocument
    Private Sub WB_Datos_DocumentCompleted(ByVal sender As Object, ByVal e As WebBrowserDocumentCompletedEventArgs) Handles WebBrowser_Carrusel.DocumentCompleted
        ' Compares the browser's own URL with the event URL, so completed events for frames inside
        ' the page don't replace doc_carrusel.
        If WebBrowser_Carrusel.Url.Equals(e.Url) Then
            doc_carrusel = WebBrowser_Carrusel.Document

        End If
    End Sub

    Private Sub Doc_Carrusel_Click(sender As Object, e As HtmlElementEventArgs) Handles doc_carrusel.Click
        ' Gives a click inside the preview the same result as a click on Boton_Carrusel.
        Select Case Carpetas(Cliente_Visualizado_id).Carpeta_Modo
            Case Web
                Carrusel_Conf.ShowDialog()
                Threading.Thread.Sleep(500)
                WebBrowser_Carrusel.Refresh()
            Case Carrusel_com_HTML
                Carrusel.ShowDialog()
        End Select
    End Sub


    Public Sub Añadir_carpeta()
        ' The name and locator are preset to No_Activa so a dialog left unchanged is caught by the
        ' check below and nothing is sent.
        Panel_Carpetas.Carpeta_nombre = No_Activa
        Panel_Carpetas.Localizador = No_Activa
        Panel_Carpetas.Operacion = añadir
        Panel_Carpetas.ShowDialog()
        Dim Carpeta_nombre As String = Limpiar_Texto(Panel_Carpetas.Carpeta_nombre)
        If Carpeta_nombre <> No_Activa AndAlso Panel_Carpetas.stat = True Then
            ' The duplicate check ignores case: "Tienda" and "TIENDA" count as the same folder,
            ' and the add stops at the first match.
            For i = 1 To id_carpetas
                If Carpetas(i).Carpeta_Nombre.ToUpper = Carpeta_nombre.ToUpper Then
                    MsgBox(Carpeta_ya_Existe)
                    Exit Sub
                End If
            Next

            Dim datos As New Text.StringBuilder
            datos.Append(태그생성(DB_Configurador, Configurador))
            datos.Append(태그생성(DB_Operacion, Operacion_Modificar_Carpeta))
            datos.Append(태그생성(DB_Codigo_Configurador, Codigo_Configurador))
            datos.Append(태그생성(DB_Carpeta_Nombre, Carpeta_nombre))
            datos.Append(태그생성(DB_Carpeta_Local, Panel_Carpetas.Localizador))
            ' The request is encrypted with 암호화, URL-encoded and appended to ws_url; anything
            ' other than ValorOK in the DB_Resultado value of the reply stops here without
            ' reloading.
            Dim resultado_conexion As String = 태그값(웹문자열(ws_url & System.Net.WebUtility.UrlEncode(암호화(datos.ToString))), DB_Resultado, No_Activa)
            If resultado_conexion <> ValorOK Then
                MsgBox(Conexion_Error)
                Exit Sub
            End If

            ' Reload comes before listing so the new folder gets a slot and appears in the
            ' refreshed list.
            Recargar_Carpetas()
            Listar_Carpetas()
        End If
    End Sub

    ' Reloads the folder list from the server's table, on opening and after an add or a modification.
    Private Sub Recargar_Carpetas()
        Dim dataconfig As String = 웹문자열(ws_url_tablas & Tablas_Configurador)
        ' Slots are renumbered from 1 on each reload in the order the server returns them, so a
        ' folder's slot can change while its Carpeta_ID stays.
        id_carpetas = 0
        Dim tablas() As String = Split(태그값(dataconfig, Operacion_Modificar_Carpeta, No_Activa), Searcher_Split)
        For Each tabla As String In tablas
            Dim numero As String = 태그값(tabla, Searcher_ID, No_Activa)
            ' A record counts only when its Searcher_ID value is numeric and nonzero; records with
            ' "0" or text there are skipped and take no slot.
            If Val(numero) Then
                id_carpetas = id_carpetas + 1

                Carpetas(id_carpetas).Carpeta_ID = CInt(numero)
                Carpetas(id_carpetas).Carpeta_Nombre = 태그값(tabla, Searcher_Carpeta_Nombre, No_Activa)
                Carpetas(id_carpetas).Carpeta_Localizador = 태그값(tabla, DB_Carpeta_Local, No_Activa)
                Carpetas(id_carpetas).Carpeta_Modo = 태그값(tabla, DB_Carpeta_Modo, No_Activa)
                Carpetas(id_carpetas).Carpeta_ST = 태그값(tabla, DB_Carpeta_Estado, No_Activa)
                Carpetas(id_carpetas).Carpeta_Orientacion = 태그값(tabla, DB_Carpeta_Orientacion, No_Activa)
                Carpetas(id_carpetas).Carpeta_Operacion = 태그값(tabla, DB_Carpeta_Guardiero_ID, No_Activa)
                Carpetas(id_carpetas).Carpeta_Direccion1 = 태그값(tabla, DB_Carpeta_Direccion1, No_Activa)
                Carpetas(id_carpetas).Carpeta_Direccion2 = 태그값(tabla, DB_Carpeta_Direccion2, No_Activa)

                폴더생성(Ruta_app & Carpetas_app & id_carpetas)
                폴더생성(Ruta_app & Carpetas_app & id_carpetas & Subcarpeta_app)
                ' Written for each kept record, so the value stored last is the final folder
                ' count.
                Grabar(Config_IDcarpeta, id_carpetas)
            End If
        Next
    End Sub

    Private Sub Boton_Añadir_Carpeta_Load(sender As Object, e As EventArgs) Handles Boton_Añadir_Carpeta.Load

    End Sub

    Private Sub Boton_Añadir_Carpeta_Click(sender As Object, e As EventArgs) Handles Boton_Añadir_Carpeta.Click
        Añadir_carpeta()
    End Sub

    Private Sub Boton_Mis_Datos_Load(sender As Object, e As EventArgs) Handles Boton_Mis_Datos.Load

    End Sub

    Private Sub Boton_Mis_Datos_Click(sender As Object, e As EventArgs) Handles Boton_Mis_Datos.Click
        Mis_Datos_Panel.ShowDialog()
    End Sub


    Private Sub Boton_Paneles_Load(sender As Object, e As EventArgs) Handles Boton_Paneles.Load

    End Sub

    Private Sub Boton_Paneles_Click(sender As Object, e As EventArgs) Handles Boton_Paneles.Click
        Paneles_Control.ShowDialog()
    End Sub

    Private Sub Boton_Opcion_1_Load(sender As Object, e As EventArgs) Handles Boton_Opcion_1.Load

    End Sub

    Private Sub Boton_Opcion_1_Click(sender As Object, e As EventArgs) Handles Boton_Opcion_1.Click
        Solo_Activos = 1
        Listar_Carpetas()
    End Sub

    Private Sub Boton_Opcion_2_Load(sender As Object, e As EventArgs) Handles Boton_Opcion_2.Load

    End Sub

    Private Sub Boton_Opcion_2_Click(sender As Object, e As EventArgs) Handles Boton_Opcion_2.Click
        Solo_Activos = 2
        Listar_Carpetas()
    End Sub

    Private Sub ListView_Carpetas_SelectedIndexChanged(sender As Object, e As EventArgs) Handles ListView_Carpetas.SelectedIndexChanged

    End Sub

    Private Sub ListView_Carpetas_MouseUp(sender As Object, e As MouseEventArgs) Handles ListView_Carpetas.MouseUp
        ' Any mouse button selects the clicked folder and previews it; only the right button goes
        ' on to open the edit dialog.
        If ListView_Carpetas.SelectedItems.Count > 0 Then
            Try
                Cliente_Visualizado_id = ListView_Carpetas.SelectedItems(0).Tag
                Ver_Cliente()
                If e.Button = MouseButtons.Right Then
                    ' The dialog is prefilled with every stored field of the selected slot so
                    ' unchanged values are sent back as they were.
                    Panel_Carpetas.Carpeta_nombre = Carpetas(Cliente_Visualizado_id).Carpeta_Nombre
                    Panel_Carpetas.Localizador = Carpetas(Cliente_Visualizado_id).Carpeta_Localizador
                    Panel_Carpetas.ID_Carpeta = Carpetas(Cliente_Visualizado_id).Carpeta_ID
                    Panel_Carpetas.Modo = Carpetas(Cliente_Visualizado_id).Carpeta_Modo
                    Panel_Carpetas.ST = Carpetas(Cliente_Visualizado_id).Carpeta_ST
                    Panel_Carpetas.Orientacion = Carpetas(Cliente_Visualizado_id).Carpeta_Orientacion
                    Panel_Carpetas.Guardiero_ID = Carpetas(Cliente_Visualizado_id).Carpeta_Operacion

                    Panel_Carpetas.Operacion = Modificar
                    Panel_Carpetas.ShowDialog()
                    Dim Carpeta_nombre As String = Limpiar_Texto(Panel_Carpetas.Carpeta_nombre)
                    If Panel_Carpetas.stat = True Then
                        For i = 1 To id_carpetas
                            ' The folder's own slot is skipped, so saving an edit that keeps the
                            ' same name is not counted as a duplicate.
                            If i <> Cliente_Visualizado_id Then
                                If Carpetas(i).Carpeta_Nombre.ToUpper = Carpeta_nombre.ToUpper Then
                                    MsgBox(Carpeta_ya_Existe)
                                    Exit Sub
                                End If
                            End If
                        Next

                        Dim datos As New Text.StringBuilder
                        datos.Append(태그생성(DB_Configurador, Modificar))
                        datos.Append(태그생성(DB_Operacion, Operacion_Modificar_Carpeta))
                        datos.Append(태그생성(DB_Codigo_Configurador, Codigo_Configurador))
                        datos.Append(태그생성(DB_Carpeta_Nombre, Carpeta_nombre))
                        datos.Append(태그생성(DB_Carpeta_Local, Panel_Carpetas.Localizador))
                        ' The server's Carpeta_ID identifies the edited folder, because the local
                        ' slot number can shift after the reload that follows.
                        datos.Append(태그생성(DB_Tag_id_Carpeta, Carpetas(Cliente_Visualizado_id).Carpeta_ID))
                        datos.Append(태그생성(DB_Carpeta_Modo, Panel_Carpetas.Modo))
                        datos.Append(태그생성(DB_Carpeta_Estado, Panel_Carpetas.ST))
                        datos.Append(태그생성(DB_Carpeta_Orientacion, Panel_Carpetas.Orientacion))
                        datos.Append(태그생성(DB_Carpeta_Guardiero_ID, Panel_Carpetas.Guardiero_ID))

                        ' The edit request is encrypted with 암호화도구 and Clave_QueryString, the
                        ' same key that 암호화 uses in Añadir_carpeta.
                        Dim cifrado As New 공용모듈.암호화도구(Clave_QueryString)
                        Dim consulta As String = cifrado.암호화(datos.ToString)
                        Dim resultado_conexion As String = 태그값(웹문자열(ws_url & System.Net.WebUtility.UrlEncode(consulta)), DB_Resultado, No_Activa)
                        ' On success the table is reloaded and relisted; the selection then moves
                        ' to the first row of the current filter.
                        If resultado_conexion <> ValorOK Then
                            MsgBox(Conexion_Error_Modificar)
                            Exit Sub
                        Else
                            Recargar_Carpetas()

                            Listar_Carpetas()
                        End If


                    End If
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

        End If
    End Sub

    Private Sub ListView_Carpetas_ColumnClick(sender As Object, e As ColumnClickEventArgs) Handles ListView_Carpetas.ColumnClick
        ' Each header click flips the list order: None or Ascending becomes Descending, and
        ' Descending becomes Ascending.
        If sender.Columns.Item(e.Column).ListView.Sorting <> SortOrder.Descending Then
            sender.Columns.Item(e.Column).ListView.Sorting = SortOrder.Descending
        ElseIf sender.Columns.Item(e.Column).ListView.Sorting <> SortOrder.Ascending Then
            sender.Columns.Item(e.Column).ListView.Sorting = SortOrder.Ascending
        End If
    End Sub

End Class
