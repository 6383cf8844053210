''' <summary>
''' The panel of one audience line, gpa.audiencia(miNumero): on/off and its end points in metres.
''' The line is only drawn; it does not change the sound.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class Control_de_audiencia
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Index into gpa.audiencia, set by Controles.inicializar right after construction. Both
    ''' actualizar and cambio read it, so it must be 1 to 10 before either runs.
    ''' </summary>
    Public miNumero As Integer

    Friend WithEvents estado As System.Windows.Forms.CheckBox
    Friend WithEvents x1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents y1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents x2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents y2 As System.Windows.Forms.NumericUpDown

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.estado = New System.Windows.Forms.CheckBox()
        Me.x1 = New System.Windows.Forms.NumericUpDown()
        Me.y1 = New System.Windows.Forms.NumericUpDown()
        Me.x2 = New System.Windows.Forms.NumericUpDown()
        Me.y2 = New System.Windows.Forms.NumericUpDown()
        Me.SuspendLayout()
        Me.estado.Location = New System.Drawing.Point(3, 3)
        Me.estado.Size = New System.Drawing.Size(100, 24)
        Me.estado.Text = "Audience"
        Dim posicion As Integer = 110
        For Each caja As System.Windows.Forms.NumericUpDown In New System.Windows.Forms.NumericUpDown() {Me.x1, Me.y1, Me.x2, Me.y2}
            caja.DecimalPlaces = 2
            caja.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
            caja.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
            caja.Minimum = New Decimal(New Integer() {5000, 0, 0, -2147483648})
            caja.Location = New System.Drawing.Point(posicion, 3)
            caja.Size = New System.Drawing.Size(80, 20)
            posicion = posicion + 90
            Me.Controls.Add(caja)
        Next
        Me.Controls.Add(Me.estado)
        Me.Name = "Control_de_audiencia"
        Me.Size = New System.Drawing.Size(480, 30)
        Me.ResumeLayout(False)
    End Sub

    ''' <summary>
    ''' Copies the line into the controls, with the handlers held off as control_de_line_array.actualizar does.
    ''' </summary>
    Sub actualizar()
        ' The earlier flag is kept so that a caller already holding it True, such as gpa's Load,
        ' still has the handlers silent after this returns.
        Dim estado_de_controles_deshabilitado As Boolean = gpa.controles_deshabilitados
        gpa.controles_deshabilitados = True
        estado.Text = "Audience " & miNumero
        estado.Checked = gpa.audiencia(miNumero).estado
        x1.Value = gpa.audiencia(miNumero).x1
        y1.Value = gpa.audiencia(miNumero).y1
        x2.Value = gpa.audiencia(miNumero).x2
        y2.Value = gpa.audiencia(miNumero).y2
        gpa.controles_deshabilitados = estado_de_controles_deshabilitado
    End Sub

    ''' <summary>
    ''' One handler serves all five controls. Any change copies the whole panel into the line.
    ''' </summary>
    Private Sub cambio(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles estado.CheckedChanged, x1.ValueChanged, y1.ValueChanged, x2.ValueChanged, y2.ValueChanged
        If gpa.controles_deshabilitados Then Exit Sub
        gpa.audiencia(miNumero).estado = estado.Checked
        gpa.audiencia(miNumero).x1 = x1.Value
        gpa.audiencia(miNumero).y1 = y1.Value
        gpa.audiencia(miNumero).x2 = x2.Value
        gpa.audiencia(miNumero).y2 = y2.Value
        ' Only a repaint follows. nivel is not recomputed, since the line takes no part in the
        ' sums.
        gpa.decisionnueva()
    End Sub
End Class
