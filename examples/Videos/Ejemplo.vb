' Example: the video playlist of one screen. Videos is a dialog of the larger program, which sets the
' base folder and the screen shown before it opens it; this sets them from the command line:
'   Videos.exe [base folder] [Horizontal|Vertical]
Module Ejemplo

    <STAThread>
    Sub Main(ByVal Argumentos As String())
        DirPath = IO.Path.GetFullPath(If(Argumentos.Length > 0, Argumentos(0), "videos_ejemplo"))
        IO.Directory.CreateDirectory(DirPath)
        Cliente_Visualizado_id = 1
        Carpetas(1).Carpeta_Nombre = "Pantalla 1"
        Carpetas(1).Carpeta_Orientacion = If(Argumentos.Length > 1, Argumentos(1), "Horizontal")
        ' Videos hides itself on "Terminar"; the example ends then.
        Dim Ventana As New Videos
        AddHandler Ventana.VisibleChanged, Sub() If Not Ventana.Visible Then Application.ExitThread()
        Application.Run(Ventana)
    End Sub

End Module
