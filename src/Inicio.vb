Imports System.IO.Compression
Imports System.Management
Imports System.Threading
Public Class Inicio
    ''' <summary>
    ''' Runs before the form is shown and prepares the folders that the Shown handler and the
    ''' downloads write into, under the base directory kept in DirPath; creating them here means
    ''' later file writes do not fail on a missing folder.
    ''' </summary>
    Private Sub Inicio_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        '
        ' BORRAR VIDEOS TEMPORALES
        '
        DirPath = "<DIRECTORIO_BASE>"
        '
        폴더생성(DirPath)
        폴더생성(DirPath & "<CARPETA_PNG>")
        폴더생성(DirPath & "<CARPETA_AUX>")
        '


        Try
            ' Kill throws when no file matches the pattern, so the empty Catch lets a clean start
            ' with no .tmp files go on quietly.
            Kill(DirPath & "*.tmp")
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Runs the whole startup in a fixed order: a network check, a version check and update,
    ''' deriving a 20-digit ID from a disk serial, a license loop that waits for a nonzero day
    ''' count, content sync into the shared lists, and then the modal Panel_Opciones. Each fatal
    ''' case ends the process with End.
    ''' </summary>
    Private Sub Form1_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Dim USE_ID As String
        '
        ' Chequeo de conexión
        '
        Me.Refresh()

        Dim Data As String

        Data = "<VERSION>"
        '
        If Not My.Computer.Network.IsAvailable Then
            '
            MsgBox("ERROR#11.Conexión a Internet no disponible")
            End
        End If
        '
        _INI("FIRST", DirPath & "<CARPETA_VIDEOS>", "STARTING", True)
        _INI("FIRST", DirPath & "<CARPETA_VIDEOS>", "SERIAL", False)
        _INI("FIRST", DirPath & "<CARPETA_VIDEOS>", "PROGRAM_NUMBER", False)
        _INI("FIRST", DirPath & "<CARPETA_VIDEOS>", "SLEEP_AFTER", False)

        Dim Data_Licencia As String

        ' usuario recortado
        Try
            ' If this call throws, the empty Catch leaves VENDOR with whatever it held before, and
            ' the empty check below ends the program.
            VENDOR = 웹문자열("<URL_VERSION>")
            VENDOR = VENDOR.Trim.Replace(vbCr, "")
        Catch ex As Exception
        End Try
        If VENDOR = "" Then
            MsgBox("ERROR#11. Archivo de configuración - Línea VENDOR= incorrecta")
            End
        End If
        '
        Try
            ' Any difference from Data, not only a newer value, starts the update: the zip is
            ' downloaded and extracted into DirPath, the executable is launched, and this process
            ' ends.
            If VENDOR <> Data Then
                Try
                    ' Borrar archivo para que no se acumulen
                    System.IO.File.Delete(DirPath & "\Update.zip")
                Catch ex As Exception

                End Try

                ' Descargar actualización
                '
                My.Computer.Network.DownloadFile("<URL_ACTUALIZACION>", DirPath & "\Update.zip")

                ' Deleting is wrapped so that a missing file does not stop the update.
                Try
                    System.IO.File.Delete(DirPath & "\Old_NordeLio.exe")
                Catch ex As Exception

                End Try
                ' descomprimir 
                System.IO.Compression.ZipFile.ExtractToDirectory(DirPath & "\Update.zip", DirPath)
                '    
                ' se cierra y vuelve a ejecutar el programa para actualizarlo
                Process.Start(DirPath & "\Old_NordeLio.exe")
                '    
                End
            End If
        Catch ex As Exception
            ' Any failure during the update is only shown; startup then goes on with the current
            ' build.
            MsgBox(ex.Message)
        End Try

        USE_ID = ""
        '
        '
        ' obtener disco duro
        Dim Win32Object As ManagementObject
        '

        For Each Win32Object In New ManagementClass("win32_DiskDrive").GetInstances

            '
            Try
                ' For each disk, its serial becomes a 20-digit ID. The ID is checked against the
                ' license query, and the loop stops at the first licensed one; otherwise USE_ID
                ' keeps the last drive that produced an ID. Any exception skips that drive.
                Dim VSerial As String
                '
                VSerial = DirectCast(Win32Object("SerialNumber"), String)
                '
                If Not IsNothing(VSerial) Then
                    '
                    Dim HDNumber As String = Strings.Right("AAAAAAAA" & VSerial.Replace(" ", ""), 16)
                    ' After spaces are removed, the serial is left-padded with "AAAAAAAA" and the
                    ' rightmost 16 characters are cut into four groups of 4. If the padded serial
                    ' is shorter than 16 characters, a Substring throws and the drive is skipped.
                    Dim HDNumber1, HDNumber2, HDNumber3, HDNumber4 As String
                    '
                    HDNumber1 = HDNumber.Substring(0, 4)
                    HDNumber2 = HDNumber.Substring(4, 4)
                    HDNumber3 = HDNumber.Substring(8, 4)
                    HDNumber4 = HDNumber.Substring(12, 4)
                    '
                    Dim Xy1, Xy2, Xy3, Xy4 As Integer
                    '
                    Xy1 = Val("&H" & HDNumber1)
                    Xy2 = Val("&H" & HDNumber2)
                    Xy3 = Val("&H" & HDNumber3)
                    Xy4 = Val("&H" & HDNumber4)

                    ' Each value is zero-padded to 5 digits: groups "AAAA", "0012", "FFFF", "0000"
                    ' give "43690" "00018" "65535" "00000". Serial then regroups the 20 digits as
                    ' five dash-separated blocks of 4.
                    USE_ID = Strings.Right("00000" & Xy1, 5) & Strings.Right("00000" & Xy2, 5) & Strings.Right("00000" & Xy3, 5) & Strings.Right("00000" & Xy4, 5)
                    '
                    Serial = USE_ID.Substring(0, 4) & "-" & USE_ID.Substring(4, 4) & "-" & USE_ID.Substring(8, 4) & "-" & USE_ID.Substring(12, 4) & "-" & USE_ID.Substring(16, 4)
                    Label1.Text = Serial
                    Label2.Text = DirectCast(Win32Object("VolumeName"), String)
                    '
                    If Val(태그값(웹문자열("<URL_LICENCIA>" & USE_ID), "<VALOR>", "")) > 0 Then
                        '
                        Exit For
                    End If

                End If
            Catch ex As Exception
            End Try
        Next
        '
        '
        If USE_ID.Length <> 20 Then
            ' Reached when no drive got far enough to build an ID, including when every drive
            ' threw.
            MsgBox("ERROR#8. El disco duro no es válido, por favor renovar licencia llamando a nuestro servicio técnico")
            End
        End If


        '
        PictureBox_QR.Image = QR코드생성(USE_ID)
        '
        '

        Data_Licencia = ""
        ' ID_Licencia keeps the chosen ID for use after this method.
        ID_Licencia = USE_ID
        Dias_de_Licencia = 0
        '
        Do While Dias_de_Licencia = 0
            ' Desbloqueo Maestro 1.2.2
            Data_Licencia = 웹문자열("<URL_LICENCIA>" & ID_Licencia)
            '
            Dias_de_Licencia = CInt(Val(태그값(Data_Licencia, "<VALOR>", "")))

            ' Only a result of exactly 0 keeps the loop going, so negative values also end it.
            ' There is no retry limit: the loop repeats until the server reports a nonzero count.
            If Dias_de_Licencia = 0 Then
                Label_Sincronizar.Text = "ERROR#1. No se pudo verificar la conexión a Internet o su usuario de licencia.Reintentando..."
                Me.Refresh()
                Dim I As Integer
                '
                For I = 1 To 50
                    ' The wait is about 5 seconds, made of 50 sleeps of 100 ms. DoEvents between
                    ' them keeps the form painting and responsive during the wait.
                    Thread.Sleep(100)
                    Application.DoEvents()
                Next I

            End If
            '
        Loop
        '
        ' Sincronizar contenidos del Servidor
        '
        Try
            Label_Sincronizar.Text = ""


            ' An empty <ANT> value ends the program even though the day count was nonzero.
            Valor_Licencia = 태그값(Data_Licencia, "<ANT>", "")
            If Valor_Licencia = "" Then
                MsgBox("ERROR#2. No se pudo verificar la conexión a Internet o su usuario de licencia")
                End
            End If

            VIDEOS_TODOS = CInt(태그값(Data_Licencia, "<HOY>", ""))
            Login_Index = 0
            '
            Dim Lineas() As String
            ' Each CR-separated line of the <VIDEOS> block describes one item with its own tags.
            Lineas = Split(태그값(Data_Licencia, "<VIDEOS>", ""), vbCr)
            '
            For Each _VALOR In Lineas
                ' Lines whose <INDEX> is empty, non-numeric or 0 are skipped, because Val gives 0,
                ' which is False.
                Dim Xindex As String = 태그값(_VALOR, "<INDEX>", "")
                '
                If Val(Xindex) Then
                    '
                    Login_Index += 1
                    ' Login_Index is incremented before use, so Login_List is filled from slot 1.
                    ' Each item's folders are named by this running count, not by the server's
                    ' <INDEX>.
                    Login_List(Login_Index).Index = CInt(Xindex)
                    Login_List(Login_Index).Nombre = 태그값(_VALOR, "<NOMBRE>", "")
                    Login_List(Login_Index).VID_ARCHIVO = 태그값(_VALOR, "<ARCHIVO>", "")
                    Login_List(Login_Index).Image_Tamano = 태그값(_VALOR, "<VIDEO_SIZE>", "")
                    Login_List(Login_Index).Image_Tiempo = 태그값(_VALOR, "<VIDEO_TIEMPO>", "")
                    Login_List(Login_Index).Image_Animacion = 태그값(_VALOR, "<ANIMACION>", "")
                    Login_List(Login_Index).VID_FECHA_FIN = 태그값(_VALOR, "<VIDEO_FECHA_FIN>", "")
                    '
                    폴더생성(DirPath & "<CARPETA_VIDEOS>" & Login_Index)
                    폴더생성(DirPath & "<CARPETA_VIDEOS>" & Login_Index & "<SUBCARPETA>")
                    폴더생성(DirPath & "<CARPETA_VIDEOS>" & Login_Index & "<CARPETA_PNG>")
                    '
                    Label_Sincronizar.Text = "ACTUALIZAR: " & Login_List(Login_Index).Nombre
                    Label_Sincronizar.Refresh()
                    '
                    Descargar_Archivos("<TIPO_1>", Login_Index)
                    Descargar_Archivos("<TIPO_2>", Login_Index)
                End If
            Next
            '
            ' PLAYLIST PNG
            '
            LIS_ELEMENTO = 0
            '
            Lineas = Split(웹문자열("<URL_PNG>"), vbCr)
            ' Rebuilds LIS_ELEMENTO_LIS from slot 1, since LIS_ELEMENTO was reset to 0 just above.
            ' Every non-empty content line becomes one entry that shares its parent line's <WEB>
            ' and <ANIMACION> values.
            For Each _linea In Lineas
                '
                If _linea <> "" Then
                    Dim Xarchivo_PNG As String
                    Dim PNG_NOMBRE As String
                    Dim Contenidos() As String

                    Xarchivo_PNG = 태그값(_linea, "<WEB>", "")
                    PNG_NOMBRE = 태그값(_linea, "<ANIMACION>", "")
                    Contenidos = 태그값(_linea, "<CONTENIDO>", "").Split(vbCr)

                    For Each _VALOR_PNG In Contenidos
                        ' The <SALTO> marker is removed, so a line holding only that marker counts
                        ' as empty and is skipped.
                        Dim Xqr As String = _VALOR_PNG.Replace("<SALTO>", "")

                        If Xqr <> "" Then
                            LIS_ELEMENTO = LIS_ELEMENTO + 1

                            LIS_ELEMENTO_LIS(LIS_ELEMENTO).PNG_FICHERO = PNG_NOMBRE
                            LIS_ELEMENTO_LIS(LIS_ELEMENTO).PNG_ARCHIVO = Xarchivo_PNG
                            LIS_ELEMENTO_LIS(LIS_ELEMENTO).QR = Xqr
                            '
                            ' descargar el archivo
                            '
                            Dim NOMBRE_PNG As String
                            Dim URL_PNG As String

                            ' Slashes in the QR value become "____" to give a flat file name
                            ' inside the PNG folder. For example, "a/b.png" is stored as
                            ' "a____b.png". A file that already exists is not downloaded again.
                            NOMBRE_PNG = DirPath & "<CARPETA_PNG>" & Xqr.Replace("/", "____")
                            '
                            If Not System.IO.File.Exists(NOMBRE_PNG) Then

                                URL_PNG = "<URL_SERVIDOR>" & PNG_NOMBRE & "<SEP>" & Xarchivo_PNG & "<SEP>" & Xqr.Replace("/", "____")
                                ' descargarlo
                                My.Computer.Network.DownloadFile(URL_PNG, NOMBRE_PNG)

                            End If
                        End If
                    Next
                End If
                '
            Next
            '
            ' Descargar el listado de webs del servidor
            '
            Try
                ' The web list is only fetched when the <HOY> value is 0; otherwise
                ' Login_Otras_Webs and its count are left as they were.
                If VIDEOS_TODOS = 0 Then
                    Dim Xfile_WEB As New Net.WebClient
                    Dim VIDEOS_URL As String
                    Dim tdata_1 As String
                    '
                    VIDEOS_URL = "<URL_VIDEOS>"
                    tdata_1 = Xfile_WEB.DownloadString(VIDEOS_URL)
                    '
                    Xfile_WEB.Dispose()
                    '
                    Dim Lineas_Webs() As String
                    Lineas_Webs = tdata_1.Split(vbCr)
                    '
                    Login_Otra_Webs = 0
                    '

                    For Each _linea In Lineas_Webs
                        '
                        Dim datas() As String
                        '
                        If _linea.Trim <> "" Then
                            Login_Otra_Webs += 1
                            '
                            datas = _linea.Split(";")
                            ' Fields are read out of order: field 2 goes to Categoria and field 3
                            ' to Orientacion. Fields 6 and 7 are not used.
                            Login_Otras_Webs(Login_Otra_Webs).Nombre = datas(0).Trim
                            Login_Otras_Webs(Login_Otra_Webs).Web = datas(1).Trim
                            Login_Otras_Webs(Login_Otra_Webs).Orientacion = datas(3).Trim
                            Login_Otras_Webs(Login_Otra_Webs).Categoria = datas(2).Trim
                            Login_Otras_Webs(Login_Otra_Webs).Texto = datas(4).Trim
                            Login_Otras_Webs(Login_Otra_Webs).Color = datas(5).Trim
                            Login_Otras_Webs(Login_Otra_Webs).TENANT = datas(8).Trim
                            '
                        End If

                    Next
                End If
                '
            Catch ex As Exception
                ' Errors here are only shown, so startup still reaches Panel_Opciones with
                ' whatever webs were parsed before the failure.
                MsgBox(ex.Message)

            End Try
            ' BANDERA INICIO
            DFINICIO = 1
            '
            Me.Hide()
            '
            Panel_Opciones.ShowDialog()
            '
        Catch ex As Exception
            ' Any other failure in the sync section ends the program, so the panel is never shown
            ' after a partial failure outside the web-list block.
            MsgBox(ex.Message)
            End
        End Try
        '
        End
    End Sub
    '
    Public Sub Sincronizar_Videos(ByVal Orientacion As String)
        ' Appends entries to LIS_ELEMENTO_LIS, continuing from the current LIS_ELEMENTO, so it
        ' adds to the list built during startup instead of replacing it. Entries are marked
        ' "SISTEMA" in PNG_FICHERO, which sets them apart from PNG-list entries. Nothing is
        ' downloaded here.
        Dim Lineas() As String
        Dim _linea As String
        '
        Lineas = Split(웹문자열("<URL_SERVIDOR>" & Orientacion & "<VIDEOS_WEB>"), vbCr)
        '
        For Each _linea In Lineas

            Dim OTRA_WEB_URL As String
            Dim data_videos_web() As String
            Dim _VALOR_D_VIDEO As String

            OTRA_WEB_URL = 태그값(_linea, "<WEB>", "")

            data_videos_web = 태그값(_linea, "<CONTENIDO>", "").Split(vbCr)

            For Each _VALOR_D_VIDEO In data_videos_web
                ' Blank lines are skipped so that they do not take a slot.
                If _VALOR_D_VIDEO.Trim = "" Then Continue For
                LIS_ELEMENTO = LIS_ELEMENTO + 1
                LIS_ELEMENTO_LIS(LIS_ELEMENTO).PNG_FICHERO = "SISTEMA"
                LIS_ELEMENTO_LIS(LIS_ELEMENTO).PNG_ARCHIVO = OTRA_WEB_URL
                LIS_ELEMENTO_LIS(LIS_ELEMENTO).QR = _VALOR_D_VIDEO
            Next

        Next
        '
    End Sub

    Private Sub Boton_Alta_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Boton_Alta.Load

    End Sub

    ''' <summary>
    ''' Opens Inicio_Alta modally; this handler waits until that dialog closes.
    ''' </summary>
    Private Sub Boton_Alta_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Boton_Alta.Click

        '
        Inicio_Alta.ShowDialog()
        '
    End Sub
End Class
