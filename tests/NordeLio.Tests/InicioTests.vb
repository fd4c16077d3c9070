Public Class InicioTests

    ' Under Mono, Show raises Shown at once, and an exception thrown by a timer tick inside the
    ' start's retry loop (Application.DoEvents) comes back out of Show: that is how a test leaves it.
    Private Class Parada
        Inherits Exception
    End Class

    ' Starts Inicio as the program does, with the version answer in the working folder and no
    ' licence answer, until it shows the retry message (or 30 s go by); returns the screen.
    Private Function Arrancar() As Inicio
        IO.File.WriteAllText("<URL_VERSION>", "<VERSION>")
        Dim Pantalla As New Inicio
        Dim Limite As Date = Now.AddSeconds(30)
        Dim Reloj As New Timer With {.Interval = 100}
        AddHandler Reloj.Tick, Sub()
                                   If Pantalla.Label_Sincronizar.Text.StartsWith("ERROR#1") OrElse Now > Limite Then
                                       Reloj.Stop()
                                       Throw New Parada
                                   End If
                               End Sub
        Reloj.Start()
        Try
            Pantalla.Show()
        Catch ex As Parada
        End Try
        Reloj.Dispose()
        Return Pantalla
    End Function

    <Fact>
    Sub Start_Builds_The_20_Digit_Id_And_Dashed_Serial_From_The_Disk_Serial()
        Dim Disco As String = CStr(New System.Management.ManagementClass("Win32_DiskDrive").GetInstances()(0)("SerialNumber"))
        Dim Hex16 As String = Strings.Right("AAAAAAAA" & Disco.Replace(" ", ""), 16)
        Dim Id As String = ""
        For Posicion As Integer = 0 To 12 Step 4
            Id &= Strings.Right("00000" & Convert.ToInt16(Hex16.Substring(Posicion, 4), 16), 5)
        Next
        Dim Pantalla As Inicio = Arrancar()
        Assert.Equal(20, ID_Licencia.Length)
        Assert.Equal(Id, ID_Licencia)
        Assert.Equal(String.Join("-", {0, 4, 8, 12, 16}.Select(Function(P) Id.Substring(P, 4))), Serial)
        Assert.Equal(Serial, Pantalla.Label1.Text)
        Assert.NotNull(Pantalla.PictureBox_QR.Image)
        Pantalla.Dispose()
    End Sub

    <Fact>
    Sub Start_Without_A_Licence_Answer_Stays_On_The_Retry_Screen()
        Dim Abiertos As Integer = Application.OpenForms.OfType(Of Panel_Opciones)().Count
        Dim Pantalla As Inicio = Arrancar()
        Assert.StartsWith("ERROR#1. No se pudo verificar", Pantalla.Label_Sincronizar.Text)
        Assert.Equal(0, Pantalla.Dias_de_Licencia)
        Assert.Equal(0, Pantalla.DFINICIO)
        Assert.Equal(Abiertos, Application.OpenForms.OfType(Of Panel_Opciones)().Count)
        Pantalla.Dispose()
    End Sub

    <Fact>
    Sub Alta_Opens()
        Dim Alta As New Inicio_Alta
        Alta.Show()
        Application.DoEvents()
        Assert.Equal("Inicio_Alta", Alta.Text)
        Assert.Equal("Nombre", Alta.Label1.Text)
        Assert.Equal("Email", Alta.Label9.Text)
        Assert.Equal("TextBox_Email", Alta.TextBox_Email.Name)
        Alta.Close()
    End Sub

End Class
