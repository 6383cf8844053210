<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class gpa
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.vista = New System.Windows.Forms.PictureBox()
        Me.grafica = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.cajafrecuencia = New System.Windows.Forms.NumericUpDown()
        Me.botonEditor = New System.Windows.Forms.Button()
        Me.pestanas = New System.Windows.Forms.TabControl()
        Me.paginaLineArray = New System.Windows.Forms.TabPage()
        Me.paginaBajos = New System.Windows.Forms.TabPage()
        Me.paginaMics = New System.Windows.Forms.TabPage()
        Me.paginaAudiencia = New System.Windows.Forms.TabPage()
        CType(Me.vista, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grafica, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cajafrecuencia, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pestanas.SuspendLayout()
        Me.SuspendLayout()
        '
        'vista
        '
        Me.vista.BackColor = System.Drawing.Color.White
        Me.vista.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.vista.Location = New System.Drawing.Point(8, 8)
        Me.vista.Name = "vista"
        Me.vista.Size = New System.Drawing.Size(860, 440)
        '
        'grafica
        '
        Me.grafica.BackColor = System.Drawing.Color.White
        Me.grafica.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.grafica.Location = New System.Drawing.Point(876, 8)
        Me.grafica.Name = "grafica"
        Me.grafica.Size = New System.Drawing.Size(400, 440)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(8, 460)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "Frequency (Hz):"
        '
        'cajafrecuencia
        '
        Me.cajafrecuencia.Location = New System.Drawing.Point(100, 456)
        Me.cajafrecuencia.Maximum = New Decimal(New Integer() {20000, 0, 0, 0})
        Me.cajafrecuencia.Minimum = New Decimal(New Integer() {20, 0, 0, 0})
        Me.cajafrecuencia.Name = "cajafrecuencia"
        Me.cajafrecuencia.Size = New System.Drawing.Size(80, 20)
        Me.cajafrecuencia.Value = New Decimal(New Integer() {1000, 0, 0, 0})
        '
        'botonEditor
        '
        Me.botonEditor.Location = New System.Drawing.Point(200, 454)
        Me.botonEditor.Name = "botonEditor"
        Me.botonEditor.Size = New System.Drawing.Size(120, 24)
        Me.botonEditor.Text = "Pattern editor"
        Me.botonEditor.UseVisualStyleBackColor = True
        '
        'pestanas
        '
        Me.pestanas.Controls.Add(Me.paginaLineArray)
        Me.pestanas.Controls.Add(Me.paginaBajos)
        Me.pestanas.Controls.Add(Me.paginaMics)
        Me.pestanas.Controls.Add(Me.paginaAudiencia)
        Me.pestanas.Location = New System.Drawing.Point(8, 484)
        Me.pestanas.Name = "pestanas"
        Me.pestanas.SelectedIndex = 0
        Me.pestanas.Size = New System.Drawing.Size(1268, 500)
        Me.paginaLineArray.Name = "paginaLineArray"
        Me.paginaLineArray.Text = "Line array"
        Me.paginaBajos.Name = "paginaBajos"
        Me.paginaBajos.Text = "Subs"
        Me.paginaMics.Name = "paginaMics"
        Me.paginaMics.Text = "Mics"
        Me.paginaAudiencia.Name = "paginaAudiencia"
        Me.paginaAudiencia.Text = "Audience"
        '
        'gpa
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1284, 992)
        Me.Controls.Add(Me.vista)
        Me.Controls.Add(Me.grafica)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.cajafrecuencia)
        Me.Controls.Add(Me.botonEditor)
        Me.Controls.Add(Me.pestanas)
        Me.Name = "gpa"
        Me.Text = "Line array prediction"
        CType(Me.vista, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grafica, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cajafrecuencia, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pestanas.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents vista As System.Windows.Forms.PictureBox
    Friend WithEvents grafica As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cajafrecuencia As System.Windows.Forms.NumericUpDown
    Friend WithEvents botonEditor As System.Windows.Forms.Button
    Friend WithEvents pestanas As System.Windows.Forms.TabControl
    Friend WithEvents paginaLineArray As System.Windows.Forms.TabPage
    Friend WithEvents paginaBajos As System.Windows.Forms.TabPage
    Friend WithEvents paginaMics As System.Windows.Forms.TabPage
    Friend WithEvents paginaAudiencia As System.Windows.Forms.TabPage
End Class
