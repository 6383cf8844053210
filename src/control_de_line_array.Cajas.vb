' Handlers for the 24 per-box gain, delay and rotation controls copy the edited value into the
' matching speaker of lineArray and then call variacionEnSistema. The sender's Tag picks the
' speaker. Each handler returns at once while gpa.controles_deshabilitados is True. A rotation
' change also calls lineArray.actualizar_puntos before variacionEnSistema.
Partial Public Class control_de_line_array
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Must be assigned before any handler gets past its guard, or lineArray.speaker(i) throws a
    ''' NullReferenceException.
    ''' </summary>
    Public lineArray As linearray

    Private Sub gain1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles gain16.ValueChanged, gain15.ValueChanged, gain14.ValueChanged, gain13.ValueChanged, gain12.ValueChanged, gain11.ValueChanged, gain10.ValueChanged, gain9.ValueChanged, gain8.ValueChanged, gain7.ValueChanged, gain6.ValueChanged, gain5.ValueChanged, gain4.ValueChanged, gain3.ValueChanged, gain2.ValueChanged, gain1.ValueChanged, gain24.ValueChanged, gain23.ValueChanged, gain22.ValueChanged, gain21.ValueChanged, gain20.ValueChanged, gain19.ValueChanged, gain18.ValueChanged, gain17.ValueChanged
        ' While the flag is True, a change to any of these controls is neither stored in a speaker
        ' nor passed on to variacionEnSistema.
        If gpa.controles_deshabilitados = True Then Exit Sub
        ' Each control's Tag must hold its speaker index. For example, a control whose Tag is 5
        ' writes to speaker(5).
        Dim i As Integer = sender.tag
        lineArray.speaker(i).gain = sender.Value
        variacionEnSistema()
    End Sub
    Private Sub delay1_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles delay1.ValueChanged, delay2.ValueChanged, delay3.ValueChanged, delay4.ValueChanged, delay5.ValueChanged, delay6.ValueChanged, delay7.ValueChanged, delay8.ValueChanged, delay9.ValueChanged, delay10.ValueChanged, delay11.ValueChanged, delay12.ValueChanged, delay13.ValueChanged, delay14.ValueChanged, delay15.ValueChanged, delay16.ValueChanged, delay19.ValueChanged, delay18.ValueChanged, delay17.ValueChanged, delay24.ValueChanged, delay20.ValueChanged, delay23.ValueChanged, delay22.ValueChanged, delay21.ValueChanged
        If gpa.controles_deshabilitados = True Then Exit Sub
        Dim i As Integer = sender.tag
        ' This takes the value from delays(i), not from sender, so delays(i) must be the control
        ' whose Tag is i.
        lineArray.speaker(i).delay = delays(i).Value
        variacionEnSistema()
    End Sub
    Private Sub ComboBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged, ComboBox2.SelectedIndexChanged, ComboBox3.SelectedIndexChanged, ComboBox4.SelectedIndexChanged, ComboBox5.SelectedIndexChanged, ComboBox6.SelectedIndexChanged, ComboBox7.SelectedIndexChanged, ComboBox8.SelectedIndexChanged, ComboBox9.SelectedIndexChanged, ComboBox10.SelectedIndexChanged, ComboBox11.SelectedIndexChanged, ComboBox12.SelectedIndexChanged, ComboBox13.SelectedIndexChanged, ComboBox14.SelectedIndexChanged, ComboBox15.SelectedIndexChanged, ComboBox16.SelectedIndexChanged, ComboBox17.SelectedIndexChanged, ComboBox18.SelectedIndexChanged, ComboBox19.SelectedIndexChanged, ComboBox20.SelectedIndexChanged, ComboBox21.SelectedIndexChanged, ComboBox22.SelectedIndexChanged, ComboBox23.SelectedIndexChanged, ComboBox24.SelectedIndexChanged
        If gpa.controles_deshabilitados = True Then Exit Sub
        Dim i As Integer = sender.tag
        ' Val reads the leading number of the text, so "-3" gives -3 and non-numeric text gives 0.
        lineArray.speaker(i).imagen.rotacion_propia = Val(sender.text)
        ' This runs before variacionEnSistema, so that call comes after the new rotation has gone
        ' through actualizar_puntos.
        lineArray.actualizar_puntos()
        variacionEnSistema()
    End Sub
End Class
