' Back office A: Panel_Opciones, Mis_Datos_Panel, Paneles_Control and Panel_Control_Form open without a
' server, and their local rules read the shared folder list (Carpetas / id_carpetas).
Public Class PanelOpcionesTests
    Implements IDisposable

    Private ReadOnly Avisos As New Avisos_Cerrados

    Sub New()
        DirPath = IO.Path.Combine(IO.Path.GetTempPath(), "nordelio-backA")
        IO.Directory.CreateDirectory(DirPath)
        ' Three folders: 3 and 7 active, 5 linked to guard "12".
        id_carpetas = 3
        Carpetas(1) = New 공용모듈.서버정보 With {.Carpeta_ID = 3, .Carpeta_Nombre = "Centro", .Carpeta_Localizador = "Calle Mayor", .Carpeta_Modo = "HTML", .Carpeta_ST = "Publicidad", .Carpeta_Operacion = ""}
        Carpetas(2) = New 공용모듈.서버정보 With {.Carpeta_ID = 5, .Carpeta_Nombre = "Guardia", .Carpeta_Localizador = "Plaza", .Carpeta_Modo = "HTML", .Carpeta_ST = "ST", .Carpeta_Operacion = "12"}
        Carpetas(3) = New 공용모듈.서버정보 With {.Carpeta_ID = 7, .Carpeta_Nombre = "Norte", .Carpeta_Localizador = "Avenida", .Carpeta_Modo = "HTML", .Carpeta_ST = "ST", .Carpeta_Operacion = ""}
        Tabla_paneles_guardieros_num = 1
        Tabla_paneles_guardieros(1) = New 공용모듈.항목정보 With {.ID = "12", .Nombre = "Farmacia Sol", .Zona = "Centro histórico"}
    End Sub

    Sub Dispose() Implements IDisposable.Dispose
        Avisos.Dispose()
        id_carpetas = 0
        Tabla_paneles_guardieros_num = 0
    End Sub

    <Fact>
    Sub Panel_Opciones_Lists_Active_Folders_Then_Informative_Ones_By_Their_Guard()
        Dim Panel As New Panel_Opciones
        Panel.Show()
        Application.DoEvents()
        Dim Lista As ListView = Panel.ListView_Carpetas
        Assert.Equal(2, Lista.Items.Count)
        Assert.Equal("Centro", Lista.Items(0).Text)
        Assert.Equal("Avenida", Lista.Items(1).SubItems(1).Text)
        Assert.Equal(1, Cliente_Visualizado_id)
        Assert.Equal("HTML" & vbCrLf & "Apagar", Panel.Boton_Carrusel.P_Texto)

        Clic(Panel.Boton_Opcion_2)
        Assert.Equal(1, Lista.Items.Count)
        Assert.Equal("Farmacia Sol", Lista.Items(0).Text)
        Assert.Equal("Centro histórico", Lista.Items(0).SubItems(1).Text)
        Assert.Equal(2, Cliente_Visualizado_id)
        Assert.Equal("HTML", Panel.Boton_Carrusel.P_Texto)
        Assert.Empty(Avisos.Textos)
        Panel.Close()
    End Sub

    <Fact>
    Sub Panel_Opciones_New_Folder_Without_Server_Shows_Its_Error_And_Keeps_The_List()
        Dim Panel As New Panel_Opciones
        Panel.Show()
        Application.DoEvents()
        ' The folder dialog is answered as a user would: a name, a locator, Alta.
        Dim Reloj As New Timer With {.Interval = 50}
        AddHandler Reloj.Tick, Sub()
                                   For Each Ventana As Form In Application.OpenForms
                                       Dim Dialogo As Carpeta_Form = TryCast(Ventana, Carpeta_Form)
                                       If Dialogo IsNot Nothing AndAlso Dialogo.Visible Then
                                           Reloj.Stop()
                                           Dialogo.Carpeta_nombre = "Sur"
                                           Dialogo.Localizador = "Puerto"
                                           Dialogo.stat = True
                                           Dialogo.Hide()
                                           Exit For
                                       End If
                                   Next
                               End Sub
        Reloj.Start()
        Clic(Panel.Boton_Añadir_Carpeta)
        Reloj.Dispose()
        Assert.Equal({"ERROR. No se pudo crear la carpeta en el servidor. Intente de nuevo."}, Avisos.Textos.ToArray)
        Assert.Equal(3, id_carpetas)
        Assert.Equal(2, Panel.ListView_Carpetas.Items.Count)
        Panel.Close()
    End Sub

    <Fact>
    Sub Mis_Datos_Panel_Opens_And_Says_Its_Details_Are_Missing_Without_Server()
        Dim Datos As New Mis_Datos_Panel
        Datos.Show()
        Application.DoEvents()
        Assert.Contains("No hay informacion de mis datos en el servidor. intenta de nuevo.", Avisos.Textos)
        Datos.Close()
    End Sub

    <Fact>
    Sub Paneles_Control_Opens_With_Empty_Lists_And_Its_Error_Without_Server()
        Dim Paneles As New Paneles_Control
        Paneles.Show()
        Application.DoEvents()
        Assert.Contains("ERROR. No se pudo leer la lista de paneles del servidor. Intente de nuevo.", Avisos.Textos)
        Assert.Equal(0, Paneles.ListView_Paneles1.Items.Count)
        Assert.Equal(4, Paneles.ListView_Paneles2.Columns.Count)
        Paneles.Close()
    End Sub

    <Fact>
    Sub Panel_Control_Form_Checks_The_Panel_Folders_And_Writes_Them_Back()
        Dim Panel As New Panel_Control_Form With {.Mac = "AAAABBBBCCCCDDDDEEEE", .Modo = "1", .ID_Carpetas = "7/3/", .Localizacion = "Entrada"}
        Panel.Show()
        Application.DoEvents()
        Dim Lista As ListView = Panel.ListView_Carpetas
        Assert.Equal(3, Lista.Items.Count)
        Assert.Equal("Centro \ Calle Mayor", Lista.Items(0).SubItems(2).Text)
        Assert.Equal({True, False, True}, {Lista.Items(0).Checked, Lista.Items(1).Checked, Lista.Items(2).Checked})
        Assert.Equal("Personalizado", Panel.ComboBox_Modo.SelectedItem)

        Lista.Items(1).Checked = True
        Lista.Items(2).Checked = False
        Panel.Button_Act.PerformClick()
        Assert.True(Panel.stat)
        Assert.Equal("3/5/", Panel.ID_Carpetas)
        Assert.Equal("AAAABBBBCCCCDDDDEEEE", Panel.Mac)
        Panel.Close()
    End Sub

    ' Closes every message box the forms show and keeps its text.
    Private NotInheritable Class Avisos_Cerrados
        Implements IDisposable

        Public ReadOnly Textos As New Collections.Generic.List(Of String)
        Private WithEvents Reloj As New Timer With {.Interval = 50}

        Sub New()
            Reloj.Start()
        End Sub

        Private Sub Reloj_Tick(sender As Object, e As EventArgs) Handles Reloj.Tick
            For Each Ventana As Form In Linq.Enumerable.ToList(Linq.Enumerable.Cast(Of Form)(Application.OpenForms))
                If Ventana.GetType.Name.Contains("MessageBox") Then
                    Dim Campo As Reflection.FieldInfo = Ventana.GetType.GetField("msgbox_text", Reflection.BindingFlags.Instance Or Reflection.BindingFlags.NonPublic)
                    Textos.Add(If(Campo Is Nothing, Ventana.Text, CStr(Campo.GetValue(Ventana))))
                    Ventana.Close()
                End If
            Next
        End Sub

        Sub Dispose() Implements IDisposable.Dispose
            Reloj.Dispose()
        End Sub

    End Class

End Class
