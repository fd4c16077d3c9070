Imports System.Drawing.Drawing2D
Imports System.Drawing.Text

Partial Public Class Control_Boton

    Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()

    End Sub

    Public Enum Situacion
        Arriba_Izquierda
        Arriba_Centro
        Arriba_Derecha
        Centro_Izquierda
        Centro_Centro
        Centro_Derecha
        Abajo_Izquierda
        Abajo_Centro
        Abajo_Derecha
    End Enum

    Public Enum Img_Visible
        Si
        No
    End Enum

    Public Enum Intermitencia_Tipo_Valores
        Intermitente
    End Enum

#Region "_____________  PROPIEDADES PUBLICAS"

    Private m_Activado As Boolean
    Private m_Animacion As Boolean = True
    Private m_Doble_Funcion As Boolean
    Private m_Intensidad As Integer = 40
    Private m_Color_Fondo As Color = Color.SteelBlue
    Private m_Color_Fondo_Act As Color = Color.Blue
    Private m_Color_Fondo2 As Color = Color.CadetBlue
    Private m_Color_Fondo2_Act As Color = Color.Blue
    Private m_Color_Borde As Color = Color.PaleGoldenrod
    Private m_Color_Borde_Act As Color = Color.PaleGoldenrod
    Private m_Grosor As Integer = 2
    Private m_Radio As Integer = 15
    Private m_Separacion As Integer = 2
    Private m_Texto As String = ""
    Private m_texto_Color As Color = Color.White
    Private m_texto_Color_Act As Color = Color.Navy
    Private m_Texto_Font As Font = New Font("Microsoft Sans Serif", 12, FontStyle.Bold)
    Private m_Texto_Situacion As Situacion = Situacion.Centro_Centro
    Private m_Imagen As Bitmap
    Private m_Imagen_Ajustar As Boolean
    Private m_Imagen_Situacion As Situacion = Situacion.Centro_Izquierda
    Private m_Imagen_Visible As Img_Visible = Img_Visible.Si
    Private m_Intermitencia_Activado As Boolean
    Private m_Intermitencia_Tipo As Intermitencia_Tipo_Valores = Intermitencia_Tipo_Valores.Intermitente
    Private m_Intermitencia_Color_Fondo As Color = Color.Empty
    Private m_Intermitencia_Color_Fondo2 As Color = Color.Empty
    Private m_Intermitencia_Intensidad As Integer = 50
    ' Estado interno: ratón encima y fase de la intermitencia.
    Private m_Encima As Boolean
    Private m_Fase_Intermitencia As Boolean

    Property P_Activado As Boolean
        Get
            Return m_Activado
        End Get
        Set(ByVal value As Boolean)
            m_Activado = value
            Dibujar_Control()
        End Set
    End Property

    Property P_Animacion As Boolean
        Get
            Return m_Animacion
        End Get
        Set(ByVal value As Boolean)
            m_Animacion = value
            Dibujar_Control()
        End Set
    End Property

    Property P_Doble_Funcion As Boolean
        Get
            Return m_Doble_Funcion
        End Get
        Set(ByVal value As Boolean)
            m_Doble_Funcion = value
            Dibujar_Control()
        End Set
    End Property

    Property P_Intensidad As Integer
        Get
            Return m_Intensidad
        End Get
        Set(ByVal value As Integer)
            m_Intensidad = value
            Dibujar_Control()
        End Set
    End Property

    Property P_Color_Fondo As Color
        Get
            Return m_Color_Fondo
        End Get
        Set(ByVal value As Color)
            m_Color_Fondo = value
            Dibujar_Control()
        End Set
    End Property

    Property P_Color_Fondo_Act As Color
        Get
            Return m_Color_Fondo_Act
        End Get
        Set(ByVal value As Color)
            m_Color_Fondo_Act = value
            Dibujar_Control()
        End Set
    End Property

    Property P_Color_Fondo2 As Color
        Get
            Return m_Color_Fondo2
        End Get
        Set(ByVal value As Color)
            m_Color_Fondo2 = value
            Dibujar_Control()
        End Set
    End Property

    Property P_Color_Fondo2_Act As Color
        Get
            Return m_Color_Fondo2_Act
        End Get
        Set(ByVal value As Color)
            m_Color_Fondo2_Act = value
            Dibujar_Control()
        End Set
    End Property

    Property P_Color_Borde As Color
        Get
            Return m_Color_Borde
        End Get
        Set(ByVal value As Color)
            m_Color_Borde = value
            Dibujar_Control()
        End Set
    End Property

    Property P_Color_Borde_Act As Color
        Get
            Return m_Color_Borde_Act
        End Get
        Set(ByVal value As Color)
            m_Color_Borde_Act = value
            Dibujar_Control()
        End Set
    End Property

    Property P_Grosor As Integer
        Get
            Return m_Grosor
        End Get
        Set(ByVal value As Integer)
            m_Grosor = value
            Dibujar_Control()
        End Set
    End Property

    Property P_Radio As Integer
        Get
            Return m_Radio
        End Get
        Set(ByVal value As Integer)
            m_Radio = value
            Dibujar_Control()
        End Set
    End Property

    Property P_Separacion As Integer
        Get
            Return m_Separacion
        End Get
        Set(ByVal value As Integer)
            m_Separacion = value
            Dibujar_Control()
        End Set
    End Property

    Property P_Texto As String
        Get
            Return m_Texto
        End Get
        Set(ByVal value As String)
            m_Texto = value
            Dibujar_Control()
        End Set
    End Property

    Property P_texto_Color As Color
        Get
            Return m_texto_Color
        End Get
        Set(ByVal value As Color)
            m_texto_Color = value
            Dibujar_Control()
        End Set
    End Property

    Property P_texto_Color_Act As Color
        Get
            Return m_texto_Color_Act
        End Get
        Set(ByVal value As Color)
            m_texto_Color_Act = value
            Dibujar_Control()
        End Set
    End Property

    Property P_Texto_Font As Font
        Get
            Return m_Texto_Font
        End Get
        Set(ByVal value As Font)
            m_Texto_Font = value
            Dibujar_Control()
        End Set
    End Property

    Property P_Texto_Situacion As Situacion
        Get
            Return m_Texto_Situacion
        End Get
        Set(ByVal value As Situacion)
            m_Texto_Situacion = value
            Dibujar_Control()
        End Set
    End Property

    Property P_Imagen As Bitmap
        Get
            Return m_Imagen
        End Get
        Set(ByVal value As Bitmap)
            m_Imagen = value
            Dibujar_Control()
        End Set
    End Property

    Property P_Imagen_Ajustar As Boolean
        Get
            Return m_Imagen_Ajustar
        End Get
        Set(ByVal value As Boolean)
            m_Imagen_Ajustar = value
            Dibujar_Control()
        End Set
    End Property

    Property P_Imagen_Situacion As Situacion
        Get
            Return m_Imagen_Situacion
        End Get
        Set(ByVal value As Situacion)
            m_Imagen_Situacion = value
            Dibujar_Control()
        End Set
    End Property

    Property P_Imagen_Visible As Img_Visible
        Get
            Return m_Imagen_Visible
        End Get
        Set(ByVal value As Img_Visible)
            m_Imagen_Visible = value
            Dibujar_Control()
        End Set
    End Property

    Property P_Intermitencia_Activado As Boolean
        Get
            Return m_Intermitencia_Activado
        End Get
        Set(ByVal value As Boolean)
            m_Intermitencia_Activado = value
            m_Fase_Intermitencia = False
            Timer_Intermitencia.Enabled = value
            Dibujar_Control()
        End Set
    End Property

    Property P_Intermitencia_Tipo As Intermitencia_Tipo_Valores
        Get
            Return m_Intermitencia_Tipo
        End Get
        Set(ByVal value As Intermitencia_Tipo_Valores)
            m_Intermitencia_Tipo = value
            Dibujar_Control()
        End Set
    End Property

    Property P_Intermitencia_Color_Fondo As Color
        Get
            Return m_Intermitencia_Color_Fondo
        End Get
        Set(ByVal value As Color)
            m_Intermitencia_Color_Fondo = value
            Dibujar_Control()
        End Set
    End Property

    Property P_Intermitencia_Color_Fondo2 As Color
        Get
            Return m_Intermitencia_Color_Fondo2
        End Get
        Set(ByVal value As Color)
            m_Intermitencia_Color_Fondo2 = value
            Dibujar_Control()
        End Set
    End Property

    Property P_Intermitencia_Intensidad As Integer
        Get
            Return m_Intermitencia_Intensidad
        End Get
        Set(ByVal value As Integer)
            m_Intermitencia_Intensidad = value
            Dibujar_Control()
        End Set
    End Property

