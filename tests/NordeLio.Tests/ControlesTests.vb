Public Class ControlesTests

    <Fact>
    Sub CheckBox_Click_Raises_Its_Value_And_Third_Option_Hides_When_Empty()
        Dim Casilla As New Control_CheckBox With {.Width = 526, .P_Opcion_2 = "Quizá"}
        Dim Ventana As Form = Mostrar(Casilla)
        Dim Recibido As Integer = -1
        AddHandler Casilla.P_Valor_Cambio, Sub(Valor) Recibido = Valor
        Assert.True(Casilla.Label_2.Visible)
        Clic(Casilla.Label_1)
        Assert.Equal(1, Recibido)
        Assert.Equal(1, Casilla.P_Valor)
        Casilla.P_Opcion_2 = ""
        Assert.False(Casilla.Label_2.Visible)
        Ventana.Close()
    End Sub

    <Fact>
    Sub Boton_Double_Function_Click_Toggles_Activado()
        Dim Boton As New Control_Boton With {.P_Doble_Funcion = True}
        Clic(Boton)
        Assert.True(Boton.P_Activado)
        Clic(Boton)
        Assert.False(Boton.P_Activado)
        Boton.P_Doble_Funcion = False
        Clic(Boton)
        Assert.False(Boton.P_Activado)
    End Sub

    <Fact>
    Sub Boton_Texto_Set_At_Run_Time_Is_Drawn()
        Dim Boton As New Control_Boton With {.Size = New Size(200, 60), .P_texto_Color = Color.White, .P_Color_Fondo = Color.Black, .P_Color_Fondo2 = Color.Black}
        Dim Sin_Texto As Integer = Pixeles_Claros(Boton.BackgroundImage)
        Boton.P_Texto = "Fotos"
        Assert.True(Pixeles_Claros(Boton.BackgroundImage) > Sin_Texto + 20)
    End Sub

    Private Function Pixeles_Claros(ByVal Imagen As Image) As Integer
        Dim Mapa As New Bitmap(Imagen)
        Dim Claros As Integer = 0
        For x As Integer = 10 To Mapa.Width - 11
            For y As Integer = 10 To Mapa.Height - 11
                If Mapa.GetPixel(x, y).GetBrightness() > 0.7 Then Claros += 1
            Next
        Next
        Return Claros
    End Function

End Class
