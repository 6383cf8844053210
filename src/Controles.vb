''' <summary>
''' Copies the shared state held in gpa into the form controls and refreshes the audience and
''' line-array controls. inicializar must run first to build ten audience controls and the
''' line-array control. actualizar then refreshes each of them and pushes every microphone and
''' subwoofer value into its control. During each copy, gpa.controles_deshabilitados is held True
''' and then restored to its earlier value.
''' </summary>
Public Class Controles
    Public Shared controlLineArray As control_de_line_array
    ''' <summary>
    ''' Eleven slots, but only indices 1 to 10 are filled, so slot 0 stays Nothing.
    ''' </summary>
    Public Shared controlAudiencia(10) As Control_de_audiencia
    Public Shared Sub inicializar()
        For i = 1 To 10
            controlAudiencia(i) = New Control_de_audiencia
            ' Each control is given its own 1-based index.
            controlAudiencia(i).miNumero = i
        Next
        controlLineArray = New control_de_line_array
    End Sub
    ''' <summary>
    ''' Calling this before inicializar fails on the Nothing entries.
    ''' </summary>
    Public Shared Sub actualizar()
        For i = 1 To 10
            controlAudiencia(i).actualizar()
        Next
        controlLineArray.actualizar()
        controlBajos_Actualizar()
        controlMics_Actualizar()
    End Sub
    Private Shared Sub controlMics_Actualizar()
        ' Restoring the saved value in Finally keeps the flag right when an assignment throws and
        ' when it was already True.
        Dim estadoControlesAnterior As Boolean = gpa.controles_deshabilitados
        gpa.controles_deshabilitados = True
        Try
            For i = 1 To 10
                gpa.controlMicsEstado(i).Checked = gpa.mic(i).estado
                ' Stored positions are divided by unidad_de_medida for display; for example, x 500
                ' with unidad_de_medida 100 shows 5.
                gpa.controlMicsX(i).Value = gpa.mic(i).x / gpa.unidad_de_medida
                gpa.controlMicsY(i).Value = gpa.mic(i).y / gpa.unidad_de_medida
            Next
        Finally
            gpa.controles_deshabilitados = estadoControlesAnterior
        End Try
    End Sub
    Private Shared Sub controlBajos_Actualizar() 'esta funcion habilita o deshabilita los subwoofers y importa los datos del sistema en el momento de abrir nuevo archivo
        Dim estadoControlesAnterior As Boolean = gpa.controles_deshabilitados
        gpa.controles_deshabilitados = True
        Try
            ' Subwoofers run from 1 to 16, unlike the ten microphones.
            For i = 1 To 16
                gpa.controlBajosEstado(i).Checked = gpa.subbajo(i).estado

                'muteos
                If gpa.subbajo(i).mute = 1 Then
                    gpa.controlBajosMute(i).Image = bodega.muteoff.Image
                Else
                    gpa.controlBajosMute(i).Image = bodega.muteon.Image
                End If

                'polaridad
                If gpa.subbajo(i).polaridad = 0 Then
                    gpa.controlBajosPolaridad(i).Image = bodega.faseok.Image
                Else
                    gpa.controlBajosPolaridad(i).Image = bodega.faseinv.Image
                End If

                gpa.controlBajosX(i).Value = gpa.subbajo(i).imagen.ubicacion.X / gpa.unidad_de_medida
                gpa.controlBajosY(i).Value = gpa.subbajo(i).imagen.ubicacion.Y / gpa.unidad_de_medida
                ' Unlike X and Y, rotation, gain and delay are copied without unit scaling.
                gpa.controlBajosRotacion(i).Value = gpa.subbajo(i).imagen.rotacion
                gpa.controlBajosGain(i).Value = gpa.subbajo(i).gain
                gpa.controlBajosDelay(i).Value = gpa.subbajo(i).delay
                gpa.controlBajosModelo(i).Text = gpa.subbajo(i).model.name

            Next
        Finally
            gpa.controles_deshabilitados = estadoControlesAnterior
        End Try
    End Sub


End Class
