Imports System.Math

Public Class linea

    Public x1, x2, y1, y2 As Double
    Public estado As Boolean
    Public distancia As Double
End Class

Public Class linearray
    Public estado As Boolean
    Public numero_maximo_de_speakers As Integer = 24     ' definimos el máximo de speakers en el array
    ''' <summary>
    ''' Arrays are declared by upper bound and used from index 1, so slot 0 stays Nothing.
    ''' Initializers run in declaration order, so the bound is read once when the object is
    ''' built. Raising numero_maximo_de_speakers afterwards makes the loops that use it run past
    ''' the end.
    ''' </summary>
    Public speaker(numero_maximo_de_speakers) As altavozarray    ' cada speaker es un objeto altavozarray
    ''' <summary>
    ''' Base point of the whole stack. actualizar_puntos places every sub and speaker as an
    ''' offset from it.
    ''' </summary>
    Public ubicacion As PointF                                   ' ubicación del subbajo
    Public rotacion As Double                                    ' rotación del subbajo
    Public numero_de_speakers As Integer                         ' numero_de_speakers de speakers a usar en el array
    Public lapiz As Pen                                   '  lapíz ara dibujar la ubicación del ARRAY, cuando no coincide con el primer speaker
    Public numero_maximo_de_subbajos As Integer = 2     ' definimos la cantidad máxima de subbajos en el array
    ''' <summary>
    ''' Same rule as the speakers: slots 1 and 2 are used and slot 0 stays Nothing.
    ''' </summary>
    Public subbajo(numero_maximo_de_subbajos) As subbajo
    Public numero_de_subbajos As Integer = 0                         ' numero_de_suibajos de subbajos a usar en el array
    Public model As ModeloDeLineArray                                '  modelo de ARRAY que estamos usando. Para optimizar cálculos. Se debería llamar Array, pero está reservado.
    Public modelSub As ModeloDeSub
    Public gain_master As Double                                 ' control-master de GAIN del array
    Public delay_master As Double                                ' control-master de DELAY del array

    Public Sub New()
        Dim i As Integer

        For i = 1 To numero_maximo_de_speakers                   ' par cada speaker en el array
            speaker(i) = New altavozarray                        ' lo creamos
        Next i
        lapiz = New Pen(Color.Black)        'Dibuja el array, no coincide con la patilla.
        For i = 1 To numero_maximo_de_subbajos
            subbajo(i) = New subbajo
            subbajo(i).setDimensiones(1, 2)
        Next i
    End Sub

    ''' <summary>
    ''' Clears only the per-speaker splay, not the array rotacion. Positions change on the next
    ''' actualizar_puntos.
    ''' </summary>
    Public Sub reset()
        Dim i As Integer

        For i = 1 To numero_maximo_de_speakers                                     'para cada speaker en el array
            speaker(i).imagen.rotacion_propia = 0                           ' rotación acimut del speaker
        Next
    End Sub

    Public Sub actualizar_puntos()
        Dim i As Integer
        Dim posicion_a_copiar As PointF
        Dim distancia_x, distancia_y As Double
        Dim puntoRelativoSubbajo, puntoRelativoSubbajo2 As PointF
        Dim puntoRelativoSubbajo3 As PointF
        posicion_a_copiar.X = ubicacion.X                                                   ' usamos la ubicación del array
        posicion_a_copiar.Y = ubicacion.Y                                                   ' de propiedad (no el model.imagen.ubicacion)
        ' Outlines are refreshed from model and modelSub on every call, so both must be
        ' assigned. modelSub is read for every sub slot, even when numero_de_subbajos is 0.
        Call autoCopiaImagenDeModelo()                          ' comprobación que las figuras de array son diferentes objetos?

        ' Sub outlines are centred on their ubicacion, so each sub sits half a height further
        ' along the rotated stack axis. Example with modelSub.alto = 1 and no rotation: one
        ' sub is centred at Y - 0.5 and the first speaker starts at Y - 1. With two subs the
        ' centres are Y - 0.5 and Y - 1.5, and the first speaker starts at Y - 2. Any other
        ' count places no sub and leaves the first speaker on ubicacion.
        If numero_de_subbajos <> 0 Then
            If numero_de_subbajos = 1 Then
                puntoRelativoSubbajo.X = 0
                puntoRelativoSubbajo.Y = -Me.modelSub.alto / 2
                puntoRelativoSubbajo = Me.subbajo(1).imagen.rotar(puntoRelativoSubbajo, rotacion)
                puntoRelativoSubbajo2.X = 0                 ' ubicación relativa de un subbajo en la pila. La primera en este caso!
                puntoRelativoSubbajo2.Y = -Me.modelSub.alto ' ubicación relativa, aproximada
                puntoRelativoSubbajo2 = Me.subbajo(1).imagen.rotar(puntoRelativoSubbajo2, rotacion)
                Me.subbajo(1).imagen.ubicacion.Y = ubicacion.Y + puntoRelativoSubbajo.Y      ' calculo del punto de enganche
                Me.subbajo(1).imagen.ubicacion.X = ubicacion.X + puntoRelativoSubbajo.X      ' calculo del punto de enganche
                Me.subbajo(1).imagen.rotacion = rotacion
                subbajo(1).imagen.actualizar_puntos()
                posicion_a_copiar.X = ubicacion.X + puntoRelativoSubbajo2.X
                posicion_a_copiar.Y = ubicacion.Y + puntoRelativoSubbajo2.Y

            End If
            If numero_de_subbajos = 2 Then
                puntoRelativoSubbajo.X = 0
                puntoRelativoSubbajo.Y = -Me.modelSub.alto / 2                    ' ubicación relativa de un subbajo en la pila. La primera en este caso!
                puntoRelativoSubbajo = Me.subbajo(1).imagen.rotar(puntoRelativoSubbajo, rotacion)
                puntoRelativoSubbajo2.X = 0                                 ' ubicación relativa de un subbajo en la pila. La primera en este caso!
                puntoRelativoSubbajo2.Y = -Me.modelSub.alto / 2 - Me.modelSub.alto                    ' ubicación relativa, aproximada
                puntoRelativoSubbajo2 = Me.subbajo(1).imagen.rotar(puntoRelativoSubbajo2, rotacion)
                puntoRelativoSubbajo3.X = 0
                puntoRelativoSubbajo3.Y = -Me.modelSub.alto * 2
                puntoRelativoSubbajo3 = Me.subbajo(1).imagen.rotar(puntoRelativoSubbajo3, rotacion)

                Me.subbajo(1).imagen.ubicacion.Y = ubicacion.Y + puntoRelativoSubbajo.Y      ' calculo del punto de enganche
                Me.subbajo(1).imagen.ubicacion.X = ubicacion.X + puntoRelativoSubbajo.X      ' calculo del punto de enganche
                Me.subbajo(1).imagen.rotacion = rotacion
                subbajo(1).imagen.actualizar_puntos()
                Me.subbajo(2).imagen.ubicacion.Y = ubicacion.Y + puntoRelativoSubbajo2.Y      ' calculo del punto de enganche
                Me.subbajo(2).imagen.ubicacion.X = ubicacion.X + puntoRelativoSubbajo2.X      ' calculo del punto de enganche
                Me.subbajo(2).imagen.rotacion = rotacion
                subbajo(2).imagen.actualizar_puntos()
                posicion_a_copiar.X = ubicacion.X + puntoRelativoSubbajo3.X
                posicion_a_copiar.Y = ubicacion.Y + puntoRelativoSubbajo3.Y
            End If
        End If

        ' The first speaker is always switched on and starts at the end of the sub stack, or
        ' at ubicacion when there are no subs.
        speaker(1).estado = True
        speaker(1).imagen.ubicacion.X = posicion_a_copiar.X            ' primer speaker se ubica igual que el subbajo.
        speaker(1).imagen.ubicacion.Y = posicion_a_copiar.Y
        speaker(1).imagen.rotacion = rotacion
        speaker(1).imagen.actualizar_puntos()

        ' Each further cabinet hangs from the one above it. It takes the previous cabinet's
        ' absolute rotation plus its own splay. Its ubicacion is first put on the previous
        ' lower anchor. It is then shifted back by the offset of its own upper anchor, so that
        ' anchor lands on the previous lower anchor. The rotation must be set before the first
        ' actualizar_puntos, because that offset depends on it.
        For i = 2 To numero_de_speakers                             'para el resto de speakers en el array
            ' Splay is relative, so changing one speaker's rotacion_propia also turns every
            ' speaker after it. speaker(1) never uses its rotacion_propia; it takes the array
            ' rotation directly.
            speaker(i).imagen.rotacion = speaker(i).imagen.rotacion_propia + speaker(i - 1).imagen.rotacion   ' rotación acimut del speaker
            speaker(i).imagen.ubicacion = speaker(i - 1).imagen.p(speaker(i - 1).imagen.numeroDePuntoAnclajeInferior)
            speaker(i).imagen.actualizar_puntos()     ' nuevos puntos
            distancia_x = speaker(i).imagen.p(speaker(i).imagen.numeroDePuntoAnclajeSuperior).X - speaker(i).imagen.ubicacion.X
            distancia_y = speaker(i).imagen.p(speaker(i).imagen.numeroDePuntoAnclajeSuperior).Y - speaker(i).imagen.ubicacion.Y
            speaker(i).imagen.ubicacion.X = speaker(i).imagen.ubicacion.X - distancia_x
            speaker(i).imagen.ubicacion.Y = speaker(i).imagen.ubicacion.Y - distancia_y
            ' Points are recomputed again because the shift only moved ubicacion; without this
            ' the outline would stay at the unshifted place.
            speaker(i).imagen.actualizar_puntos()     ' nuevos puntos
            speaker(i).estado = True
        Next i
        ' Slots past numero_de_speakers are only marked inactive and their points are left as
        ' they were. With numero_de_speakers = 0 this loop switches speaker(1) off again. A
        ' count above numero_maximo_de_speakers runs past the array.
        If Me.numero_de_speakers < Me.numero_maximo_de_speakers Then
            For i = Me.numero_de_speakers + 1 To Me.numero_maximo_de_speakers
                Me.speaker(i).estado = False
            Next
        End If
    End Sub

    ''' <summary>
    ''' Copies counts, anchor indices, vertices and line pairs value by value into each cabinet,
    ''' so later edits to a model take effect only after another call. Speakers are copied only
    ''' up to numero_de_speakers, while subs are copied in every slot. Only speakers receive the
    ''' radiating and far points.
    ''' </summary>
    Public Sub autoCopiaImagenDeModelo()
        Dim speakerPuntero As altavozarray
        Dim subbajoPuntero As subbajo
        Dim i, j, k As Integer

        For i = 1 To numero_de_speakers                         ' para cada speaker en la line
            speakerPuntero = Me.speaker(i)
            speakerPuntero.imagen.numero_de_puntos = model.imagen.numero_de_puntos
            speakerPuntero.imagen.numero_de_lineas = model.imagen.numero_de_lineas
            speakerPuntero.imagen.numeroDePuntoAnclajeInferior = model.imagen.numeroDePuntoAnclajeInferior
            speakerPuntero.imagen.numeroDePuntoAnclajeSuperior = model.imagen.numeroDePuntoAnclajeSuperior

            speakerPuntero.imagen.pRadianteOriginal.X = model.imagen.pRadiante.X
            speakerPuntero.imagen.pRadianteOriginal.Y = model.imagen.pRadiante.Y
            speakerPuntero.imagen.pLejanoOriginal.X = Me.model.imagen.pLejano.X
            speakerPuntero.imagen.pLejanoOriginal.Y = Me.model.imagen.pLejano.Y

            For j = 1 To model.imagen.numero_de_puntos
                speakerPuntero.imagen.vertice(j).X = model.imagen.vertice(j).X
                speakerPuntero.imagen.vertice(j).Y = model.imagen.vertice(j).Y
            Next j

            For j = 1 To model.imagen.numero_de_lineas
                speakerPuntero.imagen.par_de_puntos(j).numero_1 = model.imagen.par_de_puntos(j).numero_1 ' copiamos los pares de puntos
                speakerPuntero.imagen.par_de_puntos(j).numero_2 = model.imagen.par_de_puntos(j).numero_2
            Next j
        Next i

        For i = 1 To Me.numero_maximo_de_subbajos
            subbajoPuntero = Me.subbajo(i)
            subbajoPuntero.imagen.numero_de_puntos = modelSub.imagen.numero_de_puntos
            subbajoPuntero.imagen.numero_de_lineas = modelSub.imagen.numero_de_lineas
            subbajoPuntero.imagen.numeroDePuntoAnclajeInferior = modelSub.imagen.numeroDePuntoAnclajeInferior
            subbajoPuntero.imagen.numeroDePuntoAnclajeSuperior = modelSub.imagen.numeroDePuntoAnclajeSuperior

            For k = 1 To modelSub.imagen.numero_de_puntos
                subbajoPuntero.imagen.vertice(k).X = modelSub.imagen.vertice(k).X
                subbajoPuntero.imagen.vertice(k).Y = modelSub.imagen.vertice(k).Y
            Next k

            For k = 1 To modelSub.imagen.numero_de_lineas
                subbajoPuntero.imagen.par_de_puntos(k).numero_1 = Me.modelSub.imagen.par_de_puntos(k).numero_1 ' copiamos los pares de puntos
                subbajoPuntero.imagen.par_de_puntos(k).numero_2 = Me.modelSub.imagen.par_de_puntos(k).numero_2
            Next k
        Next i
    End Sub                                                 ' end autoCopia...
End Class

Public Class lineas

    Public p(2), punto(2) As Point
    Public hola As Integer = 6

    Public Sub New()
        Dim j As Integer
        p(2).X = 7
        j = 1
        Do
            j = j + 1
        Loop Until j > 2
    End Sub
End Class
Public Class microfono
    Public x As Double
    Public y As Double
    Public p1 As New punto
    Public p2 As New punto
    Public p3 As New punto
    Public p4 As New punto
    Public pr As New punto ' punto de repere. para mover puntos y que no se junten a su posición
    Public p5 As New punto
    Public p6 As New punto
    Public p7 As New punto
    Public diafragma As New punto
    Public p1p2 As Double = 0.3
    Public p2p3 As Double = 0.3   ' distancia horizontal entre puntos geométricos
    Public p2p4 As Double = 0.75   ' distancia vertical entre puntos geométricos
    Public p4p5 As Double = 0.8   ' distancia angular entre puntos geométricos
    Public p4p6 As Double = 0.1   ' distancia vertical entre puntos geométricos
    Public p4p7 As Double = 0.1   ' distancia vertical entre puntos geométricos
    Public largo_del_mic As Double = 0.3   ' largo del micrófono
    Public angulo1 As Double = 20   ' 20 grados
    Public angulo2 As Double = 70   ' 70 grados
    Public punto1_circulo1 As New punto   ' punto superior izquierdo de un circulo.. prefiero sacar los radio... y llevar puntos arriba y abajo.
    Public punto2_circulo1 As New punto   ' punto inferior derecho de un circulo
    Public diametro_circulo1 As Double = 0.1  ' diametro del circulo que corresponde al Dinámico
    Public punto1_circulo2 As New punto   ' punto superior izquierdo de un circulo
    Public punto2_circulo2 As New punto   ' punto inferior derecho de un circulo
    Public diametro_circulo2 As Double = 0.075  ' diametro del circulo que corresponde al diafragma de condensador
    Public estado As Boolean
    Public lugarnumerox As Integer = 2
    Public lugarnumeroy As Integer = -7
    Public color As Color

    ''' <summary>
    ''' Points are laid out from (x, y). Example with angulo1 = 20 and p1p2 = 0.3: p2 is at x -
    ''' 0.282, y + 0.103, and p3 is at x - 0.564 on the level of p1.
    ''' </summary>
    Public Sub actualizarp()
        Dim a, b As Double
        p1.x = x
        p1.y = y

        p2.x = p1.x - Cos(radian(angulo1)) * p1p2
        p2.y = p1.y + Sin(radian(angulo1)) * p1p2

        p3.x = p1.x - 2 * Cos(radian(angulo1)) * p1p2
        p3.y = p1.y

        p4.x = p2.x
        p4.y = p2.y + p2p4

        ' The first circle's box is centred on p4, and its first corner holds the larger Y.
        punto1_circulo1.x = p4.x - Me.diametro_circulo1 / 2
        punto1_circulo1.y = p4.y + Me.diametro_circulo1 / 2

        punto2_circulo1.x = p4.x + Me.diametro_circulo1 / 2
        punto2_circulo1.y = p4.y - Me.diametro_circulo1 / 2

        p5.x = p4.x - Cos(radian(angulo2)) * p4p5
        p5.y = p4.y + Sin(radian(angulo2)) * p4p5

        p6.x = p5.x + Me.largo_del_mic / 2
        p6.y = p5.y

        p7.x = p5.x - Me.largo_del_mic / 2
        p7.y = p5.y

        ' The second circle's box ends at p7.x, so the circle touches p7, and diafragma below
        ' is its centre.
        punto1_circulo2.x = p7.x - Me.diametro_circulo2
        punto1_circulo2.y = p7.y + Me.diametro_circulo2 / 2

        punto2_circulo2.x = p7.x
        punto2_circulo2.y = p7.y - Me.diametro_circulo2 / 2

        diafragma.x = p7.x - Me.diametro_circulo2 / 2
        diafragma.y = p7.y

        a = 0.7399999999999984

        b = 1.5999999999999996
        p1.x = p1.x + a
        p1.y = p1.y - b
        p2.x = p2.x + a
        p2.y = p2.y - b
        p3.x = p3.x + a
        p3.y = p3.y - b
        p4.x = p4.x + a
        p4.y = p4.y - b
        p5.x = p5.x + a
        p5.y = p5.y - b
        p6.x = p6.x + a
        p6.y = p6.y - b
        p7.x = p7.x + a
        p7.y = p7.y - b
        diafragma.x = diafragma.x + a
        diafragma.y = diafragma.y - b
        punto1_circulo1.x = punto1_circulo1.x + a
        punto1_circulo1.y = punto1_circulo1.y - b
        punto2_circulo1.x = punto2_circulo1.x + a
        punto2_circulo1.y = punto2_circulo1.y - b
        punto1_circulo2.x = punto1_circulo2.x + a
        punto1_circulo2.y = punto1_circulo2.y - b
        punto2_circulo2.x = punto2_circulo2.x + a
        punto2_circulo2.y = punto2_circulo2.y - b
    End Sub

    ''' <summary>
    ''' Converts degrees to radians; for example 180 gives PI.
    ''' </summary>
    Public Function radian(ByVal angulo As Double)
        Return angulo * PI / 180
    End Function
