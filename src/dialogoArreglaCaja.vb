Public Class dialogoArreglaCaja
    Public controlesDeshabilitados As Boolean = True
    Public miModelo As ModeloDeLineArray

    Private Sub dialogoArreglaCaja_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
    ''' <summary>
    ''' Declared with upper bound 37, so there are 38 slots, but inicializar fills only 0 to 36; the
    ''' slot index is the pattern column the control edits.
    ''' </summary>
    Public control(37) As NumericUpDown

    Public Sub inicializar()
        control(0) = Me.NumericUpDown1
        control(1) = Me.NumericUpDown2
        control(2) = Me.NumericUpDown3
        control(3) = Me.NumericUpDown4
        control(4) = Me.NumericUpDown5
        control(5) = Me.NumericUpDown6
        control(6) = Me.NumericUpDown7
        control(7) = Me.NumericUpDown8
        control(8) = Me.NumericUpDown9
        control(9) = Me.NumericUpDown10
        control(10) = Me.NumericUpDown11
        control(11) = Me.NumericUpDown12
        control(12) = Me.NumericUpDown13
        control(13) = Me.NumericUpDown14
        control(14) = Me.NumericUpDown15
        control(15) = Me.NumericUpDown16
        control(16) = Me.NumericUpDown17
        control(17) = Me.NumericUpDown18
        control(18) = Me.NumericUpDown19
        control(19) = Me.NumericUpDown20
        control(20) = Me.NumericUpDown21
        control(21) = Me.NumericUpDown22
        control(22) = Me.NumericUpDown23
        control(23) = Me.NumericUpDown24
        control(24) = Me.NumericUpDown25
        control(25) = Me.NumericUpDown26
        control(26) = Me.NumericUpDown27
        control(27) = Me.NumericUpDown28
        control(28) = Me.NumericUpDown29
        control(29) = Me.NumericUpDown30
        control(30) = Me.NumericUpDown31
        control(31) = Me.NumericUpDown32
        control(32) = Me.NumericUpDown33
        control(33) = Me.NumericUpDown34
        control(34) = Me.NumericUpDown35
        control(35) = Me.NumericUpDown36
        control(36) = Me.NumericUpDown37
        ' Edits in this dialog go to whatever object gpa.lineArray.model returns here, so
        ' inicializar must run before any handler touches miModelo.
        miModelo = gpa.lineArray.model
        ' Setting the index raises SelectedIndexChanged, which exits at once because
        ' controlesDeshabilitados is still True at this point.
        jFrecuencia.SelectedIndex = 17

    End Sub

    Public Sub actualizarControles()
        Dim i As Integer
        Dim previo As Boolean
        ' The flag is saved and forced True so that writing each Value does not fire cambio and
        ' write the same number back into the model; the previous state is restored afterwards.
        previo = controlesDeshabilitados
        controlesDeshabilitados = True
        ' Pattern rows are 1-based while the list is 0-based, so list index 17 reads row 18.
        i = jFrecuencia.SelectedIndex + 1
        For c As Integer = 0 To 36
            control(c).Value = miModelo.patron(i, c)
        Next
        controlesDeshabilitados = previo
    End Sub

    Private Sub jFrecuencia_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles jFrecuencia.SelectedIndexChanged
        If controlesDeshabilitados Then
            Exit Sub
        End If
        actualizarControles()
        ' The frequency is taken from the list item's text with Val, so the item text must begin
        ' with a number.
        gpa.cajafrecuencia.Value = Val(jFrecuencia.Text)
        gpa.variacion_respuesta_frecuencia()
        gpa.decisionnueva()
    End Sub

    'no vayas a creer que esta sub no deberia existir, porque esta sub
    'deja los controles enganchados al modelo.
    Public Sub todoComienzaAqui()
        ' Order matters: the controls must be registered before they are filled, and events stay
        ' suppressed until both steps are done.
        inicializar()
        actualizarControles()
        controlesDeshabilitados = False
    End Sub
    Private Sub cambio(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles NumericUpDown1.ValueChanged, NumericUpDown37.ValueChanged, NumericUpDown36.ValueChanged, NumericUpDown35.ValueChanged, NumericUpDown34.ValueChanged, NumericUpDown33.ValueChanged, NumericUpDown32.ValueChanged, NumericUpDown31.ValueChanged, NumericUpDown30.ValueChanged, NumericUpDown29.ValueChanged, NumericUpDown28.ValueChanged, NumericUpDown27.ValueChanged, NumericUpDown26.ValueChanged, NumericUpDown25.ValueChanged, NumericUpDown24.ValueChanged, NumericUpDown23.ValueChanged, NumericUpDown22.ValueChanged, NumericUpDown21.ValueChanged, NumericUpDown20.ValueChanged, NumericUpDown19.ValueChanged, NumericUpDown18.ValueChanged, NumericUpDown17.ValueChanged, NumericUpDown16.ValueChanged, NumericUpDown15.ValueChanged, NumericUpDown14.ValueChanged, NumericUpDown13.ValueChanged, NumericUpDown12.ValueChanged, NumericUpDown11.ValueChanged, NumericUpDown10.ValueChanged, NumericUpDown9.ValueChanged, NumericUpDown8.ValueChanged, NumericUpDown7.ValueChanged, NumericUpDown6.ValueChanged, NumericUpDown5.ValueChanged, NumericUpDown4.ValueChanged, NumericUpDown3.ValueChanged, NumericUpDown2.ValueChanged
        If controlesDeshabilitados Then
            Exit Sub
        End If
        Dim c As Integer
        Dim i As Integer
        ' The column comes from the control's Tag, so each NumericUpDown's Tag must hold its
        ' column number, from 0 to 36.
        c = Val(sender.tag)
        i = jFrecuencia.SelectedIndex + 1
        miModelo.patron(i, c) = sender.value
        ' The pattern is kept mirrored about column 36: editing column 10 also writes column 62,
        ' and column 36 writes onto itself.
        miModelo.patron(i, 72 - c) = miModelo.patron(i, c)
        ' Without the automatic box checked, the model changes but the response is recalculated
        ' only from Button2.
        If automatic.Checked Then
            gpa.variacion_respuesta_frecuencia()
            gpa.decisionnueva()
        End If

    End Sub

    Private Sub escribeElPatron()
        Dim s As String
        ' Dumps rows 1 to 31 and only columns 0 to 36, one value per line, giving 1147 lines.
        For n As Integer = 1 To 31
            For c As Integer = 0 To 36
                s = s & miModelo.patron(n, c) & vbCrLf
            Next
        Next
        TextBox5.Text = s
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        escribeElPatron()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        actualizarControles()
        gpa.variacion_respuesta_frecuencia()
        gpa.decisionnueva()
    End Sub

    Private Sub Button3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button3.Click
        transformaElPatronEnOmni()
    End Sub
    ''' <summary>
    ''' Fills the current row with the single jOmni value, then mirrors it onto columns 36 to 72.
    ''' </summary>
    Private Sub transformaElPatronEnOmni()
        Dim i As Integer
        Dim j As Integer
        Dim v As Double
        i = jFrecuencia.SelectedIndex + 1
        v = jOmni.Value
        For j = 0 To 36
            miModelo.patron(i, j) = v
        Next
        For c As Integer = 0 To 36
            ' For c = 0 this copies column 36 onto itself, and for c = 36 it writes column 72 from
            ' column 0, matching the 72 - c rule in cambio.
            miModelo.patron(i, c + 36) = miModelo.patron(i, 36 - c)
        Next
        actualizarControles()
        ' Unlike cambio and Button2, this recalculates without first calling
        ' variacion_respuesta_frecuencia.
        gpa.decisionnueva()
    End Sub
End Class
