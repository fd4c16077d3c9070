' STAND-IN for Spire.Doc and Spire.Pdf, which NuGet does not serve. It holds only the members that
' Carrusel.vb and Videos.vb call, and hands the work on to Debian's tools:
'   Word -> PDF      LibreOffice      soffice --headless --convert-to pdf  (libreoffice-writer-nogui)
'   PDF page count   poppler-utils    pdfinfo
'   PDF page -> image poppler-utils   pdftoppm -r <dpi>
' A tool that fails throws an exception with its output, as the library would.

Namespace Spire

    Friend Module Herramientas

        ' The callers build Windows paths ("\"); the tools get them in this system's form.
        Function Ruta(ByVal Archivo As String) As String
            If Path.DirectorySeparatorChar = "/"c Then Return Archivo.Replace("\"c, "/"c)
            Return Archivo
        End Function

        ' Runs a tool, waits for it and returns what it wrote; throws when it fails.
        Function Ejecutar(ByVal Programa As String, ByVal ParamArray Argumentos As String()) As String
            Dim Inicio As New ProcessStartInfo(Programa, String.Join(" ", Array.ConvertAll(Argumentos, Function(A) """" & A & """"))) With {
                .UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardError = True, .CreateNoWindow = True}
            Using Proceso As Process = Process.Start(Inicio)
                Dim Errores = Proceso.StandardError.ReadToEndAsync()
                Dim Salida As String = Proceso.StandardOutput.ReadToEnd()
                Proceso.WaitForExit()
                If Proceso.ExitCode <> 0 Then Throw New IOException(Programa & ": " & Errores.Result & Salida)
                Return Salida
            End Using
        End Function

        Function Carpeta_Temporal() As String
            Dim Carpeta As String = Path.Combine(Path.GetTempPath(), "spire_" & Guid.NewGuid().ToString("N"))
            Directory.CreateDirectory(Carpeta)
            Return Carpeta
        End Function

    End Module

End Namespace

Namespace Spire.Doc

    Public Enum FileFormat
        PDF
    End Enum

    Public Class Document

        Private Origen As String

        Public Sub LoadFromFile(ByVal Archivo As String)
            Origen = Ruta(Archivo)
            If Not File.Exists(Origen) Then Throw New FileNotFoundException(Archivo)
        End Sub

        ' LibreOffice writes <name>.pdf into a folder of its own (with its own profile, so that
        ' two conversions never share one); the result is then moved to Archivo.
        Public Sub SaveToFile(ByVal Archivo As String, ByVal Formato As FileFormat)
            Dim Carpeta As String = Carpeta_Temporal()
            Try
                Ejecutar("soffice", "-env:UserInstallation=" & New Uri(Path.Combine(Carpeta, "perfil")).AbsoluteUri,
                         "--headless", "--convert-to", "pdf", "--outdir", Carpeta, Origen)
                Dim Pdf As String = Path.Combine(Carpeta, Path.GetFileNameWithoutExtension(Origen) & ".pdf")
                If Not File.Exists(Pdf) Then Throw New IOException("soffice: no PDF for " & Origen)
                Dim Destino As String = Ruta(Archivo)
                If File.Exists(Destino) Then File.Delete(Destino)
                File.Move(Pdf, Destino)
            Finally
                Directory.Delete(Carpeta, True)
            End Try
        End Sub

        ' Nothing is kept open here: the tools have ended by the time a call returns.
        Public Sub Close()
        End Sub

    End Class

End Namespace

Namespace Spire.Pdf.Graphics

    Public Enum PdfImageType
        Bitmap
        Metafile
    End Enum

End Namespace

Namespace Spire.Pdf

    Public Class PdfPageCollection
        Public Property Count As Integer
    End Class

    Public Class PdfDocument

        Private Origen As String
        Public ReadOnly Property Pages As New PdfPageCollection

        ' The page count comes from pdfinfo's "Pages:" line. A document without pages has no
        ' such line: pdfinfo refuses its page range 1..0 instead, and that is a count of 0.
        Public Sub LoadFromFile(ByVal Archivo As String)
            Origen = Ruta(Archivo)
            Dim Informe As String
            Try
                Informe = Ejecutar("pdfinfo", Origen)
            Catch ex As IOException When ex.Message.Contains("last page (0)")
                Informe = "Pages: 0"
            End Try
            For Each Linea As String In Informe.Split(ControlChars.Lf)
                If Linea.StartsWith("Pages:") Then Pages.Count = CInt(Linea.Substring(6).Trim())
            Next
        End Sub

        ' Page Pagina (from 0) at the asked resolution, as pdftoppm draws it.
        Public Function SaveAsImage(ByVal Pagina As Integer, ByVal Tipo As Graphics.PdfImageType, ByVal PuntosX As Integer, ByVal PuntosY As Integer) As Image
            Dim Carpeta As String = Carpeta_Temporal()
            Try
                Dim Numero As String = CStr(Pagina + 1)
                Ejecutar("pdftoppm", "-f", Numero, "-l", Numero, "-rx", CStr(PuntosX), "-ry", CStr(PuntosY), "-png", "-singlefile", Origen, Path.Combine(Carpeta, "pagina"))
                Using Dibujo As Image = Image.FromFile(Path.Combine(Carpeta, "pagina.png"))
                    Return New Bitmap(Dibujo)
                End Using
            Finally
                Directory.Delete(Carpeta, True)
            End Try
        End Function

        Public Sub Close()
        End Sub

    End Class

End Namespace