End Class

Public Class ModeloDeLineArray
    Public numeroDeModelo As Integer = 0
    Public name As String = ""
    Public patron(31, 72) As Double
    Public respuesta(31) As Double
    Public imagen As figura2d
    Public maxSpl As Double
    Public angulamiento(50) As Double
    Public numero_de_angulamientos As Integer = 5
    Public alto As Double = 1
    Public profundidad As Double = 1
    Public trasero As Double = 0.5

    Public Sub New()
        numero_de_angulamientos = 5
        angulamiento(1) = 0
        angulamiento(2) = 1
        angulamiento(3) = 2
        angulamiento(4) = 3
        angulamiento(5) = 4
        angulamiento(6) = 5
    End Sub

    ''' <summary>
    ''' The front edge runs along X = 0 from Y = 0 to Y = -alto, and the back panel of height
    ''' trasero is centred behind it. Example with alto 1, profundidad 1, trasero 0.5: (0,0),
    ''' (-1,-0.25), (-1,-0.75), (0,-1). The anchors are the two front corners, so stacked
    ''' cabinets pivot on their front edges. imagen is never created in this class and must be
    ''' assigned first.
    ''' </summary>
    Public Sub generaImagenSimple()
        imagen.numero_de_puntos = 4
        imagen.numero_de_lineas = 4
        imagen.pRadiante.X = 0
        imagen.pRadiante.Y = -alto / 2
        imagen.vertice(1).X = 0
        imagen.vertice(1).Y = 0
        imagen.vertice(2).X = -profundidad
        imagen.vertice(2).Y = -(alto - trasero) / 2
        imagen.vertice(3).X = -profundidad
        imagen.vertice(3).Y = -(alto - trasero) / 2 - trasero
        imagen.vertice(4).X = 0
        imagen.vertice(4).Y = -alto
        imagen.par_de_puntos(1).numero_1 = 1
        imagen.par_de_puntos(1).numero_2 = 2
        imagen.par_de_puntos(2).numero_1 = 2
        imagen.par_de_puntos(2).numero_2 = 3
        imagen.par_de_puntos(3).numero_1 = 3
        imagen.par_de_puntos(3).numero_2 = 4
        imagen.par_de_puntos(4).numero_1 = 4
        imagen.par_de_puntos(4).numero_2 = 1
        imagen.numeroDePuntoAnclajeSuperior = 1
        imagen.numeroDePuntoAnclajeInferior = 4
    End Sub
End Class

Public Class ModeloDeSub
    Public numeroDeModelo As Integer = 0
    Public name As String = ""
    Public patron(31, 72) As Double
    Public respuesta(31) As Double
    Public imagen As figura2d
    Public maxSpl As Double = 100
    Public alto As Double = 1
    Public profundidad As Double = 1
    Public trasero As Double = 0.5

    ''' <summary>
    ''' The rectangle is centred on the origin, which is why linearray offsets each sub by half
    ''' of modelSub.alto. If alto changes, this must run again or the outline and the stacking
    ''' disagree. pRadiante is not set here.
    ''' </summary>
    Public Sub generaImagenSimple()
        imagen.numero_de_puntos = 4
        imagen.numero_de_lineas = 4
        imagen.vertice(1).X = 0
        imagen.vertice(1).Y = alto / 2
        imagen.vertice(2).X = -profundidad
        imagen.vertice(2).Y = alto / 2
        imagen.vertice(3).X = -profundidad
        imagen.vertice(3).Y = -alto / 2
        imagen.vertice(4).X = 0
        imagen.vertice(4).Y = -alto / 2
        imagen.par_de_puntos(1).numero_1 = 1
        imagen.par_de_puntos(1).numero_2 = 2
        imagen.par_de_puntos(2).numero_1 = 2
        imagen.par_de_puntos(2).numero_2 = 3
        imagen.par_de_puntos(3).numero_1 = 3
        imagen.par_de_puntos(3).numero_2 = 4
        imagen.par_de_puntos(4).numero_1 = 4
        imagen.par_de_puntos(4).numero_2 = 1
        imagen.numeroDePuntoAnclajeSuperior = 1
        imagen.numeroDePuntoAnclajeInferior = 4
    End Sub
End Class

Public Class punto
    Public x As Double
    Public y As Double
End Class

''' <summary>
''' A Structure, so the elements of an array of it exist without New.
''' </summary>
Public Structure par_de_numeros
    Public numero_1 As Integer
    Public numero_2 As Integer
End Structure

Public Class altavozarray
    Public imagen As New figura2d
    Public estado As Boolean
    Public gain As Double
    Public delay As Double
    Public mute As Integer      ' 1 silencia la caja, 0 la deja sonar
End Class

Public Class subbajo
    Public imagen As New figura2d
    Public estado As Boolean
    Public mute As Integer      ' 1 silencia el subbajo, 0 lo deja sonar
    Public polaridad As Integer ' 1 invierte la polaridad
    Public gain As Double
    Public delay As Double
    Public model As ModeloDeSub

    ''' <summary>
    ''' Gives imagen the outline of ModeloDeSub.generaImagenSimple for this size, and places it.
    ''' </summary>
    Public Sub setDimensiones(ByVal alto As Double, ByVal profundidad As Double)
        Dim forma As New ModeloDeSub
        forma.alto = alto
        forma.profundidad = profundidad
        forma.imagen = imagen
        forma.generaImagenSimple()
        imagen.actualizar_puntos()
    End Sub
End Class
