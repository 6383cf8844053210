''' <summary>
''' Drives the line-array panel and checks that each write reaches g.lineArray and its boxes: model
''' choice, box count, position, total and per-box angles, gain, delay, mute, master values and the
''' sub settings. Every test but the first sets its controls back to defaults at the end, several in
''' Finally blocks so a failed assert still leaves the panel as it was. The last test sets
''' controles_deshabilitados and checks that the panel then writes nothing.
''' </summary>
Public Class PruebasDelPanel

    <Fact>
    Sub OtroModeloBorraLosAngulosYRellenaSusListas()
        Dim g As gpa = principal()
        Dim panel As control_de_line_array = Controles.controlLineArray
        ' Index 4 in box 3's angle list gives box 3 its own angle of 2 degrees.
        panel.ComboBox3.SelectedIndex = 4
        Assert.Equal(2.0, g.lineArray.speaker(3).imagen.rotacion_propia)
        ' Choosing another model resets each box's own angle to 0 and its list to the first entry
        ' "0".
        panel.elije_modelo_de_array.SelectedItem = "GEMA"
        Assert.Equal("GEMA", g.lineArray.model.name)
        Assert.Equal(0.0, g.lineArray.speaker(3).imagen.rotacion_propia)
        Assert.Equal("0", panel.ComboBox3.Text)
        Assert.Equal(0, panel.ComboBox3.SelectedIndex)
        ' The angle lists are rebuilt for the new model: GEMA's hold 8 entries and BLACK's 9,
        ' matching numero_de_angulamientos.
        Assert.Equal(8, panel.ComboBox1.Items.Count)
        Assert.Equal(8, panel.ComboBox24.Items.Count)
        panel.elije_modelo_de_array.SelectedItem = "BLACK"
        Assert.Equal(9, panel.ComboBox16.Items.Count)
    End Sub

    <Fact>
    Sub CuentaPosicionYRotacionMuevenLasCajas()
        Dim g As gpa = principal()
        Dim panel As control_de_line_array = Controles.controlLineArray
        Try
            ' Raising the count to 10 switches box 10 on.
            panel.numerodeclusters.Value = 10
            Assert.True(g.lineArray.speaker(10).estado)
            panel.xsuperior.Value = 2
            panel.ysuperior.Value = 3
            ' xsuperior and ysuperior set the top box's location.
            Assert.Equal(New PointF(2, 3), g.lineArray.speaker(1).imagen.ubicacion)
            Dim abajo As PointF = g.lineArray.speaker(10).imagen.p(1)
            ' The total rotation reaches every box, so box 10 turns 10 degrees and its point 1
            ' moves.
            panel.rotaciontotal.Value = 10
            Assert.Equal(10.0, CDbl(g.lineArray.speaker(10).imagen.rotacion))
            Assert.NotEqual(abajo, g.lineArray.speaker(10).imagen.p(1))
        Finally
            panel.rotaciontotal.Value = 0
            panel.xsuperior.Value = 0
            panel.ysuperior.Value = 0
            panel.numerodeclusters.Value = 8
        End Try
        ' Checked after the reset: going back to 8 boxes switches box 10 off.
        Assert.False(g.lineArray.speaker(10).estado)
    End Sub

    <Fact>
    Sub ElAnguloDeUnaCajaGiraEsaYLasDeAbajo()
        Dim g As gpa = principal()
        Dim panel As control_de_line_array = Controles.controlLineArray
        Try
            panel.numerodeclusters.Value = 17
            panel.ComboBox2.SelectedIndex = 4
            panel.ComboBox16.SelectedIndex = 8
            Dim cajas() As altavozarray = g.lineArray.speaker
            ' Angles add downward: box 1 keeps 0, boxes 2 to 15 carry box 2's 2 degrees, and boxes
            ' 16 and 17 add box 16's own 5 for 7 in total.
            Assert.Equal(0.0, CDbl(cajas(1).imagen.rotacion))
            Assert.Equal(2.0, CDbl(cajas(2).imagen.rotacion))
            Assert.Equal(2.0, CDbl(cajas(15).imagen.rotacion))
            Assert.Equal(7.0, CDbl(cajas(16).imagen.rotacion))
            Assert.Equal(7.0, CDbl(cajas(17).imagen.rotacion))
        Finally
            panel.ComboBox2.SelectedIndex = 0
            panel.ComboBox16.SelectedIndex = 0
            panel.numerodeclusters.Value = 8
        End Try
    End Sub

    <Fact>
    Sub GananciaRetardoYMuteDeCadaCaja()
        Dim g As gpa = principal()
        Dim panel As control_de_line_array = Controles.controlLineArray
        g.pestanas.SelectedTab = g.paginaLineArray
        panel.gain1.Value = -3
        panel.gain24.Value = -4
        panel.delay1.Value = 1.5D
        panel.delay24.Value = 2.5D
        ' Each mute button toggles: the first click sets 1, the second sets 0.
        panel.mute14.PerformClick()
        Assert.Equal(-3.0, g.lineArray.speaker(1).gain)
        Assert.Equal(-4.0, g.lineArray.speaker(24).gain)
        Assert.Equal(1.5, g.lineArray.speaker(1).delay)
        Assert.Equal(2.5, g.lineArray.speaker(24).delay)
        Assert.Equal(1, g.lineArray.speaker(14).mute)
        panel.mute14.PerformClick()
        Assert.Equal(0, g.lineArray.speaker(14).mute)
        panel.gain1.Value = 0
        panel.gain24.Value = 0
        panel.delay1.Value = 0
        panel.delay24.Value = 0
    End Sub

    <Fact>
    Sub LosControlesDelArrayLleganAlArray()
        Dim g As gpa = principal()
        Dim panel As control_de_line_array = Controles.controlLineArray
        ' Each master control writes one field: gain, delay, on state, sub count and sub model.
        panel.gain_master.Value = -5
        panel.delay_master.Value = 3
        panel.jEstado.Checked = False
        panel.numeroDeSubs.Value = 2
        panel.comboModeloSubArray.SelectedItem = "OPSB"
        Assert.Equal(-5.0, g.lineArray.gain_master)
        Assert.Equal(3.0, g.lineArray.delay_master)
        Assert.False(g.lineArray.estado)
        Assert.Equal(2, g.lineArray.numero_de_subbajos)
        Assert.Equal("OPSB", g.lineArray.modelSub.name)
        ' The default is restored by selecting the name of sub model 1.
        panel.comboModeloSubArray.SelectedItem = Modelos.subModel(1).name
        panel.numeroDeSubs.Value = 0
        panel.jEstado.Checked = True
        panel.delay_master.Value = 0
        panel.gain_master.Value = 0
    End Sub

    <Fact>
    Sub ConLosControlesDeshabilitadosElPanelNoEscribe()
        Dim g As gpa = principal()
        Dim panel As control_de_line_array = Controles.controlLineArray
        ' With the flag set, box 5's gain must stay 0, the count 8 and the master delay 0.
        g.controles_deshabilitados = True
        Try
            panel.gain5.Value = -10
            panel.numerodeclusters.Value = 12
            panel.delay_master.Value = 4
            Assert.Equal(0.0, g.lineArray.speaker(5).gain)
            Assert.Equal(8, g.lineArray.numero_de_speakers)
            Assert.Equal(0.0, g.lineArray.delay_master)
        Finally
            ' The controls are refreshed from the system while the flag is still set, so the
            ' values typed above leave the panel without being written when it clears.
            Controles.actualizar()
            g.controles_deshabilitados = False
        End Try
    End Sub
End Class
