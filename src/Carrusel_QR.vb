Imports System.IO
Public Class Carrusel_QR
    Public Enlace As String
    Public logo_copa As Boolean
    Private Sub Carrusel_QR_Load(sender As Object, e As EventArgs) Handles Me.Load
        TextBox_Enlace.Text = Enlace
        Try
            Dim qrGenerator As New QRCoder.QRCodeGenerator()
            ' Enlace is read only here, so set it before the form loads. Level Q lets the code
            ' still scan with part of it hidden by the logo.
            Dim qrCodeData As QRCoder.QRCodeData = qrGenerator.CreateQrCode(Enlace, QRCoder.QRCodeGenerator.ECCLevel.Q)
            Dim qrCode As New QRCoder.QRCode(qrCodeData)
            Dim bmp As Bitmap
            If logo_copa = True Then
                'creamos otro qr para sumar el logo
                graba_carrega_img_pdf_qr("copa", path_fich_parcial_xm & NOM_img_qr, "copa.bmp", False)
                Dim logoImage As Bitmap = CType(Image.FromFile(path_fich_parcial_xm & "copa_qr.bmp"), Bitmap)
                ' Seven pixels per module; the logo spans 25 percent of the image width.
                ' QRCoder 1.4.1 draws no border round the logo, but builds its rounded outline
                ' with a radius of twice the border, and GDI+ refuses an arc of size 0: so 1.
                bmp = qrCode.GetGraphic(7, Color.Black, Color.White, logoImage, 25, 1, True)
                ' The PNG exists only after this branch, so only here is the copy button shown.
                bmp.Save(path_fich_parcial_xm & NOM_img_qr & punto & "png", System.Drawing.Imaging.ImageFormat.Png)
                Button2.Visible = True
            Else
                bmp = qrCode.GetGraphic(7, Color.Black, Color.White, True)
                Button2.Visible = False
            End If
            PictureBox_qr.Image = bmp
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        System.Diagnostics.Process.Start(Enlace)
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Try
            ' Overwrites any file of that name on the desktop.
            System.IO.File.Copy(path_fich_parcial_xm & NOM_img_qr & punto & "png", Path.Combine(My.Computer.FileSystem.SpecialDirectories.Desktop, NOM_img_qr & punto & "png"), True)
            MsgBox("Se ha copiado el" & vbCr & "QR en el escritorio, en formato ""png""")
        Catch ex2 As Exception
            MsgBox(ex2.Message)
        End Try
    End Sub
End Class
