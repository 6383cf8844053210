' The tests share the program's default instances (gpa, bodega) and its registered models, so they run one at a time.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module Ventana
    ''' <summary>
    ''' The main window as the program reaches it, its default instance, loaded once by Show().
    ''' </summary>
    Function principal() As gpa
        Dim g As gpa = WindowsApplication1.My.MyProject.Forms.gpa
        If Not g.Visible Then g.Show()
        Return g
    End Function

    Function almacen() As bodega
        Return WindowsApplication1.My.MyProject.Forms.bodega
    End Function

    ''' <summary>
    ''' Runs prueba on a system of its own: a line array of the first model with the given box count,
    ''' the 16 subs and every mic off. The window's own system comes back afterwards.
    ''' </summary>
    Sub conSistema(ByVal cajas As Integer, ByVal prueba As Action(Of gpa))
        Dim g As gpa = principal()
        Dim arreglo As linearray = g.lineArray, bajos = g.subbajo.Clone(), mics = g.mic.Clone()
        Try
            g.lineArray = New linearray With {.model = Modelos.lineArrayModel(1), .modelSub = Modelos.subModel(1), .numero_de_speakers = cajas, .estado = True}
            g.lineArray.actualizar_puntos()
            For i As Integer = 1 To 16
                g.subbajo(i) = New subbajo With {.model = Modelos.subModel(1)}
            Next
            For i As Integer = 1 To 10
                g.mic(i) = New microfono
            Next
            prueba(g)
        Finally
            g.lineArray = arreglo
            g.subbajo = bajos
            g.mic = mics
            g.variacion_respuesta_frecuencia()
        End Try
    End Sub

    ''' <summary>
    ''' Puts mic 1 on at (x, y) and computes the levels; returns its level in band b.
    ''' </summary>
    Function nivelEn(ByVal g As gpa, ByVal x As Double, ByVal y As Double, ByVal b As Integer) As Double
        g.mic(1).estado = True
        g.mic(1).x = x
        g.mic(1).y = y
        g.variacion_respuesta_frecuencia()
        Return g.nivel(1, b)
    End Function
End Module
