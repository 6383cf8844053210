' Binds the controls on this user control to the shared lineArray object. Each change handler
' writes its value into lineArray and, where the layout changes, recomputes the speaker points. It
' then calls gpa.variacion_respuesta_frecuencia through variacionEnSistema. The reverse path is
' inicializar and actualizar, which copy lineArray's values back into the controls. Those two, and
' actualizar_controles_de_angulos, set gpa.controles_deshabilitados to True while they write, so
' the change events they raise stop at their guard, and afterwards they restore the earlier value.
' The per-box mute buttons, gains, delays and angle combos are reached through four 1-based arrays
' that the constructor fills.
Partial Public Class control_de_line_array
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Number of boxes that have controls on the form. The four arrays below use it as their upper
    ''' bound, so each has slots 0 to 24. Slot 0 stays Nothing because the constructor and every
    ''' loop start at 1. The arrays are sized once, when the object is built, from this value.
    ''' </summary>
    Dim numeroMaximoDeCajas As Integer = 24
    Dim mutes(numeroMaximoDeCajas) As Button
    Dim gains(numeroMaximoDeCajas) As NumericUpDown
    Dim delays(numeroMaximoDeCajas) As NumericUpDown
    Dim angulos(numeroMaximoDeCajas) As ComboBox


    Sub variacionEnSistema()
        ' Every handler calls this last, after lineArray has been changed, so the recalculation
        ' sees the new values.
        gpa.variacion_respuesta_frecuencia()
    End Sub
    Sub actualizar()
        ' The flag's earlier value is saved here and restored at the end, rather than set back to
        ' False. If it was already True because another method set it, this call does not end that
        ' suppression early.
        Dim estado_de_controles_deshabilitado As Boolean = gpa.controles_deshabilitados
        ' While the flag is True, every change handler below returns at its first line. Setting
        ' Value, Text and Checked here therefore does not write back into lineArray or start a
        ' recalculation.
        gpa.controles_deshabilitados = True


        elije_modelo_de_array.Text = lineArray.model.name
        jEstado.Checked = lineArray.estado

        xsuperior.Value = lineArray.ubicacion.X
        ysuperior.Value = lineArray.ubicacion.Y

        numerodeclusters.Value = lineArray.numero_de_speakers
        rotaciontotal.Value = lineArray.rotacion

        gain_master.Value = lineArray.gain_master
        delay_master.Value = lineArray.delay_master

        comboModeloSubArray.Text = lineArray.modelSub.name
        numeroDeSubs.Value = lineArray.numero_de_subbajos

        ' Speaker i is shown in control slot i, and both are counted from 1.
        For i As Integer = 1 To lineArray.numero_maximo_de_speakers
            gains(i).Value = lineArray.speaker(i).gain
            delays(i).Value = lineArray.speaker(i).delay
            ' A mute value of 1 shows the muteoff image and any other value shows muteon, the same
            ' mapping mute1_Click uses when it toggles.
            If lineArray.speaker(i).mute = 1 Then
                mutes(i).Image = bodega.muteoff.Image
            Else
                mutes(i).Image = bodega.muteon.Image
            End If
            angulos(i).Text = lineArray.speaker(i).imagen.rotacion_propia

        Next

        gpa.controles_deshabilitados = estado_de_controles_deshabilitado

    End Sub
    Sub inicializar()
        Dim estado_de_controles_deshabilitado As Boolean = gpa.controles_deshabilitados
        gpa.controles_deshabilitados = True
        ' The model tables are read from index 1 to their count, so the combo lists the names in
        ' the order Modelos holds them.
        For i As Integer = 1 To Modelos.numeroDeModelosLineArray
            elije_modelo_de_array.Items.Add(Modelos.lineArrayModel(i).name)
        Next
        elije_modelo_de_array.Text = lineArray.model.name

        For i As Integer = 1 To Modelos.numeroDeModelosSub
            comboModeloSubArray.Items.Add(Modelos.subModel(i).name)
        Next
        comboModeloSubArray.Text = lineArray.modelSub.name

        ' All 24 angle combos get the same list: the current model's angulamiento entries 1 to
        ' numero_de_angulamientos. Clear comes first so the items do not pile up when the list is
        ' rebuilt.
        For c As Integer = 1 To numeroMaximoDeCajas
            angulos(c).Items.Clear()
            For a As Integer = 1 To lineArray.model.numero_de_angulamientos
                angulos(c).Items.Add(lineArray.model.angulamiento(a))
            Next
        Next
        gpa.controles_deshabilitados = estado_de_controles_deshabilitado
    End Sub

    Private Sub elije_modelo_de_array_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles elije_modelo_de_array.SelectedIndexChanged
        If gpa.controles_deshabilitados Then Exit Sub
        ' Picking the name of the model already in use returns here, so the speaker settings are
        ' not reset by a choice that changes nothing.
        If elije_modelo_de_array.Text.Equals(lineArray.model.name) Then Exit Sub
        lineArray.model = Modelos.getModeloLineArrayByName(elije_modelo_de_array.Text)
        cambioDeModeloLineArray()
        variacionEnSistema()
    End Sub
    Private Sub cambioDeModeloLineArray()
        ' The order matters. reset runs first, then the points are recomputed for the new model.
        ' Next the angle lists are rebuilt, before actualizar writes each speaker's angle into
        ' those combos, so the controls end up showing the reset state.
        lineArray.reset()
        lineArray.actualizar_puntos()
        actualizar_controles_de_angulos()
        actualizar()

    End Sub
    ''' <summary>
    ''' Rebuilds the angle lists from lineArray.model, so it has to run after the model changes. It
    ''' repeats the angle-list step of inicializar, with its own save and restore of the flag.
    ''' </summary>
    Sub actualizar_controles_de_angulos()
        Dim estado_de_controles_deshabilitado As Boolean = gpa.controles_deshabilitados
        gpa.controles_deshabilitados = True
        For c As Integer = 1 To numeroMaximoDeCajas
            angulos(c).Items.Clear()
            For a As Integer = 1 To lineArray.model.numero_de_angulamientos
                angulos(c).Items.Add(lineArray.model.angulamiento(a))
            Next
        Next
        gpa.controles_deshabilitados = estado_de_controles_deshabilitado
    End Sub

    Private Sub jEstado_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jEstado.CheckedChanged
        If gpa.controles_deshabilitados Then Exit Sub
        lineArray.estado = jEstado.Checked
        variacionEnSistema()
    End Sub

    Private Sub numerodeclusters_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numerodeclusters.ValueChanged
        If gpa.controles_deshabilitados Then Exit Sub
        ' NumericUpDown.Value is a Decimal and is converted implicitly to the type of the
        ' lineArray field. Changes to the count, position, rotation, sub count or sub model call
        ' actualizar_puntos before the recalculation. Gain, delay and estado changes go straight
        ' to variacionEnSistema.
        lineArray.numero_de_speakers = numerodeclusters.Value
        lineArray.actualizar_puntos()
        variacionEnSistema()
    End Sub

    Private Sub xsuperior_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles xsuperior.ValueChanged
        If gpa.controles_deshabilitados Then Exit Sub
        lineArray.ubicacion.X = xsuperior.Value

        lineArray.actualizar_puntos()
        variacionEnSistema()

    End Sub

    Private Sub ysuperior_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ysuperior.ValueChanged
        If gpa.controles_deshabilitados Then Exit Sub
        lineArray.ubicacion.Y = ysuperior.Value

        lineArray.actualizar_puntos()
        variacionEnSistema()
    End Sub

    Private Sub rotaciontotal_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rotaciontotal.ValueChanged
        If gpa.controles_deshabilitados Then Exit Sub
        lineArray.rotacion = rotaciontotal.Value

        lineArray.actualizar_puntos()
        variacionEnSistema()
    End Sub

    Private Sub gain_master_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gain_master.ValueChanged
        If gpa.controles_deshabilitados Then Exit Sub
        lineArray.gain_master = gain_master.Value
        variacionEnSistema()
    End Sub
    Private Sub delay_master_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles delay_master.ValueChanged
        If gpa.controles_deshabilitados Then Exit Sub
        lineArray.delay_master = delay_master.Value
        variacionEnSistema()
    End Sub

    Private Sub numeroDeSubs_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numeroDeSubs.ValueChanged
        If gpa.controles_deshabilitados Then Exit Sub
        lineArray.numero_de_subbajos = numeroDeSubs.Value
        lineArray.actualizar_puntos()
        variacionEnSistema()
    End Sub

    Private Sub comboModeloSubArray_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles comboModeloSubArray.SelectedIndexChanged
        If gpa.controles_deshabilitados Then Exit Sub
        ' The sub model is looked up by the combo's text. Unlike the line-array model handler,
        ' there is no same-name check and no reset here.
        lineArray.modelSub = Modelos.getModeloSubByName(comboModeloSubArray.Text)
        lineArray.actualizar_puntos()
        variacionEnSistema()
    End Sub


    ''' <summary>
    ''' One handler serves all 24 mute buttons. The Tag set in the constructor gives the speaker
    ''' index: clicking mute5 reads Tag 5 and toggles speaker(5). There is no
    ''' controles_deshabilitados check here, and the refresh methods only change the button's Image,
    ''' which raises no Click.
    ''' </summary>
    Private Sub mute1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
         mute1.Click, mute2.Click, mute3.Click, mute4.Click, mute5.Click, _
         mute6.Click, mute7.Click, mute8.Click, mute9.Click, mute10.Click, mute11.Click, mute12.Click, _
         mute13.Click, mute14.Click, mute15.Click, mute16.Click, _
         mute17.Click, mute18.Click, mute19.Click, mute20.Click, mute21.Click, mute22.Click, _
         mute23.Click, mute24.Click

        ' sender is typed as Object, so .tag is resolved late-bound and the boxed index is
        ' converted to Integer.
        Dim i As Integer = sender.tag
        ' Toggles the value: 1 becomes 0 with the muteon image, and 0 or any other value becomes 1
        ' with the muteoff image.
        If lineArray.speaker(i).mute = 1 Then
            lineArray.speaker(i).mute = 0
            mutes(i).Image = bodega.muteon.Image
        Else
            lineArray.speaker(i).mute = 1
            mutes(i).Image = bodega.muteoff.Image
        End If
        variacionEnSistema()
    End Sub

    Public Sub New()
        InitializeComponent()

        ' InitializeComponent has to run first so the designer's controls exist before they go
        ' into the arrays. Entry i of each array belongs to box i.
        mutes(1) = mute1
        mutes(2) = mute2
        mutes(3) = mute3
        mutes(4) = mute4
        mutes(5) = mute5
        mutes(6) = mute6
        mutes(7) = mute7
        mutes(8) = mute8
        mutes(9) = mute9
        mutes(10) = mute10
        mutes(11) = mute11
        mutes(12) = mute12
        mutes(13) = mute13
        mutes(14) = mute14
        mutes(15) = mute15
        mutes(16) = mute16

        mutes(17) = mute17
        mutes(18) = mute18
        mutes(19) = mute19
        mutes(20) = mute20
        mutes(21) = mute21
        mutes(22) = mute22
        mutes(23) = mute23
        mutes(24) = mute24

        gains(1) = gain1
        gains(2) = gain2
        gains(3) = gain3
        gains(4) = gain4
        gains(5) = gain5
        gains(6) = gain6
        gains(7) = gain7
        gains(8) = gain8
        gains(9) = gain9
        gains(10) = gain10
        gains(11) = gain11
        gains(12) = gain12
        gains(13) = gain13
        gains(14) = gain14
        gains(15) = gain15
        gains(16) = gain16

        gains(17) = gain17
        gains(18) = gain18
        gains(19) = gain19
        gains(20) = gain20
        gains(21) = gain21
        gains(22) = gain22
        gains(23) = gain23
        gains(24) = gain24

        delays(1) = delay1
        delays(2) = delay2
        delays(3) = delay3
        delays(4) = delay4
        delays(5) = delay5
        delays(6) = delay6
        delays(7) = delay7
        delays(8) = delay8
        delays(9) = delay9
        delays(10) = delay10
        delays(11) = delay11
        delays(12) = delay12
        delays(13) = delay13
        delays(14) = delay14
        delays(15) = delay15
        delays(16) = delay16

        delays(17) = delay17
        delays(18) = delay18
        delays(19) = delay19
        delays(20) = delay20
        delays(21) = delay21
        delays(22) = delay22
        delays(23) = delay23
        delays(24) = delay24


        angulos(1) = ComboBox1
        angulos(2) = ComboBox2
        angulos(3) = ComboBox3
        angulos(4) = ComboBox4
        angulos(5) = ComboBox5
        angulos(6) = ComboBox6
        angulos(7) = ComboBox7
        angulos(8) = ComboBox8
        angulos(9) = ComboBox9
        angulos(10) = ComboBox10
        angulos(11) = ComboBox11
        angulos(12) = ComboBox12
        angulos(13) = ComboBox13
        angulos(14) = ComboBox14
        angulos(15) = ComboBox15
        angulos(16) = ComboBox16

        angulos(17) = ComboBox17
        angulos(18) = ComboBox18
        angulos(19) = ComboBox19
        angulos(20) = ComboBox20
        angulos(21) = ComboBox21
        angulos(22) = ComboBox22
        angulos(23) = ComboBox23
        angulos(24) = ComboBox24


        ' Tag holds the box index, so a shared handler can find its slot from sender, as
        ' mute1_Click does.
        For i As Integer = 1 To numeroMaximoDeCajas
            angulos(i).Tag = i
            delays(i).Tag = i
            gains(i).Tag = i
            mutes(i).Tag = i
        Next


    End Sub


End Class
