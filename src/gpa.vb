''' <summary>
''' The main window: it holds the system (the line array, 16 subs, 10 mics and 10 audience lines),
''' its panels, the level at each mic and the view.
''' </summary>
Public Class gpa
    ''' <summary>
    ''' While True, every change handler exits without writing back, so code can fill the controls.
    ''' It stays True until the window's Load has built the system.
    ''' </summary>
    Public controles_deshabilitados As Boolean = True
    ''' <summary>
    ''' Each array is used from index 1, and slot 0 stays Nothing. Every loop over them runs 1 to 10
    ''' or 1 to 16.
    ''' </summary>
    Public lineArray As linearray
    Public mic(10) As microfono
    Public subbajo(16) As subbajo
    Public audiencia(10) As linea
    ''' <summary>
    ''' Positions of mics and subs are stored times this; the controls show metres.
    ''' </summary>
    Public unidad_de_medida As Double = 1
    ''' <summary>
    ''' Level in dB at mic m (1 to 10) in band b (1 to 31), from variacion_respuesta_frecuencia.
    ''' </summary>
    Public nivel(10, 31) As Double

    ''' <summary>
    ''' The third-octave bands of dialogoArreglaCaja.jFrecuencia; band b is index b - 1.
    ''' </summary>
    Public Shared frecuencias() As Double = {20, 25, 31.5, 40, 50, 63, 80, 100, 125, 160, 200, 250, 315, 400, 500, 630, 800, 1000, 1250, 1600, 2000, 2500, 3150, 4000, 5000, 6300, 8000, 10000, 12500, 16000, 20000}
    ''' <summary>
    ''' suma_fuente uses this to turn metres into seconds, so 10 m gives about 29.2 ms.
    ''' </summary>
    Const velocidad_del_sonido As Double = 343      ' m/s
    ''' <summary>
    ''' With 35 pixels per metre and (0, 0) at pixel (100, 100), pantalla maps (2, 1) metres to
    ''' pixel (170, 65).
    ''' </summary>
    Const pixeles_por_metro As Single = 35
    Dim origen_de_vista As New PointF(100, 100)     ' píxel del punto (0, 0)
    ''' <summary>
    ''' Mic i gets colores(i - 1), so the ten colours cover the ten mics. The same colour marks the
    ''' mic's checkbox, view symbol and graph line.
    ''' </summary>
    Dim colores() As Color = {Color.Red, Color.Blue, Color.Green, Color.DarkOrange, Color.Purple, Color.Brown, Color.Magenta, Color.Teal, Color.Olive, Color.DeepPink}

    ''' <summary>
    ''' Filled in New. The index of each entry is its row number and equals its control's Tag, which
    ''' the shared handlers read to find the row.
    ''' </summary>
    Public controlMicsEstado(10) As CheckBox
    Public controlMicsX(10), controlMicsY(10) As NumericUpDown
    Public controlBajosEstado(16) As CheckBox
    Public controlBajosMute(16), controlBajosPolaridad(16) As Button
    Public controlBajosX(16), controlBajosY(16), controlBajosRotacion(16), controlBajosGain(16), controlBajosDelay(16) As NumericUpDown
    Public controlBajosModelo(16) As ComboBox

    ''' <summary>
    ''' Builds the rows of the Subs and Mics panels; each control's Tag holds its row number.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        ' titulos and columnas pair up by index, so each header sits at the x of the column it
        ' names.
        Dim titulos() As String = {"Mute", "Pol.", "X (m)", "Y (m)", "Rotation", "Gain (dB)", "Delay (ms)", "Model"}
        Dim columnas() As Integer = {80, 108, 140, 220, 300, 380, 460, 540}
        For c As Integer = 0 To 7
            nuevaEtiqueta(paginaBajos, titulos(c), columnas(c))
        Next
        For i As Integer = 1 To 16
            ' Rows are 26 px apart from y 26, which leaves the header labels at y 6 above the
            ' first row.
            controlBajosEstado(i) = New CheckBox With {.Text = "Sub " & i, .Tag = i, .Location = New Point(5, 26 * i), .Size = New Size(70, 20)}
            paginaBajos.Controls.Add(controlBajosEstado(i))
            AddHandler controlBajosEstado(i).CheckedChanged, AddressOf controlBajos_Cambio
            controlBajosMute(i) = New Button With {.Tag = i, .Location = New Point(80, 26 * i), .Size = New Size(24, 22)}
            paginaBajos.Controls.Add(controlBajosMute(i))
            AddHandler controlBajosMute(i).Click, AddressOf controlBajosMute_Click
            controlBajosPolaridad(i) = New Button With {.Tag = i, .Location = New Point(108, 26 * i), .Size = New Size(24, 22)}
            paginaBajos.Controls.Add(controlBajosPolaridad(i))
            AddHandler controlBajosPolaridad(i).Click, AddressOf controlBajosPolaridad_Click
            ' The ranges are: positions −5000 to 5000 with two decimals, rotation −180 to 180
            ' degrees, gain −30 to 6 dB and delay 0 to 50 ms.
            controlBajosX(i) = nuevaCaja(paginaBajos, i, 140, -5000, 5000, 2, AddressOf controlBajos_Cambio)
            controlBajosY(i) = nuevaCaja(paginaBajos, i, 220, -5000, 5000, 2, AddressOf controlBajos_Cambio)
            controlBajosRotacion(i) = nuevaCaja(paginaBajos, i, 300, -180, 180, 0, AddressOf controlBajos_Cambio)
            controlBajosGain(i) = nuevaCaja(paginaBajos, i, 380, -30, 6, 0, AddressOf controlBajos_Cambio)
            controlBajosDelay(i) = nuevaCaja(paginaBajos, i, 460, 0, 50, 2, AddressOf controlBajos_Cambio)
            controlBajosModelo(i) = New ComboBox With {.Tag = i, .Location = New Point(540, 26 * i), .Size = New Size(130, 21)}
            paginaBajos.Controls.Add(controlBajosModelo(i))
            AddHandler controlBajosModelo(i).SelectedIndexChanged, AddressOf controlBajosModelo_SelectedIndexChanged
        Next
        nuevaEtiqueta(paginaMics, "X (m)", 80)
        nuevaEtiqueta(paginaMics, "Y (m)", 160)
        For i As Integer = 1 To 10
            controlMicsEstado(i) = New CheckBox With {.Text = "Mic " & i, .Tag = i, .Location = New Point(5, 26 * i), .Size = New Size(70, 20), .ForeColor = colores(i - 1)}
            paginaMics.Controls.Add(controlMicsEstado(i))
            AddHandler controlMicsEstado(i).CheckedChanged, AddressOf controlMics_Cambio
            controlMicsX(i) = nuevaCaja(paginaMics, i, 80, -5000, 5000, 2, AddressOf controlMics_Cambio)
            controlMicsY(i) = nuevaCaja(paginaMics, i, 160, -5000, 5000, 2, AddressOf controlMics_Cambio)
        Next
    End Sub

    Private Sub nuevaEtiqueta(ByVal pagina As Control, ByVal texto As String, ByVal x As Integer)
        pagina.Controls.Add(New Label With {.Text = texto, .Location = New Point(x, 6), .AutoSize = True})
    End Sub

    Private Function nuevaCaja(ByVal pagina As Control, ByVal fila As Integer, ByVal x As Integer, ByVal minimo As Integer, ByVal maximo As Integer, ByVal decimales As Integer, ByVal manejador As EventHandler) As NumericUpDown
        Dim caja As New NumericUpDown With {.Minimum = minimo, .Maximum = maximo, .DecimalPlaces = decimales, .Tag = fila, .Location = New Point(x, 26 * fila), .Size = New Size(70, 20)}
        ' Boxes with decimals step by 0.1. Whole-number boxes keep the default step of 1.
        If decimales > 0 Then caja.Increment = 0.1D
        pagina.Controls.Add(caja)
        ' The handler is attached after every property is set, so building the box raises no
        ' handled event.
        AddHandler caja.ValueChanged, manejador
        Return caja
    End Function

    ''' <summary>
    ''' The order matters. Models must exist before any object takes one. lineArray must reach the
    ''' panel before its inicializar reads lineArray.model. Every mic, sub and line must exist
    ''' before Controles.actualizar and the first calculation read them.
    ''' </summary>
    Private Sub gpa_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Modelos._inicializar()
        lineArray = New linearray
        lineArray.model = Modelos.lineArrayModel(1)
        lineArray.modelSub = Modelos.subModel(1)
        lineArray.numero_de_speakers = 8
        lineArray.estado = True
        lineArray.actualizar_puntos()
        For i As Integer = 1 To 16
            subbajo(i) = New subbajo
            subbajo(i).model = Modelos.subModel(1)
            ' With unidad_de_medida 1, sub i starts at X = i − 1 and Y = −6, so sub 3 sits at (2,
            ' −6).
            subbajo(i).imagen.ubicacion = New PointF(i - 1, -6 * unidad_de_medida)
            subbajo(i).setDimensiones(subbajo(i).model.alto, subbajo(i).model.profundidad)
            ' Load runs once per window, so each sub's model list is filled once with every sub
            ' model.
            For m As Integer = 1 To Modelos.numeroDeModelosSub
                controlBajosModelo(i).Items.Add(Modelos.subModel(m).name)
            Next
        Next
        For i As Integer = 1 To 10
            mic(i) = New microfono
            mic(i).color = colores(i - 1)
            ' Five mics go in each row, 2.5 m apart from X 10, with rows at Y −2 and −5. For mic
            ' 7, (7 − 1) Mod 5 = 1 and (7 − 1) \ 5 = 1, which gives (12.5, −5).
            mic(i).x = (10 + 2.5 * ((i - 1) Mod 5)) * unidad_de_medida
            mic(i).y = (-2 - 3 * ((i - 1) \ 5)) * unidad_de_medida
            audiencia(i) = New linea
        Next
        mic(1).estado = True            ' delante del array, que mira hacia +X
        Controles.inicializar()
        ' This is set before controlLineArray.inicializar, which reads lineArray.model for its
        ' lists.
        Controles.controlLineArray.lineArray = lineArray
        Controles.controlLineArray.inicializar()
        paginaLineArray.Controls.Add(Controles.controlLineArray)
        For c As Integer = 0 To 3
            ' The x values 115 to 385, in 90 px steps, sit over the boxes that
            ' Control_de_audiencia places at 110 to 380.
            nuevaEtiqueta(paginaAudiencia, {"x1 (m)", "y1 (m)", "x2 (m)", "y2 (m)"}(c), 115 + 90 * c)
        Next
        For i As Integer = 1 To 10
            ' Panels are 32 px apart, starting at y 26, below the header labels at y 6.
            Controles.controlAudiencia(i).Location = New Point(5, 32 * i - 6)
            paginaAudiencia.Controls.Add(Controles.controlAudiencia(i))
        Next
        ' This runs while controles_deshabilitados is still True, so filling the controls writes
        ' nothing back. Only after it are the handlers enabled and the first response computed.
        Controles.actualizar()
        controles_deshabilitados = False
        variacion_respuesta_frecuencia()
    End Sub

    ''' <summary>
    ''' All six value controls of a row share this handler. It reads the row from Tag and copies
    ''' every control of that row, so it fits whichever control changed. Positions are multiplied by
    ''' unidad_de_medida, the inverse of the division Controles does for display.
    ''' </summary>
    Private Sub controlBajos_Cambio(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If controles_deshabilitados Then Exit Sub
        Dim i As Integer = sender.Tag
        subbajo(i).estado = controlBajosEstado(i).Checked
        subbajo(i).imagen.ubicacion.X = controlBajosX(i).Value * unidad_de_medida
        subbajo(i).imagen.ubicacion.Y = controlBajosY(i).Value * unidad_de_medida
        subbajo(i).imagen.rotacion = controlBajosRotacion(i).Value
        ' The points are recomputed after the new position and rotation are written and before the
        ' response is recalculated.
        subbajo(i).imagen.actualizar_puntos()
        subbajo(i).gain = controlBajosGain(i).Value
        subbajo(i).delay = controlBajosDelay(i).Value
        variacion_respuesta_frecuencia()
    End Sub

    Private Sub controlBajosModelo_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If controles_deshabilitados Then Exit Sub
        Dim i As Integer = sender.Tag
        ' Only the model and its dimensions change. Position, gain, delay, mute and polarity stay
        ' as they were.
        subbajo(i).model = Modelos.getModeloSubByName(controlBajosModelo(i).Text)
        subbajo(i).setDimensiones(subbajo(i).model.alto, subbajo(i).model.profundidad)
        variacion_respuesta_frecuencia()
    End Sub

    Private Sub controlBajosMute_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If controles_deshabilitados Then Exit Sub
        Dim i As Integer = sender.Tag
        ' conmuta returns the new value and sets the image in one step. Mute 1 becomes 0 with
        ' muteon, and anything else becomes 1 with muteoff, the same pairing Controles uses when
        ' it fills the panel.
        subbajo(i).mute = conmuta(subbajo(i).mute, controlBajosMute(i), bodega.muteon, bodega.muteoff)
        variacion_respuesta_frecuencia()
    End Sub

    Private Sub controlBajosPolaridad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If controles_deshabilitados Then Exit Sub
        Dim i As Integer = sender.Tag
        ' A stored polarity of 1 negates this sub's contribution in
        ' variacion_respuesta_frecuencia.
        subbajo(i).polaridad = conmuta(subbajo(i).polaridad, controlBajosPolaridad(i), bodega.faseok, bodega.faseinv)
        variacion_respuesta_frecuencia()
    End Sub

    ''' <summary>
    ''' Toggles a value between 0 and 1 and shows bodega's matching picture, as
    ''' control_de_line_array.mute1_Click does; returns the new value.
    ''' </summary>
    Private Function conmuta(ByVal valor As Integer, ByVal boton As Button, ByVal cero As PictureBox, ByVal uno As PictureBox) As Integer
        ' Only 1 counts as set. Any other value, including 0, returns 1.
        If valor = 1 Then
            boton.Image = cero.Image
            Return 0
        End If
        boton.Image = uno.Image
        Return 1
    End Function

    Private Sub controlMics_Cambio(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If controles_deshabilitados Then Exit Sub
        Dim i As Integer = sender.Tag
        mic(i).estado = controlMicsEstado(i).Checked
        ' As for the subs, the displayed metres are multiplied back into stored units.
        mic(i).x = controlMicsX(i).Value * unidad_de_medida
        mic(i).y = controlMicsY(i).Value * unidad_de_medida
        variacion_respuesta_frecuencia()
    End Sub

    Private Sub botonEditor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles botonEditor.Click
        Dim editor As New dialogoArreglaCaja
        editor.todoComienzaAqui()
        editor.Show()
    End Sub

    ''' <summary>
    ''' Changing the frequency only picks another band to show. nivel already holds all 31 bands, so
    ''' nothing is recalculated.
    ''' </summary>
    Private Sub cajafrecuencia_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cajafrecuencia.ValueChanged
        If controles_deshabilitados Then Exit Sub
        decisionnueva()
    End Sub

    ''' <summary>
    ''' For every mic that is on, adds up every source that sounds as complex pressures, band by
    ''' band, keeps the levels in nivel and repaints.
    ''' </summary>
    Public Sub variacion_respuesta_frecuencia()
        For m As Integer = 1 To 10
            ' A mic that is off keeps its last nivel values, but it is neither drawn nor plotted.
            If Not mic(m).estado Then Continue For
            ' Index 0 is unused, so that indices match bands 1 to 31. The arrays start at zero
            ' again for each mic.
            Dim re(31), im(31) As Double
            ' Mic and sub positions are divided back to metres here. Line array points are used as
            ' stored.
            Dim x As Double = mic(m).x / unidad_de_medida
            Dim y As Double = mic(m).y / unidad_de_medida
            If lineArray.estado Then
                With lineArray
                    For i As Integer = 1 To .numero_de_speakers
                        ' A box counts only if it is on and its mute is not 1. Its gain and delay
                        ' add to the master ones, so a box gain of −3 dB with a master of 2 dB
                        ' gives −1 dB.
                        If .speaker(i).estado And .speaker(i).mute <> 1 Then
                            suma_fuente(re, im, x, y, .speaker(i).imagen.pRadiante, .speaker(i).imagen.rotacion, .model.maxSpl, .model.respuesta, .model.patron, .speaker(i).gain + .gain_master, .speaker(i).delay + .delay_master, 1)
                        End If
                    Next
                    ' If numero_de_subbajos exceeds numero_maximo_de_subbajos, none of the array's
                    ' subs are added. decisionnueva uses the same test, so the view and the sums
                    ' agree.
                    If .numero_de_subbajos <= .numero_maximo_de_subbajos Then
                        For k As Integer = 1 To .numero_de_subbajos
                            ' Array subs take only the master gain and delay, with positive
                            ' polarity.
                            suma_fuente(re, im, x, y, .subbajo(k).imagen.ubicacion, .subbajo(k).imagen.rotacion, .modelSub.maxSpl, .modelSub.respuesta, .modelSub.patron, .gain_master, .delay_master, 1)
                        Next
                    End If
                End With
            End If
            For s As Integer = 1 To 16
                With subbajo(s)
                    ' Free subs follow the same mute rule and take their own gain and delay, with
                    ' no master values.
                    If .estado And .mute <> 1 Then
                        Dim lugar As New PointF(.imagen.ubicacion.X / unidad_de_medida, .imagen.ubicacion.Y / unidad_de_medida)
                        ' Polarity 1 passes signo −1, which negates every band's amplitude. Two
                        ' identical subs at one point, one of them inverted, sum to zero.
                        suma_fuente(re, im, x, y, lugar, .imagen.rotacion, .model.maxSpl, .model.respuesta, .model.patron, .gain, .delay, If(.polaridad = 1, -1, 1))
                    End If
                End With
            Next
            For b As Integer = 1 To 31
                ' The level is 20·log10 of the summed magnitude. Two equal sources in phase give
                ' about 6.02 dB more than one. In antiphase the magnitude can fall to 0, whose log
                ' is negative infinity.
                nivel(m, b) = 20 * Math.Log10(Math.Sqrt(re(b) ^ 2 + im(b) ^ 2))
            Next
        Next
        ' The repaint comes only after every mic's nivel is filled.
        decisionnueva()
    End Sub

    ''' <summary>
    ''' Adds one source at (fuente) to the complex sums at (x, y). Its axis points at -rotacion
    ''' degrees from +X, and the pattern column is the angle to the mic in 5-degree steps.
    ''' </summary>
    Private Sub suma_fuente(ByVal re() As Double, ByVal im() As Double, ByVal x As Double, ByVal y As Double, ByVal fuente As PointF, ByVal rotacion As Double, ByVal maxSpl As Double, ByVal respuesta() As Double, ByVal patron(,) As Double, ByVal gain As Double, ByVal delay As Double, ByVal signo As Double)
        ' Distances are in metres. Doubling one lowers the level by 20·log10(2), about 6.02 dB,
        ' through the last term of amplitud.
        Dim distancia As Double = Math.Sqrt((x - fuente.X) ^ 2 + (y - fuente.Y) ^ 2)
        ' A mic straight above the source, with rotacion 0, gives 90 degrees.
        Dim angulo As Double = Math.Atan2(y - fuente.Y, x - fuente.X) * 180 / Math.PI + rotacion
        ' Any angle is folded into 0 up to 360. For −30 this gives −30 − 360·(−1) = 330.
        angulo = angulo - 360 * Math.Floor(angulo / 360)
        ' The column runs 0 to 72, so patron needs columns 0 to 72; 359 degrees gives 71.8, which
        ' rounds to 72. Math.Round rounds halves to even, so 12.5 degrees gives 2.5 and then
        ' column 2.
        Dim columna As Integer = CInt(Math.Round(angulo / 5))
        ' Delay is in ms. A 10 m path with 5 ms delay gives 0.02915 + 0.005 = 0.03415 s.
        Dim tiempo As Double = distancia / velocidad_del_sonido + delay / 1000
        For b As Integer = 1 To 31
            ' All terms add in dB before the conversion to pressure. At 1 m the distance term is
            ' 0, so a maxSpl of 100 with every other term 0 gives amplitude 10^5, which reads back
            ' as 100 dB in nivel.
            Dim amplitud As Double = signo * 10 ^ ((maxSpl + respuesta(b) + patron(b, columna) + gain - 20 * Math.Log10(distancia)) / 20)
            ' The phase lag grows with frequency. At 1000 Hz, a time of 1 ms gives −2π, the same
            ' as no lag.
            Dim fase As Double = -2 * Math.PI * frecuencias(b - 1) * tiempo
            re(b) = re(b) + amplitud * Math.Cos(fase)
            im(b) = im(b) + amplitud * Math.Sin(fase)
        Next
    End Sub

    ''' <summary>
    ''' The band whose frequency lies nearest, on a log scale, to f.
    ''' </summary>
    Public Function banda_mas_cercana(ByVal f As Double) As Integer
        ' The search starts at band 1, and a later band replaces it only when strictly nearer, so
        ' a tie keeps the lower band.
        banda_mas_cercana = 1
        For b As Integer = 2 To 31
            ' For f = 900, band 17 gives |ln(800/900)| ≈ 0.118 and band 18 gives |ln(1000/900)| ≈
            ' 0.105, so band 18 (1000 Hz) wins.
            If Math.Abs(Math.Log(frecuencias(b - 1) / f)) < Math.Abs(Math.Log(frecuencias(banda_mas_cercana - 1) / f)) Then banda_mas_cercana = b
        Next
    End Function

    Private Function pantalla(ByVal x As Double, ByVal y As Double) As PointF
        ' Y is negated because screen y grows downward.
        Return New PointF(origen_de_vista.X + x * pixeles_por_metro, origen_de_vista.Y - y * pixeles_por_metro)
    End Function

    Private Sub dibuja_figura(ByVal g As Graphics, ByVal lapiz As Pen, ByVal figura As figura2d)
        ' Each line is a pair of indices into figura.p, and each pair becomes one segment.
        For l As Integer = 1 To figura.numero_de_lineas
            Dim a As PointF = figura.p(figura.par_de_puntos(l).numero_1)
            Dim b As PointF = figura.p(figura.par_de_puntos(l).numero_2)
            g.DrawLine(lapiz, pantalla(a.X, a.Y), pantalla(b.X, b.Y))
        Next
    End Sub

    Private Sub dibuja_circulo(ByVal g As Graphics, ByVal lapiz As Pen, ByVal esquina As punto, ByVal diametro As Double)
        Dim p As PointF = pantalla(esquina.x, esquina.y)
        ' DrawEllipse draws right and down from the given point, so esquina becomes the circle's
        ' upper-left corner on screen.
        g.DrawEllipse(lapiz, p.X, p.Y, CSng(diametro * pixeles_por_metro), CSng(diametro * pixeles_por_metro))
    End Sub

    ''' <summary>
    ''' Repaints the view (metres to pixels at a fixed scale, Y up) and the response graph.
    ''' </summary>
    Public Sub decisionnueva()
        ' cajafrecuencia.Value is passed as a frequency in Hz.
        Dim banda As Integer = banda_mas_cercana(cajafrecuencia.Value)
        Dim dibujo As New Bitmap(vista.Width, vista.Height)
        Using g As Graphics = Graphics.FromImage(dibujo)
            g.Clear(Color.White)
            g.DrawString("Band: " & frecuencias(banda - 1) & " Hz", Font, Brushes.Black, 4, 4)
            ' What the view shows follows the same on, mute and count tests as the sums, except
            ' that free subs are drawn whenever they are on, muted or not.
            If lineArray.estado Then
                For i As Integer = 1 To lineArray.numero_de_speakers
                    If lineArray.speaker(i).estado And lineArray.speaker(i).mute <> 1 Then dibuja_figura(g, Pens.Black, lineArray.speaker(i).imagen)
                Next
                If lineArray.numero_de_subbajos <= lineArray.numero_maximo_de_subbajos Then
                    For k As Integer = 1 To lineArray.numero_de_subbajos
                        dibuja_figura(g, Pens.Black, lineArray.subbajo(k).imagen)
                    Next
                End If
                Dim u As PointF = pantalla(lineArray.ubicacion.X, lineArray.ubicacion.Y)
                ' This is a 6 px circle centred on the array's location, drawn with the array's
                ' own pen.
                g.DrawEllipse(lineArray.lapiz, u.X - 3, u.Y - 3, 6, 6)
            End If
            For s As Integer = 1 To 16
                If subbajo(s).estado Then dibuja_figura(g, Pens.DarkBlue, subbajo(s).imagen)
            Next
            For a As Integer = 1 To 10
                If audiencia(a).estado Then g.DrawLine(Pens.Green, pantalla(audiencia(a).x1, audiencia(a).y1), pantalla(audiencia(a).x2, audiencia(a).y2))
            Next
            For m As Integer = 1 To 10
                If Not mic(m).estado Then Continue For
                Using lapiz As New Pen(mic(m).color)
                    With mic(m)
                        .actualizarp()
                        g.DrawLine(lapiz, pantalla(.p1.x, .p1.y), pantalla(.p2.x, .p2.y))
                        g.DrawLine(lapiz, pantalla(.p2.x, .p2.y), pantalla(.p3.x, .p3.y))
                        g.DrawLine(lapiz, pantalla(.p2.x, .p2.y), pantalla(.p4.x, .p4.y))
                        g.DrawLine(lapiz, pantalla(.p4.x, .p4.y), pantalla(.p5.x, .p5.y))
                        g.DrawLine(lapiz, pantalla(.p6.x, .p6.y), pantalla(.p7.x, .p7.y))
                        dibuja_circulo(g, lapiz, .punto1_circulo1, .diametro_circulo1)
                        dibuja_circulo(g, lapiz, .punto1_circulo2, .diametro_circulo2)
                        Dim lugar As PointF = pantalla(.x, .y)
                        Using pincel As New SolidBrush(.color)
                            ' The label shows the mic number and its level in the selected band to
                            ' one decimal, offset from the mic by lugarnumerox and lugarnumeroy.
                            g.DrawString(m & "   " & nivel(m, banda).ToString("0.0") & " dB", Font, pincel, lugar.X + .lugarnumerox, lugar.Y + .lugarnumeroy)
                        End Using
                    End With
                End Using
            Next
        End Using
        ' The old image is disposed only after the new one is assigned, so the box never holds a
        ' disposed bitmap.
        Dim anterior As Image = vista.Image
        vista.Image = dibujo
        If anterior IsNot Nothing Then anterior.Dispose()
        ' The graph is redrawn on every repaint, although it plots all bands and does not depend
        ' on the selected one.
        dibuja_grafica()
    End Sub

    ''' <summary>
    ''' Each mic's 31 band levels against frequency (log scale, 20 Hz to 20 kHz; 40 to 160 dB).
    ''' </summary>
    Private Sub dibuja_grafica()
        ' The plot area leaves a 40 px margin on the left, 10 px on the right and top, and 30 px
        ' below for the labels.
        Dim ancho As Single = grafica.Width - 50, alto As Single = grafica.Height - 40
        Dim dibujo As New Bitmap(grafica.Width, grafica.Height)
        Using g As Graphics = Graphics.FromImage(dibujo)
            g.Clear(Color.White)
            For db As Integer = 40 To 160 Step 20
                ' 160 dB maps to the top (y 10) and 40 dB to the bottom. With alto 120, 100 dB
                ' lands at y 70.
                Dim y As Single = 10 + alto * (160 - db) / 120
                g.DrawLine(Pens.LightGray, 40, y, 40 + ancho, y)
                g.DrawString(db.ToString, Font, Brushes.Black, 4, y - 7)
            Next
            For Each f As Integer In New Integer() {100, 1000, 10000}
                ' The axis spans three decades from 20 Hz, so 20 kHz gives log10(1000) = 3, the
                ' right edge. 1000 Hz sits at log10(50)/3, about 57 % of the width.
                Dim x As Single = 40 + ancho * Math.Log10(f / 20) / 3
                g.DrawLine(Pens.LightGray, x, 10, x, 10 + alto)
                g.DrawString(f & " Hz", Font, Brushes.Black, x - 16, 14 + alto)
            Next
            For m As Integer = 1 To 10
                If Not mic(m).estado Then Continue For
                ' There are 31 points, one per band, with band b at index b − 1.
                Dim puntos(30) As PointF
                For b As Integer = 1 To 31
                    ' The level is clamped to 40 to 160 dB so every point stays inside the plot; a
                    ' negative-infinity level becomes 40.
                    Dim db As Double = Math.Max(40, Math.Min(160, nivel(m, b)))
                    puntos(b - 1) = New PointF(40 + ancho * Math.Log10(frecuencias(b - 1) / 20) / 3, 10 + alto * (160 - db) / 120)
                Next
                Using lapiz As New Pen(mic(m).color, 2)
                    g.DrawLines(lapiz, puntos)
                End Using
            Next
        End Using
        ' The swap and dispose follow the same order as in decisionnueva.
        Dim anterior As Image = grafica.Image
        grafica.Image = dibujo
        If anterior IsNot Nothing Then anterior.Dispose()
    End Sub
End Class
