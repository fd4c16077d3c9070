Partial Public Class Videos

    ''' <summary>
    ''' Makes the clip Video from the still image Foto, lasting the seconds set in the screen's
    ''' config (Videos_Conf).
    ''' </summary>
    Public Sub Subir_Multiple_Video_Sin_Logo(ByVal Foto As String, ByVal Video As String)
        Dim text = IO.File.ReadAllText(conf1.Directorio_App & conf1.Pantalla_Texto & intPantalla & conf1.config_Txt)
        Dim Segundos As String = 태그값(text, conf1.Img_Alto, conf1.Val_Seccion_General)
        Ejecutar_FFMPEG("-y -nostdin -loglevel error -loop 1 -i """ & Foto & """ -t " & Segundos & " -r 25 -c:v libx264 -preset veryfast -pix_fmt yuv420p """ & Video & """")
    End Sub

    ''' <summary>
    ''' Re-encodes the clip Origen as the screen's clip Destino: H.264 fitted onto the screen's
    ''' 1920x1080 or 1080x1920 canvas, as Reajustar_Foto does with photos.
    ''' </summary>
    Public Sub Copy_From_U_To(ByVal Origen As String, ByVal Destino As String)
        Dim Ajuste As String = ""
        Select Case Carpetas(intPantalla).Carpeta_Orientacion
            Case conf1.Horizontal
                Ajuste = "-vf ""scale=1920:1080:force_original_aspect_ratio=decrease,pad=1920:1080:(ow-iw)/2:(oh-ih)/2"" "
            Case conf1.Vertical
                Ajuste = "-vf ""scale=1080:1920:force_original_aspect_ratio=decrease,pad=1080:1920:(ow-iw)/2:(oh-ih)/2"" "
        End Select
        Ejecutar_FFMPEG("-y -nostdin -loglevel error -i """ & Origen & """ " & Ajuste & "-c:v libx264 -preset veryfast -pix_fmt yuv420p -c:a aac """ & Destino & """")
    End Sub

    ''' <summary>
    ''' Saves the first frame of the clip Video, 320 pixels wide, as the JPEG Foto.
    ''' </summary>
    Public Sub Miniatura_Video(ByVal Video As String, ByVal Foto As String)
        Ejecutar_FFMPEG("-y -nostdin -loglevel error -i """ & Video & """ -frames:v 1 -vf scale=320:-2 """ & Foto & """")
    End Sub

    ' Runs the encoder (as Poner_Logo does) and waits until it ends; when it fails, what it wrote
    ' is thrown to the caller, so no missing clip is taken as made.
    Private Sub Ejecutar_FFMPEG(ByVal arg As String)
        Dim ejecutar As New ProcessStartInfo With {
            .FileName = conf1.Directorio_App & conf1.FFMPEG,
            .Arguments = arg,
            .CreateNoWindow = True,
            .UseShellExecute = False,
            .RedirectStandardError = True
        }
        Dim ejecutable As Process = Process.Start(ejecutar)
        Dim Errores As String = ejecutable.StandardError.ReadToEnd()
        ejecutable.WaitForExit()
        If ejecutable.ExitCode <> 0 Then Throw New IO.IOException(Errores)
    End Sub

End Class
