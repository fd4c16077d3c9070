' Draws a labelled selector with two or three options. It paints a rounded background with a
' caption on the left and clickable labels on the right, one of them highlighted. Every property
' setter, plus Load, Paint and Resize, calls Dibujar_Control. That method paints the background
' and caption through CreateGraphics, then lays out and colours Label_0, Label_1 and Label_2 from
' the shared fields. Clicking a label stores its index in m_Valor, redraws and then raises
' P_Valor_Cambio, while setting P_Valor from code redraws without raising the event.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text

Partial Public Class Control_CheckBox

    Sub New()
        ' Llamada necesaria para el diseñador.
        InitializeComponent()

    End Sub

#Region "_____________  PROPIEDADES PUBLICAS"

    Private m_Texto As String = p.cadena_vacia
    Private m_Opcion_0 As String = p.No
    Private m_Opcion_1 As String = p.Si
    Private m_Opcion_2 As String = p.cadena_vacia
    Private m_Color_Opcion_0 As Color = Color.LimeGreen
    ''' <summary>
    ''' Percentage of the control's width given to the option labels; the caption gets 95 minus this
    ''' percent, so 30 leaves 65 percent for text.
    ''' </summary>
    Private m_Ancho_Opciones_PC As Integer = 30
    Private m_Color_Letra As Color = Color.White
    Private m_Texto_Font As Font = New Font(p.tipo_letra, 12)
    ''' <summary>
    ''' Index of the highlighted option, where 0, 1 and 2 match Label_0 to Label_2; any other value
    ''' matches no case in Dibujar_Control, so the labels keep their previous colours.
    ''' </summary>
    Private m_Valor As Integer
    Private m_Fondo_Color As Color = Color.Transparent

    'aqui el evento
    Public Event P_Valor_Cambio(ByVal Valor As Integer)


    Property P_Fondo_Color As Color
        Get
            Return m_Fondo_Color
        End Get
        Set(ByVal value As Color)
            m_Fondo_Color = value
            Dibujar_Control()
        End Set
    End Property

    Property P_Color_Opcion_0 As Color
        Get
            Return m_Color_Opcion_0
        End Get
        Set(ByVal value As Color)
            m_Color_Opcion_0 = value
            Dibujar_Control()
        End Set
    End Property


    ''' <summary>
    ''' Setting this redraws the highlight but does not raise P_Valor_Cambio; only the label clicks
    ''' do.
    ''' </summary>
    Property P_Valor As Integer
        Get
            Return m_Valor
        End Get
        Set(ByVal value As Integer)
            m_Valor = value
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

    Property P_Opcion_0 As String
        Get
            Return m_Opcion_0
        End Get
        Set(ByVal value As String)
            m_Opcion_0 = value
            Dibujar_Control()
        End Set
    End Property

    Property P_Opcion_1 As String
        Get
            Return m_Opcion_1
        End Get
        Set(ByVal value As String)
            m_Opcion_1 = value
            Dibujar_Control()
        End Set
    End Property

    ''' <summary>
    ''' Dibujar_Control compares this with p.cadena_vacia to decide whether the third label is shown
    ''' and whether the option band is split in two or in three.
    ''' </summary>
    Property P_Opcion_2 As String
        Get
            Return m_Opcion_2
        End Get
        Set(ByVal value As String)
            m_Opcion_2 = value
            Dibujar_Control()
        End Set
    End Property

    Property P_Color_Letra As Color
        Get
            Return m_Color_Letra
        End Get
        Set(ByVal value As Color)
            m_Color_Letra = value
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


    Property P_Ancho_Opciones_PC As Integer
        Get
            Return m_Ancho_Opciones_PC
        End Get
        Set(ByVal value As Integer)
            m_Ancho_Opciones_PC = value
            Dibujar_Control()
        End Set
    End Property


#End Region

