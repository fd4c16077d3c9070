Public Class ModuloTests

    <Fact>
    Sub Tag_Built_Is_Read_Back_And_Missing_Tag_Gives_Default()
        Dim Texto As String = 태그생성("Nombre", "Pantalla 1") & 태그생성("Modo", "2")
        Assert.Equal("Pantalla 1", 태그값(Texto, "Nombre"))
        Assert.Equal("2", 태그값(Texto, "MODO"))
        Assert.Equal("nada", 태그값(Texto, "Falta", "nada"))
    End Sub

    <Fact>
    Sub Cipher_Decrypts_What_It_Encrypts()
        Dim Cifrador As New 공용모듈.암호화도구(Clave_QueryString)
        Dim Cifrado As String = Cifrador.암호화("usuario|12|carpeta")
        Assert.NotEqual("usuario|12|carpeta", Cifrado)
        Assert.Equal("usuario|12|carpeta", Cifrador.복호화(Cifrado))
        Assert.Equal(Cifrado, 암호화("usuario|12|carpeta"))
    End Sub

    <Fact>
    Sub Colour_Goes_To_Six_Hex_Digits_And_Back()
        Assert.Equal("FF8000", Conv_Color(Color.FromArgb(255, 128, 0)))
        Assert.Equal(Color.FromArgb(255, 18, 52, 86).ToArgb, Conv_Color("123456").ToArgb)
        Assert.Equal(Color.Empty, Conv_Color("zz"))
    End Sub

    <Fact>
    Sub Folder_Name_Keeps_Letters_Digits_Spaces_Dashes()
        Assert.Equal("Farmacia Pérez-2_b", Limpiar_Texto(" Farmacia Pérez-2_b/../'; "))
    End Sub

End Class
