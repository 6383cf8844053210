''' <summary>
''' A store of pictures, never shown: the mute and polarity buttons take their images from it.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Public Class bodega
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' muteon is shown while a mute value is not 1, and muteoff while it is 1. faseok shows
    ''' polarity 0 and faseinv polarity 1.
    ''' </summary>
    Friend WithEvents muteon As System.Windows.Forms.PictureBox
    Friend WithEvents muteoff As System.Windows.Forms.PictureBox
    Friend WithEvents faseok As System.Windows.Forms.PictureBox
    Friend WithEvents faseinv As System.Windows.Forms.PictureBox

    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.muteon = New System.Windows.Forms.PictureBox()
        Me.muteoff = New System.Windows.Forms.PictureBox()
        Me.faseok = New System.Windows.Forms.PictureBox()
        Me.faseinv = New System.Windows.Forms.PictureBox()
        Me.SuspendLayout()
        Me.muteon.Image = My.Resources.Resources.mute2
        Me.muteon.Location = New System.Drawing.Point(10, 10)
        Me.muteon.Name = "muteon"
        Me.muteoff.Image = My.Resources.Resources.mute1
        Me.muteoff.Location = New System.Drawing.Point(60, 10)
        Me.muteoff.Name = "muteoff"
        Me.faseok.Image = My.Resources.Resources.activada
        Me.faseok.Location = New System.Drawing.Point(110, 10)
        Me.faseok.Name = "faseok"
        Me.faseinv.Image = My.Resources.Resources.desactivada
        Me.faseinv.Location = New System.Drawing.Point(160, 10)
        Me.faseinv.Name = "faseinv"
        Me.ClientSize = New System.Drawing.Size(220, 70)
        Me.Controls.Add(Me.muteon)
        Me.Controls.Add(Me.muteoff)
        Me.Controls.Add(Me.faseok)
        Me.Controls.Add(Me.faseinv)
        Me.Name = "bodega"
        Me.Text = "bodega"
        Me.ResumeLayout(False)
    End Sub
End Class
