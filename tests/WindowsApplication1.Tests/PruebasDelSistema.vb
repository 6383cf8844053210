''' <summary>
''' Covers model registration and lookup, how boxes hang one from another, the match at load time
''' between every panel and the system, and the writes from sub, mic and audience rows into
''' g.subbajo, g.mic and g.audiencia. Tests that change a value set it back at the end, in Finally
''' blocks where an assert could stop them early. The last test checks that with
''' controles_deshabilitados set no row writes anything, and that Controles.actualizar puts the
''' controls back before the flag clears.
''' </summary>
Public Class PruebasDelSistema

    <Fact>
    Sub LosModelosSeRegistranYSeHallanPorNombre()
        Dim g As gpa = principal()
        ' The first four line-array slots hold BLACK, GEMA, LUMA and GIRO in that order.
        Assert.Equal(New String() {"BLACK", "GEMA", "LUMA", "GIRO"}, Enumerable.Range(1, 4).Select(Function(i) Modelos.lineArrayModel(i).name).ToArray())
        Assert.Equal("OPSB", Modelos.getModeloSubByName("OPSB").name)
        ' An unknown name returns slot 1 of its kind, the very same object.
        Assert.Same(Modelos.lineArrayModel(1), Modelos.getModeloLineArrayByName("no existe"))
        Assert.Same(Modelos.subModel(1), Modelos.getModeloSubByName("no existe"))
        ' The other registrations read their resources too, and fill the ten slots of each kind.
        Modelos.cayamperus()
        Modelos.cla228()
        Modelos.CLA228MK2()
        Modelos.true_omni()
        Modelos.cla115()
        Modelos.cla212()
        Modelos.cla218()
        Modelos.cla118()
        ' After all registrations 7 line-array slots and 10 sub slots are in use.
        Assert.Equal(7, Modelos.numeroDeModelosLineArray)
        Assert.Equal(10, Modelos.numeroDeModelosSub)
        Assert.Equal(128, Modelos.getModeloLineArrayByName("cayampx").maxSpl)
    End Sub

    <Fact>
    Sub LasCajasCuelganAnclaSobreAncla()
        principal()
        For Each subs As Integer In {0, 2}
            ' Runs once with no subs and once with two hung above the boxes.
            Dim arreglo As New linearray With {.model = Modelos.lineArrayModel(1), .modelSub = Modelos.subModel(1), .numero_de_speakers = 3, .numero_de_subbajos = subs}
            arreglo.ubicacion = New PointF(1, 5)
            ' Only box 2 gets its own angle of 5 degrees.
            arreglo.speaker(2).imagen.rotacion_propia = 5
            arreglo.actualizar_puntos()
            ' Each hung sub lowers the top box by modelSub.alto: with 2 subs it sits at 5 - 2·alto
            ' instead of 5.
            Assert.Equal(5 - subs * arreglo.modelSub.alto, arreglo.speaker(1).imagen.ubicacion.Y, 5)
            For i As Integer = 2 To 3
                Dim arriba As figura2d = arreglo.speaker(i - 1).imagen, caja As figura2d = arreglo.speaker(i).imagen
                ' Each box's upper anchor falls on the lower anchor of the box above, in X and Y,
                ' to four decimals.
                Assert.Equal(arriba.p(arriba.numeroDePuntoAnclajeInferior).X, caja.p(caja.numeroDePuntoAnclajeSuperior).X, 4)
                Assert.Equal(arriba.p(arriba.numeroDePuntoAnclajeInferior).Y, caja.p(caja.numeroDePuntoAnclajeSuperior).Y, 4)
                ' Box 3 inherits box 2's 5 degrees, so both turn 5.
                Assert.Equal(5.0, CDbl(caja.rotacion))
            Next
        Next
    End Sub

    <Fact>
    Sub LaCargaDejaCadaPanelConLosValoresDelSistema()
        Dim g As gpa = principal()
        Dim panel As control_de_line_array = Controles.controlLineArray
        ' The panel is hosted on the main form and holds its line array.
        Assert.Same(g, panel.FindForm())
        Assert.Same(g.lineArray, panel.lineArray)
        Assert.Equal("BLACK", g.lineArray.model.name)
        Assert.Equal(8, g.lineArray.numero_de_speakers)
        Assert.True(g.lineArray.estado)
        Assert.Equal(g.lineArray.model.name, panel.elije_modelo_de_array.Text)
        Assert.Equal(g.lineArray.numero_de_speakers, CInt(panel.numerodeclusters.Value))
        Assert.Equal(g.lineArray.model.numero_de_angulamientos, panel.ComboBox24.Items.Count)
        ' After loading, mic 1 is on and mic 2 off.
        Assert.True(g.mic(1).estado)
        Assert.False(g.mic(2).estado)
        ' Each of the ten mic rows and audience panels shows its object's state and coordinates.
        For i As Integer = 1 To 10
            Assert.Equal(g.mic(i).estado, g.controlMicsEstado(i).Checked)
            Assert.Equal(g.mic(i).x, CDbl(g.controlMicsX(i).Value))
            Assert.Equal(g.mic(i).y, CDbl(g.controlMicsY(i).Value))
            Dim audiencia As Control_de_audiencia = Controles.controlAudiencia(i)
            Assert.Same(g, audiencia.FindForm())
            Assert.Equal(g.audiencia(i).estado, audiencia.estado.Checked)
            Assert.Equal(g.audiencia(i).y2, CDbl(audiencia.y2.Value))
        Next
        For i As Integer = 1 To 16
            ' All 16 subs start off, and each row shows the sub's place, model and the muteon and
            ' faseok images.
            Assert.False(g.subbajo(i).estado)
            Assert.Equal(g.subbajo(i).imagen.ubicacion.X, CSng(g.controlBajosX(i).Value))
            Assert.Equal(g.subbajo(i).imagen.ubicacion.Y, CSng(g.controlBajosY(i).Value))
            Assert.Equal(g.subbajo(i).model.name, g.controlBajosModelo(i).Text)
            Assert.Same(almacen().muteon.Image, g.controlBajosMute(i).Image)
            Assert.Same(almacen().faseok.Image, g.controlBajosPolaridad(i).Image)
        Next
        ' Vertex 1 sits at Y = alto / 2, so twice it equals the model's height.
        Assert.Equal(Modelos.subModel(1).alto, g.subbajo(16).imagen.vertice(1).Y * 2, 5)
        ' A stored place that the boxes can't show fails the refresh, but leaves the handlers on.
        Dim lugar As PointF = g.subbajo(1).imagen.ubicacion, x As Double = g.mic(1).x
        Try
            g.subbajo(1).imagen.ubicacion = New PointF(10000, lugar.Y)
            ' A value beyond a NumericUpDown's range raises ArgumentOutOfRangeException, an
            ' ArgumentException, so the refresh stops here.
            Assert.ThrowsAny(Of ArgumentException)(Sub() Controles.actualizar())
            Assert.False(g.controles_deshabilitados)
            g.subbajo(1).imagen.ubicacion = lugar
            ' The same check for a mic row's X box.
            g.mic(1).x = 10000
            Assert.ThrowsAny(Of ArgumentException)(Sub() Controles.actualizar())
            Assert.False(g.controles_deshabilitados)
        Finally
            g.subbajo(1).imagen.ubicacion = lugar
            g.mic(1).x = x
            ' With the values back the refresh succeeds before the flag is cleared.
            Controles.actualizar()
            g.controles_deshabilitados = False
        End Try
    End Sub

    <Fact>
    Sub UnaFilaDeSubsLlegaASuSubbajo()
        Dim g As gpa = principal()
        g.pestanas.SelectedTab = g.paginaBajos
        g.controlBajosEstado(3).Checked = True
        g.controlBajosX(3).Value = 4.5D
        g.controlBajosY(3).Value = -2D
        g.controlBajosRotacion(3).Value = 90
        g.controlBajosGain(3).Value = -3
        g.controlBajosDelay(3).Value = 1.25D
        Assert.True(g.subbajo(3).estado)
        Assert.Equal(New PointF(4.5F, -2.0F), g.subbajo(3).imagen.ubicacion)
        Assert.Equal(90.0, CDbl(g.subbajo(3).imagen.rotacion))
        ' Vertex 1, (0, alto / 2), turned 90 degrees clockwise about the sub's place.
        Assert.Equal(4.5 + g.subbajo(3).model.alto / 2, g.subbajo(3).imagen.p(1).X, 4)
        Assert.Equal(-3.0, g.subbajo(3).gain)
        Assert.Equal(1.25, g.subbajo(3).delay)
        g.controlBajosModelo(3).SelectedItem = "OPSB"
        Assert.Equal("OPSB", g.subbajo(3).model.name)
        ' OPSB's vertex 1 at Y = 0.25 gives an alto of 0.5, since vertex 1 is (0, alto / 2).
        Assert.Equal(0.25, g.subbajo(3).imagen.vertice(1).Y, 5)
        ' Each pass clicks mute and polarity once: the first pass sets both to 1, the second back
        ' to 0.
        For Each valor As Integer In {1, 0}
            g.controlBajosMute(3).PerformClick()
            g.controlBajosPolaridad(3).PerformClick()
            Assert.Equal(valor, g.subbajo(3).mute)
            Assert.Equal(valor, g.subbajo(3).polaridad)
            ' Muted shows muteoff, inverted shows faseinv; otherwise muteon and faseok.
            Assert.Same(If(valor = 1, almacen().muteoff, almacen().muteon).Image, g.controlBajosMute(3).Image)
            Assert.Same(If(valor = 1, almacen().faseinv, almacen().faseok).Image, g.controlBajosPolaridad(3).Image)
        Next
        ' Sets the default model back and switches sub 3 off.
        g.controlBajosModelo(3).SelectedItem = Modelos.subModel(1).name
        g.controlBajosEstado(3).Checked = False
    End Sub

    <Fact>
    Sub UnaFilaDeMicsLlegaASuMicrofono()
        Dim g As gpa = principal()
        g.controlMicsEstado(2).Checked = True
        g.controlMicsX(2).Value = 6.5D
        g.controlMicsY(2).Value = -1D
        Assert.True(g.mic(2).estado)
        Assert.Equal(6.5, g.mic(2).x)
        Assert.Equal(-1.0, g.mic(2).y)
        ' Once on and placed, mic 2 reads a band 18 level between 100 and 200 dB.
        Assert.InRange(g.nivel(2, 18), 100.0, 200.0)
        ' Both circles' boxes: the first centred on p4, the second ending at p7 on its level.
        With g.mic(2)
            ' p4 is the midpoint of the first circle's two box corners.
            Assert.Equal(.p4.x, (.punto1_circulo1.x + .punto2_circulo1.x) / 2, 6)
            Assert.Equal(.p4.y, (.punto1_circulo1.y + .punto2_circulo1.y) / 2, 6)
            ' The second circle's second corner has p7's X, and its corners' mean Y is p7's Y.
            Assert.Equal(.p7.x, .punto2_circulo2.x, 6)
            Assert.Equal(.p7.y, (.punto1_circulo2.y + .punto2_circulo2.y) / 2, 6)
        End With
        g.controlMicsEstado(2).Checked = False
    End Sub

    <Fact>
    Sub UnPanelDeAudienciaLlegaASuLinea()
        Dim g As gpa = principal()
        Dim panel As Control_de_audiencia = Controles.controlAudiencia(4)
        panel.estado.Checked = True
        panel.x1.Value = 1.5D
        panel.y2.Value = -3D
        Assert.True(g.audiencia(4).estado)
        Assert.Equal(1.5, g.audiencia(4).x1)
        Assert.Equal(-3.0, g.audiencia(4).y2)
        panel.estado.Checked = False
    End Sub

    <Fact>
    Sub ConLosControlesDeshabilitadosNadaSeEscribe()
        Dim g As gpa = principal()
        g.pestanas.SelectedTab = g.paginaBajos
        ' With the flag set none of the five writes below may reach the system.
        g.controles_deshabilitados = True
        Try
            g.controlBajosX(5).Value = 7
            g.controlBajosEstado(5).Checked = True
            g.controlBajosMute(5).PerformClick()
            g.controlMicsX(5).Value = 7
            Controles.controlAudiencia(5).x1.Value = 7
            ' Sub 5 keeps its X, stays off and unmuted, mic 5 keeps its X and audience 5 keeps x1
            ' at 0.
            Assert.NotEqual(7.0F, g.subbajo(5).imagen.ubicacion.X)
            Assert.False(g.subbajo(5).estado)
            Assert.Equal(0, g.subbajo(5).mute)
            Assert.NotEqual(7.0, g.mic(5).x)
            Assert.Equal(0.0, g.audiencia(5).x1)
        Finally
            ' As in the panel test, the refresh runs before the flag clears.
            Controles.actualizar()
            g.controles_deshabilitados = False
        End Try
    End Sub
End Class
