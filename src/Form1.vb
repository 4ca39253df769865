Public Class Form1
    ' Declaración de variables

    ' Mapeo y puntos extremos de la pantalla virtual.

    Dim anchop, altop, xmax, xmin, ymax, ymin As Integer
    Dim xpre, ypre, xprepre, yprepre As Integer  'Variables que almacena las coordenadas del paso anterior.

    ' Dimensionamiento de coordenadas para la curva producida.
    'por ecuación de pares ordenados para animación.

    Dim x(10), y(10) As Integer

    Dim x1, x2, y1, y2 As Integer
    Dim tiempo As Double 'Variable para el ciclo, simula el tiempo  en la ilusión.

    Dim pizarra As System.Drawing.Graphics 'Pizarra virtual para realizar el trazo de la figura con librerías de Framework.

    Dim tiza As New System.Drawing.Pen(Color.Black, 5) 'Creando el objeto pluma/tiza.

    Dim f1, f2 As Integer 'Variables que almacenas las frecuencias que intervienen en el ejercicio.
    Dim amp1, amp2, desfase As Double  'Amplitudes y defase del MAS realizado.
    Dim n As Integer ' Rastreador del ciclo

    Dim punto1, punto2 As Point

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Panel1.BackColor = Color.LightBlue

        pizarra = Panel1.CreateGraphics

        For n = 0 To 7
            x(n) = 0
        Next

    End Sub

    Private Sub realizar_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles realizar.Click
        x1 = 0
        y1 = 0
        xpre = 0
        ypre = 0
        yprepre = 0
        xprepre = 0
        xmax = 1000
        xmin = -1000
        ymax = 1000
        ymin = -1000

        tiempo = 0

        amp1 = 500
        amp2 = 500
        f1 = 3
        f2 = 4
        desfase = -0.785398
        ' Half of the 40-unit marker, so each marker is centred on its point.
        altop = -20
        anchop = -20

        ' Without the reset, each click would stack another transform.
        pizarra.ResetTransform()
        ' The negative Y scale makes y grow upward; 2000 units span the panel, giving 0.265 px per
        ' unit at 530 px.
        pizarra.ScaleTransform(Panel1.Width / (xmax - xmin), -Panel1.Height / (ymax - ymin))
        ' Translation is in world units after the scale, so the origin lands at the panel centre:
        ' with width 530, x -1000 maps to 0 px and x 1000 to 530 px.
        pizarra.TranslateTransform(Math.Abs(xmin), -Math.Abs(ymax))

        Timer1.Enabled = True
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick

        y(0) = CInt(amp2 * Math.Sin(f2 * tiempo + desfase))
        x(0) = CInt(amp1 * Math.Sin(f1 * tiempo))

        If x(9) <> x(10) And y(9) <> y(10) Then
            pizarra.DrawLine(Pens.Black, x(9), y(9), x(10), y(10))

        End If

        ' Erases last tick's markers by painting them in the panel colour; this must come before
        ' the new markers are drawn.
        pizarra.FillEllipse(Brushes.LightBlue, 0, y(1) + altop, 40, 40)
        pizarra.FillEllipse(Brushes.LightBlue, x(1) + anchop, 0, 40, 40)
        pizarra.FillEllipse(Brushes.LightBlue, x(1) + anchop, y(1) + altop, 40, 40)

        pizarra.FillEllipse(Brushes.Beige, 0, y(0) + altop, 40, 40)
        pizarra.FillEllipse(Brushes.Beige, x(0) + anchop, 0, 40, 40)
        pizarra.FillEllipse(Brushes.Beige, x(0) + anchop, y(0) + anchop, 40, 40)

        tiempo = tiempo + 0.01
        xprepre = xpre
        yprepre = ypre


        ypre = y1
        xpre = x1
        ' Runs from the top down so each slot takes the previous tick's value; x(1) then holds the
        ' last drawn marker position.
        For n = 10 To 1 Step -1
            x(n) = x(n - 1)
            y(n) = y(n - 1)
        Next

    End Sub
End Class
