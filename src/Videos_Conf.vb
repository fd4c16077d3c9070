''' <summary>
''' Edits a project's video settings and writes them back. On load, Leer_Conf reads the settings
''' file from the project's configuration folder, pulls each value with 태그값, and sets the colour
''' button, the duration track bar, three two-state check boxes and the logo preview. The colour
''' button and the logo picture box open dialogs that change the colour or copy a new logo into that
''' same folder. Finishing rebuilds the whole file with 태그생성 in a fixed order, overwrites it and
''' closes the dialog with OK.
''' </summary>
Public Class Videos_Conf

    Private Sub Leer_Conf_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Call Leer_Conf()
    End Sub

    ' ----------------------------------------------------------------------------------

    Public Sub Leer_Conf()

        ' The folder and file names are joined by plain concatenation, so any path separators must
        ' already be part of Directorio_Proyecto, Carpeta or the resource values. A missing file
        ' throws here, before any control is set.
        Dim Ficheros_Conf As String = System.IO.File.ReadAllText(Directorio_Proyecto & My.Resources.Subcarpeta_Proyecto_conf & Carpeta & My.Resources.Configuracion_de_vídeo)

        Dim Código_Color_Fondo As String = 태그값(Ficheros_Conf, My.Resources.Línea_Texto_Color_Fondo, My.Resources.CONTROL)
        Button_Color_Fondo.BackColor = Conv_Color(Código_Color_Fondo)

        Dim Valor_Duración As String = 태그값(Ficheros_Conf, My.Resources.Línea_Segundos_Video, My.Resources.CONTROL)
        ' CInt throws on text that is not a number, and the track bar throws if the value lies
        ' outside its Minimum–Maximum range.
        TrackBar_Duracion.Value = CInt(Valor_Duración)

        Dim Valor_Redimensionar As String = 태그값(Ficheros_Conf, My.Resources.Línea_Pelicula_Redimensionar, My.Resources.CONTROL)
        ' Text matching neither resource leaves the check box in whatever state it already had;
        ' the two checks below behave the same way.
        Select Case Valor_Redimensionar
            Case My.Resources.Texto_No : CheckBox_Redimensionar.P_Valor = 0
            Case My.Resources.Texto_Si : CheckBox_Redimensionar.P_Valor = 1
        End Select

        Dim Valor_Efecto_Transición As String = 태그값(Ficheros_Conf, My.Resources.Línea_Video_Efecto, My.Resources.CONTROL)
        Select Case Valor_Efecto_Transición
            Case My.Resources.Texto_No : CheckBox_Efecto.P_Valor = 0
            Case My.Resources.Texto_Si : CheckBox_Efecto.P_Valor = 1
        End Select

        Dim Valor_Añadir_logo As String = 태그값(Ficheros_Conf, My.Resources.Línea_Video_Logo, My.Resources.CONTROL)
        Select Case Valor_Añadir_logo
            Case My.Resources.Texto_No : CheckBox_Logo.P_Valor = 0
            Case My.Resources.Texto_Si : CheckBox_Logo.P_Valor = 1
        End Select

        If System.IO.File.Exists(Directorio_Proyecto & My.Resources.Subcarpeta_Proyecto_conf & Carpeta & My.Resources.Nombre_de_logo) Then
            ' Loading from an in-memory copy of the bytes, not from the file itself, keeps the
            ' file unlocked so PictureBox_Logo_Click can overwrite it later.
            PictureBox_Logo.Image = Image.FromStream(New System.IO.MemoryStream(System.IO.File.ReadAllBytes(Directorio_Proyecto & My.Resources.Subcarpeta_Proyecto_conf & Carpeta & My.Resources.Nombre_de_logo)))
        Else
            PictureBox_Logo.Image = Nothing
        End If

    End Sub

    ' ----------------------------------------------------------------------------------

    Private Sub Button5_Click(sender As Object, e As EventArgs) Handles Button_Color_Fondo.Click
        ' Seeding the dialog with the current colour means a cancelled dialog returns that same
        ' colour, so the button is unchanged even though the dialog result is not checked.
        ColorDialog1.Color = Button_Color_Fondo.BackColor
        ColorDialog1.FullOpen = True
        ColorDialog1.ShowDialog()
        Button_Color_Fondo.BackColor = ColorDialog1.Color
    End Sub

    ' ----------------------------------------------------------------------------------------

    Private Sub Boton_Terminar_Load(sender As Object, e As EventArgs) Handles Boton_Terminar.Load

    End Sub

    ' ----------------------------------------------------------------------------------------

    Private Sub Boton_Terminar_Click(sender As Object, e As EventArgs) Handles Boton_Terminar.Click
        Dim Cadena_Video_Conf As New System.Text.StringBuilder
        Cadena_Video_Conf.Append(태그생성(My.Resources.Línea_Texto_Color_Fondo, Conv_Color(Button_Color_Fondo.BackColor)))
        Cadena_Video_Conf.Append(태그생성(My.Resources.Línea_Segundos_Video, CStr(TrackBar_Duracion.Value)))
        ' A P_Valor other than 0 or 1 writes no entry for that setting; the next two checks behave
        ' the same way.
        Select Case CheckBox_Redimensionar.P_Valor
            Case 0 : Cadena_Video_Conf.Append(태그생성(My.Resources.Línea_Pelicula_Redimensionar, My.Resources.Texto_No))
            Case 1 : Cadena_Video_Conf.Append(태그생성(My.Resources.Línea_Pelicula_Redimensionar, My.Resources.Texto_Si))
        End Select
        Select Case CheckBox_Efecto.P_Valor
            Case 0 : Cadena_Video_Conf.Append(태그생성(My.Resources.Línea_Video_Efecto, My.Resources.Texto_No))
            Case 1 : Cadena_Video_Conf.Append(태그생성(My.Resources.Línea_Video_Efecto, My.Resources.Texto_Si))
        End Select
        Select Case CheckBox_Logo.P_Valor
            Case 0 : Cadena_Video_Conf.Append(태그생성(My.Resources.Línea_Video_Logo, My.Resources.Texto_No))
            Case 1 : Cadena_Video_Conf.Append(태그생성(My.Resources.Línea_Video_Logo, My.Resources.Texto_Si))
                ' The logo entry is already appended, but leaving here skips the write, so the
                ' file stays as it was and the form stays open until a logo file exists.
                If Not System.IO.File.Exists(Directorio_Proyecto & My.Resources.Subcarpeta_Proyecto_conf & Carpeta & My.Resources.Nombre_de_logo) Then

                    MsgBox(My.Resources.Primero_Añada_un_logo_en_el_botón_Logos, MsgBoxStyle.OkOnly)
                    Exit Sub
                End If
        End Select

        Call System.IO.File.WriteAllText(Directorio_Proyecto & My.Resources.Subcarpeta_Proyecto_conf & Carpeta & My.Resources.Configuracion_de_vídeo, Cadena_Video_Conf.ToString)
        Me.Hide()
        ' Ends the dialog as well: under Mono, a dialog ended by Hide alone leaves its caller disabled.
        Me.DialogResult = DialogResult.OK
    End Sub

    ' ----------------------------------------------------------------------------------------

    Private Sub PictureBox_Logo_Click(sender As Object, e As EventArgs) Handles PictureBox_Logo.Click
        Dim Busca_Origen_Imagen As New OpenFileDialog

        Busca_Origen_Imagen.Multiselect = False
        Busca_Origen_Imagen.Filter = My.Resources.Imagenes_Jpg
        ' FilterIndex is 1-based, so this preselects the second filter in the resource filter
        ' string.
        Busca_Origen_Imagen.FilterIndex = 2
        Busca_Origen_Imagen.RestoreDirectory = True

        If Busca_Origen_Imagen.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The chosen image replaces any existing logo right away, so it stays in place even if
            ' the settings are never saved.
            Call System.IO.File.Copy(Busca_Origen_Imagen.FileName, Directorio_Proyecto & My.Resources.Subcarpeta_Proyecto_conf & Carpeta & My.Resources.Nombre_de_logo, True)
            PictureBox_Logo.Image = Image.FromStream(New System.IO.MemoryStream(System.IO.File.ReadAllBytes(Directorio_Proyecto & My.Resources.Subcarpeta_Proyecto_conf & Carpeta & My.Resources.Nombre_de_logo)))
        End If
    End Sub

End Class