#Region "_____________________________RUTINAS PRIVADAS"

    Private Sub Control_CheckBox_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dibujar_Control()
    End Sub

    Private Sub Control_CheckBox_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        Dibujar_Control()
    End Sub

    Private Sub Control_CheckBox_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Resize

        Dibujar_Control()
    End Sub

    Sub Dibujar_Control()


        ' Height follows the font rather than the designer: a size 12 font gives 3 × 12 = 36
        ' pixels, so changing P_Texto_Font also resizes the control.
        Me.Height = m_Texto_Font.Size * 3

        Dim oGraphics As Graphics = CreateGraphics()

        oGraphics.SmoothingMode = SmoothingMode.HighQuality
        oGraphics.CompositingQuality = CompositingQuality.HighQuality
        oGraphics.InterpolationMode = InterpolationMode.HighQualityBicubic
        oGraphics.TextRenderingHint = TextRenderingHint.ClearTypeGridFit

        Dim oRoundedRect As GraphicsPath = New GraphicsPath()
        Dim orect_x As Integer = 0
        Dim orect_y As Integer = 0

        ' Used as the width and height of each arc's bounding box, so each corner is a quarter
        ' curve 15 pixels across, and the straight edges stop 15 pixels short of each corner to
        ' meet the arcs.
        Dim oradioEsquina As Integer = 15
        Dim orect_Ancho As Integer = Me.Width
        Dim orect_Alto As Integer = Me.Height

        ' The outline runs clockwise from the top edge, each line ending where the next arc
        ' begins, and CloseFigure joins the last arc back to the first line.
        oRoundedRect.AddLine(orect_x + oradioEsquina, orect_y, orect_x + orect_Ancho - oradioEsquina, orect_y)
        oRoundedRect.AddArc(orect_x + orect_Ancho - oradioEsquina, orect_y, oradioEsquina, oradioEsquina, 270, 90)
        oRoundedRect.AddLine(orect_x + orect_Ancho, orect_y + oradioEsquina, orect_x + orect_Ancho, orect_y + orect_Alto - oradioEsquina)
        oRoundedRect.AddArc(orect_x + orect_Ancho - oradioEsquina, orect_y + orect_Alto - oradioEsquina, oradioEsquina, oradioEsquina, 0, 90)
        oRoundedRect.AddLine(orect_x + orect_Ancho - oradioEsquina, orect_y + orect_Alto, orect_x + oradioEsquina, orect_y + orect_Alto)
        oRoundedRect.AddArc(orect_x, orect_y + orect_Alto - oradioEsquina, oradioEsquina, oradioEsquina, 90, 90)
        oRoundedRect.AddLine(orect_x, orect_y + orect_Alto - oradioEsquina, orect_x, orect_y + oradioEsquina)
        oRoundedRect.AddArc(orect_x, orect_y, oradioEsquina, oradioEsquina, 180, 90)
        oRoundedRect.CloseFigure()
        Using oFondoBrush As New SolidBrush(m_Fondo_Color)
            oGraphics.FillPath(oFondoBrush, oRoundedRect)
        End Using

        'DIBUJAR EL TEXTO
        Dim ostrFormato As StringFormat = New StringFormat()

        ostrFormato.Alignment = StringAlignment.Near
        ostrFormato.LineAlignment = StringAlignment.Center

        Dim oTextBrush As SolidBrush = New SolidBrush(m_Color_Letra)
        ' The caption box starts 10 pixels in and spans (95 − P_Ancho_Opciones_PC) percent of the
        ' width; with Width 300 and 30 percent that is 300 × 0.65 = 195 pixels, ending before the
        ' option labels, which start at 200.
        Dim ocadRectangle As Rectangle = New Rectangle(10, 0, Me.Width * ((95 - m_Ancho_Opciones_PC) / 100), Me.Height)
        oGraphics.DrawString(m_Texto, m_Texto_Font, oTextBrush, ocadRectangle, ostrFormato)
        ' What this drawing made is released once it is on the surface.
        oGraphics.Dispose()
        oTextBrush.Dispose()
        ostrFormato.Dispose()
        oRoundedRect.Dispose()

        '---------------PARA LAS OPCIONES-----------------

        Label_0.Text = m_Opcion_0
        Label_0.Font = m_Texto_Font
        ' Labels take 80 percent of the height with a 10 percent margin above; at height 36 that
        ' gives height 29 (28.8 rounded) and top 4 (3.6 rounded).
        Label_0.Height = Me.Height * 0.8
        Label_0.Top = Me.Height * 0.1

        Label_1.Text = m_Opcion_1
        Label_1.Font = m_Texto_Font
        Label_1.Height = Me.Height * 0.8
        Label_1.Top = Me.Height * 0.1

        Label_2.Text = m_Opcion_2
        Label_2.Font = m_Texto_Font
        Label_2.Height = Me.Height * 0.8
        Label_2.Top = Me.Height * 0.1

        ' Two-option layout: with Width 300 and 30 percent, each label is 300 × 30 / 2 / 100 = 45
        ' wide. Label_0 starts at 300 × 0.70 − 10 = 200 and Label_1 at 245, so the pair ends 10
        ' pixels short of the right edge.
        If m_Opcion_2 = p.cadena_vacia Then
            Label_2.Visible = False
            Dim ancho_boton As Integer = Me.Width * m_Ancho_Opciones_PC / 2 / 100

            Label_0.Width = ancho_boton
            Label_0.Left = Me.Width * ((100 - m_Ancho_Opciones_PC) / 100) - 10

            Label_1.Width = ancho_boton
            Label_1.Left = Label_0.Left + ancho_boton

        Else
            Label_2.Visible = True
            ' Same band split in three: at Width 300 each label is 30 wide, starting at 200, 230
            ' and 260, and still ending at 290.
            Dim ancho_boton As Integer = Me.Width * m_Ancho_Opciones_PC / 3 / 100

            Label_0.Width = ancho_boton
            Label_0.Left = Me.Width * ((100 - m_Ancho_Opciones_PC) / 100) - 10

            Label_1.Width = ancho_boton
            Label_1.Left = Label_0.Left + ancho_boton

            Label_2.Width = ancho_boton
            Label_2.Left = Label_1.Left + ancho_boton
        End If

        ' The chosen label gets a highlight background and white text, and the others turn grey;
        ' only option 0 takes its colour from P_Color_Opcion_0, while options 1 and 2 use
        ' LimeGreen.
        Select Case m_Valor
            Case 0
                Label_0.BackColor = m_Color_Opcion_0
                Label_0.ForeColor = Color.White
                Label_1.BackColor = Color.Gray
                Label_1.ForeColor = Color.DarkGray
                Label_2.BackColor = Color.Gray
                Label_2.ForeColor = Color.DarkGray
            Case 1
                Label_0.BackColor = Color.Gray
                Label_0.ForeColor = Color.DarkGray
                Label_1.BackColor = Color.LimeGreen
                Label_1.ForeColor = Color.White
                Label_2.BackColor = Color.Gray
                Label_2.ForeColor = Color.DarkGray
            Case 2
                Label_0.BackColor = Color.Gray
                Label_0.ForeColor = Color.DarkGray
                Label_1.BackColor = Color.Gray
                Label_1.ForeColor = Color.DarkGray
                Label_2.BackColor = Color.LimeGreen
                Label_2.ForeColor = Color.White
        End Select

    End Sub

    'ZONA DE EVENTOS PROPIOS DE LA RUTINA

    Private Sub Label_0_Click(sender As Object, e As EventArgs) Handles Label_0.Click

        ' The value is stored and drawn before the event fires, so a handler reading P_Valor or
        ' looking at the labels already sees the new choice.
        m_Valor = 0

        Dibujar_Control()

        RaiseEvent P_Valor_Cambio(m_Valor)

    End Sub

    Private Sub Label_1_Click(sender As Object, e As EventArgs) Handles Label_1.Click

        m_Valor = 1

        Dibujar_Control()

        RaiseEvent P_Valor_Cambio(m_Valor)

    End Sub

    Private Sub Label_2_Click(sender As Object, e As EventArgs) Handles Label_2.Click

        ' This click can only arrive while Label_2 is visible, which is when P_Opcion_2 differs
        ' from p.cadena_vacia.
        m_Valor = 2

        Dibujar_Control()

        RaiseEvent P_Valor_Cambio(m_Valor)


    End Sub


#End Region
End Class