#End Region

#Region "_____________________________RUTINAS PRIVADAS"

    Private Sub Control_Boton_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dibujar_Control()
    End Sub

    Private Sub Control_Boton_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize
        Dibujar_Control()
    End Sub

    Private Sub Control_Boton_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        m_Encima = True
        Dibujar_Control()
    End Sub

    Private Sub Control_Boton_MouseLeave(sender As Object, e As EventArgs) Handles Me.MouseLeave
        m_Encima = False
        Dibujar_Control()
    End Sub

    Private Sub Timer_Intermitencia_Tick(sender As Object, e As EventArgs) Handles Timer_Intermitencia.Tick
        m_Fase_Intermitencia = Not m_Fase_Intermitencia
        Dibujar_Control()
    End Sub

    ' Un botón de doble función cambia de estado antes de avisar del clic.
    Protected Overrides Sub OnClick(e As EventArgs)
        If m_Doble_Funcion Then P_Activado = Not m_Activado
        MyBase.OnClick(e)
    End Sub

    ''' <summary>
    ''' Draws the rounded button, its image and its caption into a bitmap that becomes the
    ''' control's BackgroundImage.
    ''' </summary>
    Sub Dibujar_Control()

        If Me.Width <= 0 OrElse Me.Height <= 0 Then Exit Sub

        Dim oColor1 As Color = If(m_Activado, m_Color_Fondo_Act, m_Color_Fondo)
        Dim oColor2 As Color = If(m_Activado, m_Color_Fondo2_Act, m_Color_Fondo2)
        Dim oColor_Borde As Color = If(m_Activado, m_Color_Borde_Act, m_Color_Borde)
        Dim oColor_Texto As Color = If(m_Activado, m_texto_Color_Act, m_texto_Color)

        If m_Intermitencia_Activado AndAlso m_Fase_Intermitencia Then
            oColor1 = If(m_Intermitencia_Color_Fondo = Color.Empty, 밝기조정(oColor1, m_Intermitencia_Intensidad), m_Intermitencia_Color_Fondo)
            oColor2 = If(m_Intermitencia_Color_Fondo2 = Color.Empty, 밝기조정(oColor2, m_Intermitencia_Intensidad), m_Intermitencia_Color_Fondo2)
        End If
        If m_Animacion AndAlso m_Encima Then
            oColor1 = 밝기조정(oColor1, m_Intensidad)
            oColor2 = 밝기조정(oColor2, m_Intensidad)
        End If

        Dim oBitmap As Bitmap = New Bitmap(Me.Width, Me.Height, Imaging.PixelFormat.Format32bppArgb)
        Dim oGraphics As Graphics = Graphics.FromImage(oBitmap)

        oGraphics.SmoothingMode = SmoothingMode.HighQuality
        oGraphics.CompositingQuality = CompositingQuality.HighQuality
        oGraphics.InterpolationMode = InterpolationMode.HighQualityBicubic
        oGraphics.TextRenderingHint = TextRenderingHint.AntiAlias

        Dim oMedio As Integer = m_Grosor \ 2
        Dim oRadio As Integer = Math.Max(1, Math.Min(m_Radio, Math.Min(Me.Width, Me.Height) - m_Grosor - 1))
        Dim orect_x As Integer = oMedio
        Dim orect_y As Integer = oMedio
        Dim orect_Ancho As Integer = Me.Width - m_Grosor - 1
        Dim orect_Alto As Integer = Me.Height - m_Grosor - 1

        Dim oRoundedRect As GraphicsPath = New GraphicsPath()
        oRoundedRect.AddArc(orect_x, orect_y, oRadio, oRadio, 180, 90)
        oRoundedRect.AddArc(orect_x + orect_Ancho - oRadio, orect_y, oRadio, oRadio, 270, 90)
        oRoundedRect.AddArc(orect_x + orect_Ancho - oRadio, orect_y + orect_Alto - oRadio, oRadio, oRadio, 0, 90)
        oRoundedRect.AddArc(orect_x, orect_y + orect_Alto - oRadio, oRadio, oRadio, 90, 90)
        oRoundedRect.CloseFigure()

        Using oBrush As New LinearGradientBrush(New Rectangle(0, 0, Me.Width, Me.Height), oColor1, oColor2, LinearGradientMode.Vertical)
            oGraphics.FillPath(oBrush, oRoundedRect)
        End Using
        If m_Grosor > 0 Then
            Using oPen As New Pen(oColor_Borde, m_Grosor)
                oGraphics.DrawPath(oPen, oRoundedRect)
            End Using
        End If

        'DIBUJAR LA IMAGEN
        Dim oInterior As Rectangle = New Rectangle(m_Grosor + m_Separacion, m_Grosor + m_Separacion, Me.Width - 2 * (m_Grosor + m_Separacion), Me.Height - 2 * (m_Grosor + m_Separacion))
        If m_Imagen IsNot Nothing AndAlso m_Imagen_Visible = Img_Visible.Si AndAlso oInterior.Width > 0 AndAlso oInterior.Height > 0 Then
            Dim oTamano As Size = m_Imagen.Size
            If m_Imagen_Ajustar Then
                Dim oEscala As Double = Math.Min(oInterior.Width / oTamano.Width, oInterior.Height / oTamano.Height)
                oTamano = New Size(CInt(oTamano.Width * oEscala), CInt(oTamano.Height * oEscala))
            End If
            Dim oPunto As Point = Situar(oInterior, oTamano, m_Imagen_Situacion)
            oGraphics.DrawImage(m_Imagen, New Rectangle(oPunto, oTamano))
        End If

        'DIBUJAR EL TEXTO
        If m_Texto <> "" AndAlso oInterior.Width > 0 AndAlso oInterior.Height > 0 Then
            Dim ostrFormato As StringFormat = New StringFormat()
            ostrFormato.Alignment = Alinear(m_Texto_Situacion, True)
            ostrFormato.LineAlignment = Alinear(m_Texto_Situacion, False)
            Using oTextBrush As New SolidBrush(oColor_Texto)
                oGraphics.DrawString(m_Texto, m_Texto_Font, oTextBrush, oInterior, ostrFormato)
            End Using
        End If

        oGraphics.Dispose()
        Dim oAnterior As Image = Me.BackgroundImage
        Me.BackgroundImage = oBitmap
        If oAnterior IsNot Nothing Then oAnterior.Dispose()

    End Sub

    ' Near, Center or Far along one axis: across from the _Izquierda / _Centro / _Derecha part of the
    ' position, down from its Arriba_ / Centro_ / Abajo_ part (the enum lists them row by row).
    Private Shared Function Alinear(ByVal oSituacion As Situacion, ByVal Horizontal As Boolean) As StringAlignment
        Return CType(If(Horizontal, oSituacion Mod 3, oSituacion \ 3), StringAlignment)
    End Function

    ' Top-left corner of a block of the given size placed in the area at the given position.
    Private Function Situar(ByVal oArea As Rectangle, ByVal oTamano As Size, ByVal oSituacion As Situacion) As Point
        Return New Point(oArea.Left + (oArea.Width - oTamano.Width) * Alinear(oSituacion, True) \ 2,
                         oArea.Top + (oArea.Height - oTamano.Height) * Alinear(oSituacion, False) \ 2)
    End Function

#End Region
End Class
