''' <summary>
''' Checks how the level at a microphone follows the system: master gain, single directivity cells,
''' distance, summing of equal subs, mutes, polarity, rotation and the pattern editor dialog. Each
''' test reads levels through g.nivel or nivelEn and compares them with values worked out from the
''' model's maxSpl, respuesta and patron. Changes to the model or to panel controls are put back,
''' mostly in Finally blocks, so the next test starts from the same values.
''' </summary>
Public Class PruebasDelNivel

    <Fact>
    Sub ElNivelEnElMicSigueAlSistema()
        Dim g As gpa = principal()
        ' All 32 bands are read before the change so each band can be compared with its own
        ' earlier value.
        Dim antes() As Double = Enumerable.Range(0, 32).Select(Function(b) g.nivel(1, b)).ToArray()
        Dim vista As Image = g.vista.Image
        ' Moving the panel's master gain to -6 must lower each checked band by exactly 6 dB, to
        ' six decimals.
        Controles.controlLineArray.gain_master.Value = -6
        Try
            For b As Integer = 1 To 31
                Assert.Equal(antes(b) - 6, g.nivel(1, b), 6)
            Next
            ' The view must hold a new image object, so a gain change also redraws it.
            Assert.NotSame(vista, g.vista.Image)
        Finally
            Controles.controlLineArray.gain_master.Value = 0
        End Try
    End Sub

    <Fact>
    Sub UnaCajaEnSuEjeYLaDistancia()
        conSistema(1, Sub(g)
                          Dim modelo As ModeloDeLineArray = g.lineArray.model
                          Dim fuente As PointF = g.lineArray.speaker(1).imagen.pRadiante
                          modelo.patron(18, 0) = -3
                          Try
                              ' At 10 m straight ahead the level is maxSpl plus the band response,
                              ' minus the -3 dB cell in column 0, minus 20·log10(10) = 20 dB of
                              ' distance.
                              Assert.Equal(modelo.maxSpl + modelo.respuesta(18) - 3 - 20, nivelEn(g, fuente.X + 10, fuente.Y, 18), 6)
                              ' Band 30 has no edited cell, so mic 1 sees only the same 20 dB term
                              ' as the 10 m point.
                              Assert.Equal(modelo.maxSpl + modelo.respuesta(30) - 20, g.nivel(1, 30), 6)
                              ' At 20 m the distance term is 20·log10(20) ≈ 26.02 dB, about 6.02
                              ' dB more than at 10 m.
                              Assert.Equal(modelo.maxSpl + modelo.respuesta(18) - 3 - 20 * Math.Log10(20), nivelEn(g, fuente.X + 20, fuente.Y, 18), 6)
                          Finally
                              modelo.patron(18, 0) = 0
                          End Try
                      End Sub)
    End Sub

    <Fact>
    Sub DosSubsIgualesSumanSeisDBYLaPolaridadLosAnula()
        conSistema(1, Sub(g)
                          ' The array is switched off so only the subs sound.
                          g.lineArray.estado = False
                          g.subbajo(1).estado = True
                          Dim uno As Double = nivelEn(g, 10, 0, 5)
                          g.subbajo(2).estado = True
                          ' Two equal subs in phase add their pressures: one sub's level plus
                          ' 20·log10(2) ≈ 6.02 dB.
                          Assert.Equal(uno + 20 * Math.Log10(2), nivelEn(g, 10, 0, 5), 6)
                          g.subbajo(2).polaridad = 1
                          ' Inverting the second sub's polarity cancels the sum exactly, and the
                          ' level of zero pressure is negative infinity.
                          Assert.True(Double.IsNegativeInfinity(nivelEn(g, 10, 0, 5)))
                          g.subbajo(2).mute = 1
                          ' Muting the inverted sub leaves only the first, back to the single-sub
                          ' level.
                          Assert.Equal(uno, nivelEn(g, 10, 0, 5), 6)
                      End Sub)
    End Sub

    <Fact>
    Sub LoQueNoSuenaNoSuma()
        conSistema(2, Sub(g)
                          g.lineArray.numero_de_speakers = 1
                          ' One box's level at (10, -0.5) in band 18 is the reference for the
                          ' steps below.
                          Dim una As Double = nivelEn(g, 10, -0.5, 18)
                          g.lineArray.numero_de_speakers = 2
                          ' A second sounding box must change the level, at three decimals.
                          Assert.NotEqual(una, nivelEn(g, 10, -0.5, 18), 3)
                          g.lineArray.speaker(2).mute = 1
                          ' A muted box adds nothing, so two boxes with one muted match the
                          ' reference.
                          Assert.Equal(una, nivelEn(g, 10, -0.5, 18), 6)
                          g.lineArray.speaker(2).mute = 0
                          g.lineArray.numero_de_speakers = 1
                          Assert.Equal(una, nivelEn(g, 10, -0.5, 18), 6)
                          g.lineArray.estado = False
                          ' With the array off nothing sounds at all.
                          Assert.True(Double.IsNegativeInfinity(nivelEn(g, 10, -0.5, 18)))
                      End Sub)
    End Sub

    <Fact>
    Sub LaColumnaDelPatronSigueALaRotacion()
        conSistema(1, Sub(g)
                          Dim modelo As ModeloDeLineArray = g.lineArray.model
                          ' After a 90 degree turn the point 10 m along X is read from column 18
                          ' instead of column 0; with 73 columns this is 5 degrees a column.
                          g.lineArray.rotacion = 90
                          g.lineArray.actualizar_puntos()
                          Dim fuente As PointF = g.lineArray.speaker(1).imagen.pRadiante
                          modelo.patron(18, 18) = -10
                          Try
                              ' The -10 dB cell in column 18 plus 20 dB of distance.
                              Assert.Equal(modelo.maxSpl + modelo.respuesta(18) - 10 - 20, nivelEn(g, fuente.X + 10, fuente.Y, 18), 6)
                          Finally
                              modelo.patron(18, 18) = 0
                          End Try
                      End Sub)
    End Sub

    <Fact>
    Sub ElEditorDePatronesEscribeEnElModeloDelArray()
        Dim g As gpa = principal()
        g.botonEditor.PerformClick()
        ' The newest open editor is taken as the one the button just opened.
        Dim editor As dialogoArreglaCaja = Application.OpenForms.OfType(Of dialogoArreglaCaja)().Last()
        Dim modelo As ModeloDeLineArray = g.lineArray.model
        Try
            ' Editor index 5 selects 63 Hz on the main form and pattern row 6, one above the
            ' editor index.
            editor.jFrecuencia.SelectedIndex = 5
            Assert.Equal(63D, g.cajafrecuencia.Value)
            editor.NumericUpDown11.Value = -5
            ' One editor value writes two columns mirrored about column 36: 10 + 62 = 72.
            Assert.Equal(-5.0, modelo.patron(6, 10))
            Assert.Equal(-5.0, modelo.patron(6, 62))
            Dim antes As Double = g.nivel(1, 6)
            editor.jOmni.Value = -2
            editor.Button3.PerformClick()
            ' Button3 fills all 73 columns of the row with the jOmni value.
            Assert.All(Enumerable.Range(0, 73), Sub(c) Assert.Equal(-2.0, modelo.patron(6, c)))
            editor.Button2.PerformClick()
            ' After Button2, band 6 at mic 1 is 2 dB lower, matching the -2 dB now in every
            ' column.
            Assert.Equal(antes - 2, g.nivel(1, 6), 6)
            editor.Button1.PerformClick()
            ' Button1 fills TextBox5 with 1147 non-empty lines.
            Assert.Equal(1147, editor.TextBox5.Text.Split(New String() {vbCrLf}, StringSplitOptions.RemoveEmptyEntries).Length)
        Finally
            ' Refilling the row with 0 and closing undoes the edit.
            editor.jOmni.Value = 0
            editor.Button3.PerformClick()
            editor.Close()
            g.variacion_respuesta_frecuencia()
        End Try
    End Sub
End Class
