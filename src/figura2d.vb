Public Class figura2d
    Public x As Double
    Public y As Double
    Public ubicacion As PointF
    Public vertice(20) As PointF
    Public p(20) As PointF
    Public punto() As Point
    Public numero_de_puntos As Integer
    Public par_de_puntos(20) As par_de_numeros
    Public numeroDePuntoAnclajeSuperior As Integer
    Public numeroDePuntoAnclajeInferior As Integer
    Public origen As PointF

    'La rotacion "propia" es la inclinacion de LA FIGURA como imagen pura
    'es decir la "orientacion" que tiene la figura en el mundo. Considerando el origen de 
    'coordenadas de la figura como el punto central de ella.
    'Inicimente la consideramos = 0 (la figura no tiene inclinacion propia)
    Public rotacion
    Public rotacion_propia As Double = 0

    'el angulo inicial de la figura:
    Public angulo As Double


    ''' <summary>
    ''' The loops include numero_de_puntos, so vertice and p need numero_de_puntos + 1 entries.
    ''' rotacion is in degrees.
    ''' </summary>
    Public Sub actualizar_puntos()
        Dim a As Integer
        x = ubicacion.x
        y = ubicacion.y
        'POR EJEMPLO : sean dos puntos de la figura los cuales los usamos para colgar los otros :
        'Rad,distancia1
        'Rad,distancia2
        'y consideramos que Rad "apunta hacia la caverna" cuando rotacion=0
        'entonces si esta apuntando al centro de la caverna podemos colgarla de ese punto y 
        'rotarla en sentido anti-horario con la rueda del mouse...
        'luego para cada punto de la figura:
        'punto=rotar(punto)  
        'IDEA: los puntos que juegan el papel del punto colgante y el centro de la caverna
        'son: para el arrow-polar:colgado=el mas lejano y origen=arrowpolarstartpoint
        'los objeto que juegan el rol del arrow son los whirlpool, boss y rotworm
        'los objetos que juegan el rol del punto colgante son: asporer  amm    manager  honey 
        'Al igual que pacman,boss,worm y rotworm
        'pero: y por ultimo solo se rotan : los bug y asporer (especificamente sus amigos o secuaces :amm-manager-honey)
        ' ahora veremos los problemas... en el tipo de objeto "rotate-polar" que incluye a bug,tumblebug,marice y ladybug
        'observamos que el angulo se, mido desde el centro de la caverna hasta el centro de la figura de dicho degeneradp
        'y no desde el punto colgante (el mas lejano) comon en el caso de asporer

        'rotar : desde el origen al punto se le aplica una cantidad de rotacion y el punto GIRA sobre
        'un circulo haciendo centro en el origen y pasando por el punto.
        For a = 0 To numero_de_puntos
            ' p is rebuilt from vertice on every call, so repeated calls do not pile up rotations.
            p(a).X = vertice(a).X
            p(a).y = vertice(a).y
        Next
        For a = 0 To numero_de_puntos
            p(a) = rotar(p(a), rotacion)
        Next
        For a = 0 To numero_de_puntos
            ' Moving comes after turning, so the figure turns in its own frame and not about
            ' ubicacion.
            p(a).x = p(a).x + ubicacion.x
            p(a).y = p(a).y + ubicacion.y
        Next

        ' The reference points get the same turn-then-move, always starting from their unchanged
        ' originals.
        pRadiante = rotar(pRadianteOriginal, rotacion)
        pRadiante.x = pRadiante.x + ubicacion.x
        pRadiante.y = pRadiante.y + ubicacion.y

        pLejano = rotar(pLejanoOriginal, rotacion)
        pLejano.x = pLejano.x + ubicacion.x
        pLejano.y = pLejano.y + ubicacion.y
    End Sub

    Public Function getPuntoColgado()
        Dim mayor As PointF
        Dim a As Integer
        ' Index 0 is skipped and mayor starts at (0,0), so each coordinate is the largest vertex
        ' value but never below zero. X and Y may come from different vertices.
        For a = 1 To numero_de_puntos
            If vertice(a).x > mayor.x Then
                mayor.x = vertice(a).x
            End If
            If vertice(a).y > mayor.y Then
                mayor.y = vertice(a).y
            End If
        Next
        getPuntoColgado = mayor
    End Function


    Function rotar(ByVal p As PointF, ByVal angulo_de_rotacion As Double)
        Dim distancia As Double
        Dim angulo_inicial As Double
        Dim angulo_de_rotacion_final As Double
        Dim coordenada As PointF
        ' The radius is measured from origen, while the angle below is read from the signs of p's
        ' own coordinates.
        distancia = distancia_2d(p, origen)

        If p = origen Then
            rotar = p : Exit Function
        ElseIf p.X > 0 And p.Y = 0 Then
            angulo_inicial = radian(0)
        ElseIf p.X < 0 And p.Y = 0 Then
            angulo_inicial = radian(180)
        ElseIf p.Y > 0 And p.X = 0 Then
            angulo_inicial = radian(90)
        ElseIf p.Y < 0 And p.X = 0 Then
            angulo_inicial = radian(270)
        ElseIf p.X > 0 And p.Y > 0 Then
            angulo_inicial = Math.Atan(Math.Abs(p.Y / p.X))
        ElseIf p.X < 0 And p.Y > 0 Then
            angulo_inicial = radian(180) - Math.Atan(Math.Abs(p.Y / p.X))
        ElseIf p.X < 0 And p.Y < 0 Then
            angulo_inicial = radian(180) + Math.Atan(Math.Abs(p.Y / p.X))
        ElseIf p.X > 0 And p.Y < 0 Then
            angulo_inicial = radian(360) - Math.Atan(Math.Abs(p.Y / p.X))
        End If

        ' Subtracting makes a positive rotacion turn clockwise in math axes. For example, p=(10,0)
        ' turned by 90 gets angle -90° and returns about (0,-10). The result is not shifted back
        ' by origen.
        angulo_de_rotacion_final = angulo_inicial - radian(angulo_de_rotacion)
        coordenada.x = distancia * Math.Cos(angulo_de_rotacion_final)
        coordenada.y = distancia * Math.Sin(angulo_de_rotacion_final)
        rotar = coordenada

    End Function

    Public Function radian(ByVal angulo As Double)
        ' For example, 180 gives π.
        radian = angulo * Math.PI / 180
    End Function

    Public Function distancia_2d(ByVal p1 As PointF, ByVal p2 As PointF)
        ' For example, (3,4) to (0,0) gives 5.
        distancia_2d = Math.Sqrt((p1.y - p2.y) ^ 2 + (p1.x - p2.x) ^ 2)
    End Function


    Public pRadianteOriginal As PointF
    Public pRadiante As PointF
    Public pLejanoOriginal As PointF
    Public pLejano As PointF

    'las lineas que forman la figura:
    Public linea() As lineas
    Public numero_de_lineas As Integer

End Class
