' Builds two shared, fixed-size tables of model objects, one of ModeloDeLineArray and one of
' ModeloDeSub, and looks entries up by name. Each registration routine increments its table's
' counter and fills the slot it now points at. It sets a name, maxSpl, a 31-row pattern grid that
' is usually read from an embedded text resource and mirrored to 73 columns, a respuesta table,
' size fields and a figura2d image. Line-array routines also fill an angulamiento list.
' _inicializar must run before either lookup, because the lookups scan only the counted slots and
' otherwise fall back to slot 1.
Option Explicit On
Imports System.IO

Public Class Modelos
    ''' <summary>
    ''' Declared with upper bound 10, so indices run 0..10. Slot 0 is never filled because the
    ''' counter is incremented before each store, which leaves room for 10 models; an eleventh
    ''' registration throws IndexOutOfRangeException.
    ''' </summary>
    Public Shared lineArrayModel(10) As ModeloDeLineArray
    ''' <summary>
    ''' Doubles as the index of the last filled slot: every line-array routine increments it first
    ''' and then writes lineArrayModel at that index, so it must never be changed apart from a
    ''' registration.
    ''' </summary>
    Public Shared numeroDeModelosLineArray As Integer = 0
    ''' <summary>
    ''' Same layout and 10-entry limit as lineArrayModel, driven by numeroDeModelosSub; slot 0 stays
    ''' empty.
    ''' </summary>
    Public Shared subModel(10) As ModeloDeSub
    Public Shared numeroDeModelosSub As Integer = 0

    ''' <summary>
    ''' Call order fixes the slots: BLACK 1, GEMA 2, LUMA 3, GIRO 4 in the line-array table, and
    ''' OLB1202 VER 1, OLB1202 HOR 2, OLB602 VER 3, OLB602 HOR 4, OPSB 5 in the sub table. Slot 1 is
    ''' what both lookups fall back to. The counters are not reset, so a second call appends
    ''' duplicates that lookups never reach (they stop at the first match), and a third call
    ''' overflows both 10-slot tables.
    ''' </summary>
    Public Shared Sub _inicializar()

        fusion_black()
        fusion_gema()
        fusion_luma()
        fusion_giro()
        ONEAL_OLB1202_vertical()
        ONEAL_OLB1202_horizontal()
        ONEAL_OLB602_vertical()
        ONEAL_OLB602_horizontal()
        ONEAL_OPSB()

    End Sub
    ''' <summary>
    ''' Declared without an As clause, so the result is Object and callers must cast or use late
    ''' binding. String.Equals is an ordinal, case-sensitive comparison, so "black" does not match
    ''' "BLACK", and a Nothing nombre throws NullReferenceException on the first comparison.
    ''' </summary>
    Public Shared Function getModeloLineArrayByName(ByVal nombre As String)
        Dim i As Integer

        ' Scans only slots 1..numeroDeModelosLineArray; with a count of 0 the loop body never
        ' runs.
        For i = 1 To numeroDeModelosLineArray
            If nombre.Equals(lineArrayModel(i).name) Then
                Return lineArrayModel(i)
            End If
        Next

        ' An unknown name silently yields slot 1, BLACK after _inicializar, instead of an error.
        ' Before any registration this slot is Nothing.
        Return lineArrayModel(1)
    End Function
    ''' <summary>
    ''' Same scan-then-fallback rule as getModeloLineArrayByName, over subModel and
    ''' numeroDeModelosSub; the fallback is slot 1, OLB1202 VER after _inicializar.
    ''' </summary>
    Public Shared Function getModeloSubByName(ByVal nombre As String)
        Dim i As Integer

        For i = 1 To numeroDeModelosSub
            If nombre.Equals(subModel(i).name) Then
                Return subModel(i)
            End If
        Next

        Return subModel(1)

    End Function
    ''' <summary>
    ''' Registers GEMA in the next free line-array slot (slot 2 when run from _inicializar) and
    ''' fills its pattern, respuesta, size fields, image and angle list.
    ''' </summary>
    Public Shared Sub fusion_gema()

        numeroDeModelosLineArray = numeroDeModelosLineArray + 1
        lineArrayModel(numeroDeModelosLineArray) = New ModeloDeLineArray
        With lineArrayModel(numeroDeModelosLineArray)
            .name = "GEMA"
            .maxSpl = 130


            ' The resource is read as text, one number per line; Val parses the leading numeric
            ' part with a period as decimal separator whatever the culture.
            Dim lector As New StringReader(My.Resources.gema_fusion)

            ' Row-major order: 37 consecutive lines per vertical index, 31 × 37 = 1147 lines in
            ' total, filling columns 0..36 only.
            For i = 1 To 31 'verticales
                For j = 0 To 36 ' horizontales
                    .patron(i, j) = Val(lector.ReadLine)

                Next
            Next

            lector.Close()

            ' Mirrors the half pattern about column 36: column 36 + j receives column 36 − j, so j
            ' = 1 copies 35 into 37 and j = 36 copies 0 into 72. Writes land in 36..72 and reads
            ' come from 0..36, so the only overlap is column 36 copying itself, and the loop order
            ' does not matter.
            For i = 1 To 31
                For j = 0 To 36
                    .patron(i, j + 36) = .patron(i, 36 - j)
                Next
            Next

            ' Only indices 1 and 23..30 are assigned here; the other respuesta entries keep
            ' whatever the new ModeloDeLineArray holds.
            .respuesta(1) = -20
            .respuesta(23) = -1
            .respuesta(24) = -1.8
            .respuesta(25) = -2.6
            .respuesta(26) = -3.7
            .respuesta(27) = -5.3
            .respuesta(28) = -5.8
            .respuesta(29) = -10
            .respuesta(30) = -11

            .alto = 0.26
            .profundidad = 0.27
            .trasero = 0.2

            ' The figura2d must exist before generaImagenSimple runs on the model.
            .imagen = New figura2d
            .generaImagenSimple()

            ' The count covers entries 1..8, which go 0, 1, 2, 3, 4, 5, 7.5, 10.
            .numero_de_angulamientos = 8

            .angulamiento(1) = 0
            .angulamiento(2) = 1
            .angulamiento(3) = 2
            .angulamiento(4) = 3
            .angulamiento(5) = 4
            .angulamiento(6) = 5
            .angulamiento(7) = 7.5
            .angulamiento(8) = 10

            ' Entries 9..31 are also filled, with a separate ramp from 4 to 15 in steps of 0.5
            ' that does not continue entries 1..8 (entry 8 is 10, entry 9 is 4).
            .angulamiento(9) = 4
            .angulamiento(10) = 4.5
            .angulamiento(11) = 5
            .angulamiento(12) = 5.5
            .angulamiento(13) = 6
            .angulamiento(14) = 6.5
            .angulamiento(15) = 7
            .angulamiento(16) = 7.5
            .angulamiento(17) = 8
            .angulamiento(18) = 8.5
            .angulamiento(19) = 9
            .angulamiento(20) = 9.5
            .angulamiento(21) = 10
            .angulamiento(22) = 10.5
            .angulamiento(23) = 11
            .angulamiento(24) = 11.5
            .angulamiento(25) = 12
            .angulamiento(26) = 12.5
            .angulamiento(27) = 13
            .angulamiento(28) = 13.5
            .angulamiento(29) = 14
            .angulamiento(30) = 14.5
            .angulamiento(31) = 15

        End With

    End Sub
    ''' <summary>
    ''' Registers BLACK; run first by _inicializar, it lands in slot 1 and so becomes the line-array
    ''' lookup fallback. Same resource layout and mirroring as GEMA, with its own values and image
    ''' anchor points.
    ''' </summary>
    Public Shared Sub fusion_black()

        numeroDeModelosLineArray = numeroDeModelosLineArray + 1
        lineArrayModel(numeroDeModelosLineArray) = New ModeloDeLineArray
        With lineArrayModel(numeroDeModelosLineArray)
            .name = "BLACK"
            .maxSpl = 141


            Dim lector As New StringReader(My.Resources.black_fusion)

            For i = 1 To 31 'verticales
                For j = 0 To 36 ' horizontales
                    .patron(i, j) = Val(lector.ReadLine)

                Next
            Next

            lector.Close()

            For i = 1 To 31
                For j = 0 To 36
                    .patron(i, j + 36) = .patron(i, 36 - j)
                Next
            Next

            .respuesta(1) = -20
            .respuesta(23) = -1.6
            .respuesta(24) = -2.8
            .respuesta(25) = -4.3
            .respuesta(26) = -6
            .respuesta(27) = -5.9
            .respuesta(28) = -8.2
            .respuesta(29) = -9.4
            .respuesta(30) = -11

            .alto = 0.45
            .profundidad = 0.52
            .trasero = 0.45

            .imagen = New figura2d
            .generaImagenSimple()
            ' Set after generaImagenSimple, so whatever that call leaves in these two image fields
            ' is replaced with 2 and 3.
            .imagen.numeroDePuntoAnclajeSuperior = 2
            .imagen.numeroDePuntoAnclajeInferior = 3
            ' The count covers entries 1..9, from 0 to 5 in mostly half steps; entries 10..31 then
            ' form a 4.5..15 ramp in steps of 0.5.
            .numero_de_angulamientos = 9

            .angulamiento(1) = 0
            .angulamiento(2) = 0.5
            .angulamiento(3) = 1
            .angulamiento(4) = 1.5
            .angulamiento(5) = 2
            .angulamiento(6) = 2.5
            .angulamiento(7) = 3
            .angulamiento(8) = 4
            .angulamiento(9) = 5

            .angulamiento(10) = 4.5
            .angulamiento(11) = 5
            .angulamiento(12) = 5.5
            .angulamiento(13) = 6
            .angulamiento(14) = 6.5
            .angulamiento(15) = 7
            .angulamiento(16) = 7.5
            .angulamiento(17) = 8
            .angulamiento(18) = 8.5
            .angulamiento(19) = 9
            .angulamiento(20) = 9.5
            .angulamiento(21) = 10
            .angulamiento(22) = 10.5
            .angulamiento(23) = 11
            .angulamiento(24) = 11.5
            .angulamiento(25) = 12
            .angulamiento(26) = 12.5
            .angulamiento(27) = 13
            .angulamiento(28) = 13.5
            .angulamiento(29) = 14
            .angulamiento(30) = 14.5
            .angulamiento(31) = 15

        End With
    End Sub
    ''' <summary>
    ''' Registers GIRO with the same layout as BLACK: a 1147-line row-major resource mirrored to 73
    ''' columns, anchor points 2 and 3, and nine counted angles.
    ''' </summary>
    Public Shared Sub fusion_giro()

        numeroDeModelosLineArray = numeroDeModelosLineArray + 1
        lineArrayModel(numeroDeModelosLineArray) = New ModeloDeLineArray
        With lineArrayModel(numeroDeModelosLineArray)
            .name = "GIRO"
            .maxSpl = 137


            Dim lector As New StringReader(My.Resources.giro4maquillado)

            For i = 1 To 31 'verticales
                For j = 0 To 36 ' horizontales
                    .patron(i, j) = Val(lector.ReadLine)

                Next
            Next

            lector.Close()

            For i = 1 To 31
                For j = 0 To 36
                    .patron(i, j + 36) = .patron(i, 36 - j)
                Next
            Next

            .respuesta(1) = -20
            .respuesta(23) = -1
            .respuesta(24) = -2.4
            .respuesta(25) = -2.9
            .respuesta(26) = -4
            .respuesta(27) = -5.5
            .respuesta(28) = -8.6
            .respuesta(29) = -10.6
            .respuesta(30) = -12.8


            .alto = 0.33
            .profundidad = 0.52
            .trasero = 0.33

            .imagen = New figura2d
            .generaImagenSimple()
            ' Assigned after generaImagenSimple for the same reason as in fusion_black.
            .imagen.numeroDePuntoAnclajeSuperior = 2
            .imagen.numeroDePuntoAnclajeInferior = 3
            .numero_de_angulamientos = 9

            .angulamiento(1) = 0
            .angulamiento(2) = 0.5
            .angulamiento(3) = 1
            .angulamiento(4) = 1.5
            .angulamiento(5) = 2
            .angulamiento(6) = 2.5
            .angulamiento(7) = 3
            .angulamiento(8) = 4
            .angulamiento(9) = 5

            .angulamiento(10) = 4.5
            .angulamiento(11) = 5
            .angulamiento(12) = 5.5
            .angulamiento(13) = 6
            .angulamiento(14) = 6.5
            .angulamiento(15) = 7
            .angulamiento(16) = 7.5
            .angulamiento(17) = 8
            .angulamiento(18) = 8.5
            .angulamiento(19) = 9
            .angulamiento(20) = 9.5
            .angulamiento(21) = 10
            .angulamiento(22) = 10.5
            .angulamiento(23) = 11
            .angulamiento(24) = 11.5
            .angulamiento(25) = 12
            .angulamiento(26) = 12.5
            .angulamiento(27) = 13
            .angulamiento(28) = 13.5
            .angulamiento(29) = 14
            .angulamiento(30) = 14.5
            .angulamiento(31) = 15

        End With
    End Sub
    ''' <summary>
    ''' Registers LUMA with the same layout as GEMA: eight counted angles and no anchor-point
    ''' override.
    ''' </summary>
    Public Shared Sub fusion_luma()

        numeroDeModelosLineArray = numeroDeModelosLineArray + 1
        lineArrayModel(numeroDeModelosLineArray) = New ModeloDeLineArray
        With lineArrayModel(numeroDeModelosLineArray)
            .name = "LUMA"
            .maxSpl = 133


            Dim lector As New StringReader(My.Resources.luma_fusion)

            For i = 1 To 31 'verticales
                For j = 0 To 36 ' horizontales
                    .patron(i, j) = Val(lector.ReadLine)

                Next
            Next

            lector.Close()

            For i = 1 To 31
                For j = 0 To 36
                    .patron(i, j + 36) = .patron(i, 36 - j)
                Next
            Next

            .respuesta(1) = -20
            .respuesta(23) = -1
            .respuesta(24) = -1.5
            .respuesta(25) = -3
            .respuesta(26) = -3.8
            .respuesta(27) = -4.5
            .respuesta(28) = -5.8
            .respuesta(29) = -7
            .respuesta(30) = -10

            .alto = 0.25
            .profundidad = 0.36
            .trasero = 0.18

            .imagen = New figura2d
            .generaImagenSimple()

            .numero_de_angulamientos = 8

            .angulamiento(1) = 0
            .angulamiento(2) = 1
            .angulamiento(3) = 2
            .angulamiento(4) = 3
            .angulamiento(5) = 4
            .angulamiento(6) = 5
            .angulamiento(7) = 7.5
            .angulamiento(8) = 10

            .angulamiento(9) = 4
            .angulamiento(10) = 4.5
            .angulamiento(11) = 5
            .angulamiento(12) = 5.5
            .angulamiento(13) = 6
            .angulamiento(14) = 6.5
            .angulamiento(15) = 7
            .angulamiento(16) = 7.5
            .angulamiento(17) = 8
            .angulamiento(18) = 8.5
            .angulamiento(19) = 9
            .angulamiento(20) = 9.5
            .angulamiento(21) = 10
            .angulamiento(22) = 10.5
            .angulamiento(23) = 11
            .angulamiento(24) = 11.5
            .angulamiento(25) = 12
            .angulamiento(26) = 12.5
            .angulamiento(27) = 13
            .angulamiento(28) = 13.5
            .angulamiento(29) = 14
            .angulamiento(30) = 14.5
            .angulamiento(31) = 15

        End With
    End Sub
    ''' <summary>
    ''' Registers "cayampx"; unlike the other line-array routines, the resource supplies maxSpl,
    ''' respuesta and the full 73-column pattern, and nothing is mirrored. _inicializar does not
    ''' call it.
    ''' </summary>
    Public Shared Sub cayamperus()

        numeroDeModelosLineArray = numeroDeModelosLineArray + 1
        lineArrayModel(numeroDeModelosLineArray) = New ModeloDeLineArray
        With lineArrayModel(numeroDeModelosLineArray)
            .name = "cayampx"
            .maxSpl = 128


            Dim lector As New StringReader(My.Resources.BRAZILfzVer)

            ' Overwrites the 128 assigned above with the resource's first line.
            .maxSpl = Val(lector.ReadLine)

            ' The next 31 lines fill respuesta(1..31) in order.
            For i = 1 To 31
                .respuesta(i) = Val(lector.ReadLine)
            Next

            ' Reads all columns 0..72 directly, so the resource must hold 1 + 31 + 31 × 73 = 2295
            ' lines in this order.
            For i = 1 To 31 'verticales
                For j = 0 To 72 ' horizontales
                    .patron(i, j) = Val(lector.ReadLine)

                Next
            Next

            lector.Close()

            .alto = 0.26
            .profundidad = 0.25
            .trasero = 0.2

            .imagen = New figura2d
            .generaImagenSimple()

            .numero_de_angulamientos = 7

            .angulamiento(1) = 0
            .angulamiento(2) = 2
            .angulamiento(3) = 4
            .angulamiento(4) = 6
            .angulamiento(5) = 8
            .angulamiento(6) = 10
            .angulamiento(7) = 12

            .angulamiento(8) = 3.5
            .angulamiento(9) = 4
            .angulamiento(10) = 4.5
            .angulamiento(11) = 5
            .angulamiento(12) = 5.5
            .angulamiento(13) = 6
            .angulamiento(14) = 6.5
            .angulamiento(15) = 7
            .angulamiento(16) = 7.5
            .angulamiento(17) = 8
            .angulamiento(18) = 8.5
            .angulamiento(19) = 9
            .angulamiento(20) = 9.5
            .angulamiento(21) = 10
            .angulamiento(22) = 10.5
            .angulamiento(23) = 11
            .angulamiento(24) = 11.5
            .angulamiento(25) = 12
            .angulamiento(26) = 12.5
            .angulamiento(27) = 13
            .angulamiento(28) = 13.5
            .angulamiento(29) = 14
            .angulamiento(30) = 14.5
            .angulamiento(31) = 15

        End With
    End Sub
    ''' <summary>
    ''' Registers "CLA 228" from a 1147-line row-major resource mirrored like GEMA; _inicializar
    ''' does not call it.
    ''' </summary>
    Public Shared Sub cla228()

        numeroDeModelosLineArray = numeroDeModelosLineArray + 1
        lineArrayModel(numeroDeModelosLineArray) = New ModeloDeLineArray
        With lineArrayModel(numeroDeModelosLineArray)
            .name = "CLA 228"
            .maxSpl = 128


            Dim lector As New StringReader(My.Resources.modeloAntiguoPssoLine)

            For i = 1 To 31 'verticales
                For j = 0 To 36 ' horizontales
                    .patron(i, j) = Val(lector.ReadLine)

                Next
            Next

            lector.Close()

            For i = 1 To 31
                For j = 0 To 36
                    .patron(i, j + 36) = .patron(i, 36 - j)
                Next
            Next

            .alto = 0.26
            .profundidad = 0.25
            .trasero = 0.2

            .imagen = New figura2d
            .generaImagenSimple()

            .numero_de_angulamientos = 7

            .angulamiento(1) = 0
            .angulamiento(2) = 2
            .angulamiento(3) = 4
            .angulamiento(4) = 6
            .angulamiento(5) = 8
            .angulamiento(6) = 10
            .angulamiento(7) = 12

            .angulamiento(8) = 3.5
            .angulamiento(9) = 4
            .angulamiento(10) = 4.5
            .angulamiento(11) = 5
            .angulamiento(12) = 5.5
            .angulamiento(13) = 6
            .angulamiento(14) = 6.5
            .angulamiento(15) = 7
            .angulamiento(16) = 7.5
            .angulamiento(17) = 8
            .angulamiento(18) = 8.5
            .angulamiento(19) = 9
            .angulamiento(20) = 9.5
            .angulamiento(21) = 10
            .angulamiento(22) = 10.5
            .angulamiento(23) = 11
            .angulamiento(24) = 11.5
            .angulamiento(25) = 12
            .angulamiento(26) = 12.5
            .angulamiento(27) = 13
            .angulamiento(28) = 13.5
            .angulamiento(29) = 14
            .angulamiento(30) = 14.5
            .angulamiento(31) = 15

            ' Runs after everything else and sets all 31 respuesta entries to 0.
            For i = 1 To 31 'verticales

                .respuesta(i) = 0

            Next
        End With
    End Sub
    ''' <summary>
    ''' Registers "CLA228 MKII"; _inicializar does not call it. It derives respuesta from the
    ''' pattern and rescales each pattern row so its peak is 0.
    ''' </summary>
    Public Shared Sub CLA228MK2()

        numeroDeModelosLineArray = numeroDeModelosLineArray + 1
        lineArrayModel(numeroDeModelosLineArray) = New ModeloDeLineArray
        With lineArrayModel(numeroDeModelosLineArray)
            .name = "CLA228 MKII"
            .maxSpl = 128


            Dim lector As New StringReader(My.Resources._208mk)

            ' Column-major order, the reverse of the other routines: 31 consecutive lines per
            ' horizontal index, still 1147 lines.
            For j = 0 To 36 ' horizontales
                For i = 1 To 31 'verticales
                    .patron(i, j) = Val(lector.ReadLine)

                Next
            Next

            lector.Close()
            '--------------calculando el angulamiento vertical medio:
            Dim fase(31) As Double

            ' fase is dimensioned 0..31 and only 1..31 is used; it takes column 0 of each row.
            For i = 1 To 31
                fase(i) = .patron(i, 0)
            Next
            Dim maxFase As Double
            ' Starting at −1000 means the search returns −1000 if every value is at or below
            ' −1000.
            maxFase = -1000
            For i = 1 To 31
                If maxFase < fase(i) Then
                    maxFase = fase(i)
                End If
            Next
            ' Shifts so the largest value becomes 0: column-0 values −3, 2, 5 give a max of 5 and
            ' become −8, −3, 0.
            For i = 1 To 31
                fase(i) = fase(i) - maxFase
            Next
            ' respuesta is copied from column 0 before the per-row rescaling below, so that
            ' rescaling does not affect it.
            For i = 1 To 31
                .respuesta(i) = fase(i)
            Next

            ' Same mirroring as in fusion_gema, done before the row peaks are found.
            For i = 1 To 31
                For j = 0 To 36
                    .patron(i, j + 36) = .patron(i, 36 - j)
                Next
            Next

            ' Because the mirrored columns repeat columns 0..36, each row's maximum over 0..72
            ' equals its maximum over 0..36.
            For i = 1 To 31
                Dim maxHorizontal As Double
                ' Reassigned at the top of every row, so one row's peak never carries into the
                ' next.
                maxHorizontal = -1000

                For j = 0 To 72 ' horizontales
                    If .patron(i, j) > maxHorizontal Then
                        maxHorizontal = .patron(i, j)
                    End If
                Next

                ' Example: a row peaking at 3 has 3 subtracted from every column, so its peak
                ' becomes 0 and a 1 becomes −2.
                For j = 0 To 72
                    .patron(i, j) = .patron(i, j) - maxHorizontal
                Next

            Next

            .alto = 0.312
            .profundidad = 0.3
            .trasero = 0.24

            .imagen = New figura2d
            .generaImagenSimple()

            .numero_de_angulamientos = 7

            .angulamiento(1) = 0
            .angulamiento(2) = 2
            .angulamiento(3) = 4
            .angulamiento(4) = 6
            .angulamiento(5) = 8
            .angulamiento(6) = 10
            .angulamiento(7) = 12

            .angulamiento(8) = 3.5
            .angulamiento(9) = 4
            .angulamiento(10) = 4.5
            .angulamiento(11) = 5
            .angulamiento(12) = 5.5
            .angulamiento(13) = 6
            .angulamiento(14) = 6.5
            .angulamiento(15) = 7
            .angulamiento(16) = 7.5
            .angulamiento(17) = 8
            .angulamiento(18) = 8.5
            .angulamiento(19) = 9
            .angulamiento(20) = 9.5
            .angulamiento(21) = 10
            .angulamiento(22) = 10.5
            .angulamiento(23) = 11
            .angulamiento(24) = 11.5
            .angulamiento(25) = 12
            .angulamiento(26) = 12.5
            .angulamiento(27) = 13
            .angulamiento(28) = 13.5
            .angulamiento(29) = 14
            .angulamiento(30) = 14.5
            .angulamiento(31) = 15
        End With
    End Sub

    ''' <summary>
    ''' Registers "OLB1202 VER" as sub slot 1 when run from _inicializar, which makes it the sub
    ''' lookup fallback. The resource is read row-major like GEMA, then mirrored, and no trasero or
    ''' angle data is set.
    ''' </summary>
    Public Shared Sub ONEAL_OLB1202_vertical()
        numeroDeModelosSub = numeroDeModelosSub + 1
        subModel(numeroDeModelosSub) = New ModeloDeSub
        With subModel(numeroDeModelosSub)

            .name = "OLB1202 VER"
            Dim lector As New StringReader(My.Resources.ONEALolb1202_ver)
            .maxSpl = 119
            For i = 1 To 31 'verticales
                For j = 0 To 36 ' horizontales
                    .patron(i, j) = Val(lector.ReadLine)

                Next
            Next
            lector.Close()

            For i = 1 To 31
                For j = 0 To 36
                    .patron(i, j + 36) = .patron(i, 36 - j)
                Next
            Next
            ' Only respuesta(1) is assigned; the remaining entries keep whatever the new
            ' ModeloDeSub holds.
            .respuesta(1) = -40
            .alto = 0.93
            .profundidad = 0.1

            .imagen = New figura2d
            .generaImagenSimple()

        End With
    End Sub
    ''' <summary>
    ''' Registers OPSB, run last by _inicializar and so placed in sub slot 5. Same read and mirror
    ''' as the OLB routines, with respuesta(1) set to −60 instead of −40.
    ''' </summary>
    Public Shared Sub ONEAL_OPSB()
        numeroDeModelosSub = numeroDeModelosSub + 1
        subModel(numeroDeModelosSub) = New ModeloDeSub
        With subModel(numeroDeModelosSub)

            .name = "OPSB"
            Dim lector As New StringReader(My.Resources.ONEALopsb_horizontal)
            .maxSpl = 120
            For i = 1 To 31 'verticales
                For j = 0 To 36 ' horizontales
                    .patron(i, j) = Val(lector.ReadLine)

                Next
            Next
            lector.Close()

            For i = 1 To 31
                For j = 0 To 36
                    .patron(i, j + 36) = .patron(i, 36 - j)
                Next
            Next
            .respuesta(1) = -60
            .alto = 0.5
            .profundidad = 0.5

            .imagen = New figura2d
            .generaImagenSimple()

        End With
    End Sub
    ''' <summary>
    ''' Registers "Sub Flat" with no resource: it has no pattern data, only a falling respuesta.
    ''' _inicializar does not call it.
    ''' </summary>
    Public Shared Sub true_omni()
        numeroDeModelosSub = numeroDeModelosSub + 1
        subModel(numeroDeModelosSub) = New ModeloDeSub
        With subModel(numeroDeModelosSub)

            .name = "Sub Flat"
            .maxSpl = 130
            ' Entries 10..31 fall 6 per index from 0: i = 10 gives 0, i = 11 gives −6, i = 31
            ' gives −126. Entries 1..9 are not assigned.
            For i = 10 To 31
                .respuesta(i) = (10 - i) * 6
            Next
            .alto = 0.5
            .profundidad = 0.5

            .imagen = New figura2d
            .generaImagenSimple()

        End With
    End Sub
    ''' <summary>
    ''' Registers "OLB1202 HOR" (sub slot 2 from _inicializar) with the same read, mirror and
    ''' respuesta(1) of −40 as the vertical variant, but a height of 0.1.
    ''' </summary>
    Public Shared Sub ONEAL_OLB1202_horizontal()
        numeroDeModelosSub = numeroDeModelosSub + 1
        subModel(numeroDeModelosSub) = New ModeloDeSub
        With subModel(numeroDeModelosSub)

            .name = "OLB1202 HOR"
            Dim lector As New StringReader(My.Resources.ONEALolb1202_hor)
            .maxSpl = 119
            For i = 1 To 31 'verticales
                For j = 0 To 36 ' horizontales
                    .patron(i, j) = Val(lector.ReadLine)

                Next
            Next
            lector.Close()

            For i = 1 To 31
                For j = 0 To 36
                    .patron(i, j + 36) = .patron(i, 36 - j)
                Next
            Next
            .respuesta(1) = -40
            .alto = 0.1
            .profundidad = 0.1

            .imagen = New figura2d
            .generaImagenSimple()

        End With
    End Sub
    ''' <summary>
    ''' Registers "OLB602 HOR" (sub slot 4 from _inicializar) with the same processing as the other
    ''' OLB routines and a maxSpl of 117.
    ''' </summary>
    Public Shared Sub ONEAL_OLB602_horizontal()
        numeroDeModelosSub = numeroDeModelosSub + 1
        subModel(numeroDeModelosSub) = New ModeloDeSub
        With subModel(numeroDeModelosSub)

            .name = "OLB602 HOR"
            Dim lector As New StringReader(My.Resources.ONEALolb602_hor)
            .maxSpl = 117
            For i = 1 To 31 'verticales
                For j = 0 To 36 ' horizontales
                    .patron(i, j) = Val(lector.ReadLine)

                Next
            Next
            lector.Close()

            For i = 1 To 31
                For j = 0 To 36
                    .patron(i, j + 36) = .patron(i, 36 - j)
                Next
            Next
            .respuesta(1) = -40
            .alto = 0.1
            .profundidad = 0.1

            .imagen = New figura2d
            .generaImagenSimple()

        End With
    End Sub
    ''' <summary>
    ''' Registers "OLB602 VER" (sub slot 3 from _inicializar) with the same processing as
    ''' ONEAL_OLB602_horizontal but a height of 0.56.
    ''' </summary>
    Public Shared Sub ONEAL_OLB602_vertical()
        numeroDeModelosSub = numeroDeModelosSub + 1
        subModel(numeroDeModelosSub) = New ModeloDeSub
        With subModel(numeroDeModelosSub)

            .name = "OLB602 VER"
            Dim lector As New StringReader(My.Resources.ONEALolb602_ver)
            .maxSpl = 117
            For i = 1 To 31 'verticales
                For j = 0 To 36 ' horizontales
                    .patron(i, j) = Val(lector.ReadLine)

                Next
            Next
            lector.Close()

            For i = 1 To 31
                For j = 0 To 36
                    .patron(i, j + 36) = .patron(i, 36 - j)
                Next
            Next
            .respuesta(1) = -40
            .alto = 0.56
            .profundidad = 0.1

            .imagen = New figura2d
            .generaImagenSimple()

        End With
    End Sub
    '-----------------------------------------------------------
    '     respuestas en frecuencia:
    '-----------------------------------------------------------
    Public Shared Sub cla115()
        ' Registers CLA115 with only a hard-coded 31-entry respuesta and no pattern; _inicializar
        ' does not call it.
        numeroDeModelosSub = numeroDeModelosSub + 1
        subModel(numeroDeModelosSub) = New ModeloDeSub
        With subModel(numeroDeModelosSub)

            .name = "CLA115"
            .alto = 0.38
            .profundidad = 0.5
            .maxSpl = 130

            .imagen = New figura2d
            .generaImagenSimple()

            ' These values are stored as given with no rescaling, so the table peaks at −0.89
            ' (index 6) rather than 0.
            .respuesta(1) = -21.54
            .respuesta(2) = -22.13
            .respuesta(3) = -27.61
            .respuesta(4) = -17.43
            .respuesta(5) = -3.95
            .respuesta(6) = -0.89
            .respuesta(7) = -3.44
            .respuesta(8) = -1.52
            .respuesta(9) = -4.4
            .respuesta(10) = -2.21
            .respuesta(11) = -9.11
            .respuesta(12) = -13.5
            .respuesta(13) = -16.38
            .respuesta(14) = -22.21
            .respuesta(15) = -24.79
            .respuesta(16) = -31.83
            .respuesta(17) = -41.36
            .respuesta(18) = -44.01
            .respuesta(19) = -47.69
            .respuesta(20) = -50.71
            .respuesta(21) = -52.52
            .respuesta(22) = -53.31
            .respuesta(23) = -54.58
            .respuesta(24) = -57.16
            .respuesta(25) = -60.3
            .respuesta(26) = -57.98
            .respuesta(27) = -56.36
            .respuesta(28) = -63.74
            .respuesta(29) = -64.03
            .respuesta(30) = -64.14
            .respuesta(31) = -65.27

        End With
    End Sub
    ''' <summary>
    ''' Registers CLA212 from raw respuesta values and then shifts them so the peak is 0;
    ''' _inicializar does not call it.
    ''' </summary>
    Public Shared Sub cla212()
        numeroDeModelosSub = numeroDeModelosSub + 1
        subModel(numeroDeModelosSub) = New ModeloDeSub
        With subModel(numeroDeModelosSub)

            .name = "CLA212"
            .alto = 0.3
            .profundidad = 0.5
            .maxSpl = 130

            .imagen = New figura2d
            .generaImagenSimple()

            .respuesta(1) = 78.235
            .respuesta(2) = 76.52631
            .respuesta(3) = 82.22749
            .respuesta(4) = 93.94032
            .respuesta(5) = 98.95658
            .respuesta(6) = 99.84787
            .respuesta(7) = 99.2382
            .respuesta(8) = 95.9612
            .respuesta(9) = 91.62821
            .respuesta(10) = 85.28833
            .respuesta(11) = 79.096
            .respuesta(12) = 71.81107
            .respuesta(13) = 65.48835
            .respuesta(14) = 64.03379
            .respuesta(15) = 60.55387
            .respuesta(16) = 60.8025
            .respuesta(17) = 61.82903
            .respuesta(18) = 61.94765
            .respuesta(19) = 62.62292
            .respuesta(20) = 58.8563
            .respuesta(21) = 56.95556
            .respuesta(22) = 54.87437
            .respuesta(23) = 50.39861
            .respuesta(24) = 46.65605
            .respuesta(25) = 43.83783
            .respuesta(26) = 42.5792
            .respuesta(27) = 41.81436
            .respuesta(28) = 41.97728
            .respuesta(29) = 42.5629
            .respuesta(30) = 43.62951
            .respuesta(31) = 46.85514


            ' The max here is 99.84787 at index 6, so index 6 becomes 0 and index 1 becomes 78.235
            ' − 99.84787 = −21.61287.
            Dim MaxaTemporal As Double
            MaxaTemporal = -1000
            For i = 1 To 31
                If MaxaTemporal < .respuesta(i) Then
                    MaxaTemporal = .respuesta(i)
                End If
            Next
            For i = 1 To 31
                .respuesta(i) = .respuesta(i) - MaxaTemporal
            Next


        End With
    End Sub
    ''' <summary>
    ''' Registers CLA218 with the same raw-then-shift handling as cla212; _inicializar does not call
    ''' it.
    ''' </summary>
    Public Shared Sub cla218()
        numeroDeModelosSub = numeroDeModelosSub + 1
        subModel(numeroDeModelosSub) = New ModeloDeSub
        With subModel(numeroDeModelosSub)

            .name = "CLA218"
            .alto = 0.45
            .profundidad = 0.7
            .maxSpl = 130

            .imagen = New figura2d
            .generaImagenSimple()

            .respuesta(1) = 69.965
            .respuesta(2) = 68.92158
            .respuesta(3) = 72.515
            .respuesta(4) = 82.90097
            .respuesta(5) = 79.88474
            .respuesta(6) = 85.54787
            .respuesta(7) = 87.32623
            .respuesta(8) = 92.4168
            .respuesta(9) = 96.23895
            .respuesta(10) = 98.195
            .respuesta(11) = 97.53
            .respuesta(12) = 95.52261
            .respuesta(13) = 90.17764
            .respuesta(14) = 90.3103
            .respuesta(15) = 79.50782
            .respuesta(16) = 73.24545
            .respuesta(17) = 67.62563
            .respuesta(18) = 62.14263
            .respuesta(19) = 63.36561
            .respuesta(20) = 58.21593
            .respuesta(21) = 56.15105
            .respuesta(22) = 52.98373
            .respuesta(23) = 49.53583
            .respuesta(24) = 46.01408
            .respuesta(25) = 43.82
            .respuesta(26) = 42.78161
            .respuesta(27) = 42.49077
            .respuesta(28) = 42.13456
            .respuesta(29) = 42.7971
            .respuesta(30) = 43.65366
            .respuesta(31) = 47.36828

            ' The max here is 98.195 at index 10, so index 10 becomes 0 and index 1 becomes 69.965
            ' − 98.195 = −28.23.
            Dim MaxaTemporal As Double
            MaxaTemporal = -1000
            For i = 1 To 31
                If MaxaTemporal < .respuesta(i) Then
                    MaxaTemporal = .respuesta(i)
                End If
            Next
            For i = 1 To 31
                .respuesta(i) = .respuesta(i) - MaxaTemporal
            Next


        End With
    End Sub
    ''' <summary>
    ''' Registers CLA118 with 15 measured respuesta values and extends the rest by a straight line;
    ''' _inicializar does not call it.
    ''' </summary>
    Public Shared Sub cla118()
        numeroDeModelosSub = numeroDeModelosSub + 1
        subModel(numeroDeModelosSub) = New ModeloDeSub
        With subModel(numeroDeModelosSub)

            .name = "CLA118"
            .alto = 0.45
            .profundidad = 0.6
            .maxSpl = 132

            .imagen = New figura2d
            .generaImagenSimple()

            .respuesta(1) = -28.22
            .respuesta(2) = -24.46
            .respuesta(3) = -16
            .respuesta(4) = -8.12
            .respuesta(5) = -2.07
            .respuesta(6) = -0.3
            .respuesta(7) = -5.51
            .respuesta(8) = -8.77
            .respuesta(9) = -16.01
            .respuesta(10) = -18.87
            .respuesta(11) = -13.84
            .respuesta(12) = -16.63
            .respuesta(13) = -12.36
            .respuesta(14) = -18.46
            .respuesta(15) = -26.25
            ' Each step writes index 15 + i and only reads index 15, which stays −26.25, so the
            ' extension falls 5 per index: index 16 is −31.25 and index 31 is −106.25.
            For i = 1 To 16
                .respuesta(i + 15) = .respuesta(15) - i * 5
            Next


        End With
    End Sub


End Class
