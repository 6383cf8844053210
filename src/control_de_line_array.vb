' Declares the designer-managed half of a Windows Forms user control: one field for each child
' control it hosts (labels, panels, combo boxes, numeric spinners, a check box, buttons and text
' boxes), plus the components container for non-visual parts. Every control field is Friend
' WithEvents, so code in the same assembly can read or replace them, and any Handles clause in
' this class binds to whatever instance the field holds at the time. The fields start as Nothing,
' and their handlers can only fire once a control has been assigned. Teardown goes through the
' Dispose override, which releases the container and then lets the base control dispose itself.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class control_de_line_array
    Inherits System.Windows.Forms.UserControl

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Assigning a new control to a WithEvents field detaches Handles-bound handlers from the old
    ''' instance and attaches them to the new one, so a control swapped only in the Controls
    ''' collection, and not through its field, gets no handlers.
    ''' </summary>
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Panel12 As System.Windows.Forms.Panel
    ''' <summary>
    ''' With nothing chosen, a ComboBox reports SelectedIndex as -1 and SelectedItem as Nothing, so
    ''' reads of this and the other combo boxes must allow for an empty selection.
    ''' </summary>
    Friend WithEvents comboModeloSubArray As System.Windows.Forms.ComboBox
    Friend WithEvents Label169 As System.Windows.Forms.Label
    Friend WithEvents numeroDeSubs As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents jEstado As System.Windows.Forms.CheckBox
    Friend WithEvents autoangulamiento As System.Windows.Forms.Button
    ''' <summary>
    ''' NumericUpDown.Value is a Decimal held between Minimum and Maximum, and setting Value outside
    ''' that range throws ArgumentOutOfRangeException, so values copied into this or any other
    ''' spinner need clamping first.
    ''' </summary>
    Friend WithEvents gain_master As System.Windows.Forms.NumericUpDown
    Friend WithEvents elije_modelo_de_array As System.Windows.Forms.ComboBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents delay_master As System.Windows.Forms.NumericUpDown
    Friend WithEvents xsuperior As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents rotaciontotal As System.Windows.Forms.NumericUpDown
    Friend WithEvents ysuperior As System.Windows.Forms.NumericUpDown
    Friend WithEvents numerodeclusters As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Panelarray As System.Windows.Forms.Panel
    Friend WithEvents ComboBox16 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' The numbered delay, gain, mute and label fields are not declared in numeric order (delay7
    ''' precedes delay8 and delay6), so match them by name, never by their position in this list.
    ''' </summary>
    Friend WithEvents delay7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ComboBox15 As System.Windows.Forms.ComboBox
    Friend WithEvents delay8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ComboBox14 As System.Windows.Forms.ComboBox
    Friend WithEvents delay6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ComboBox13 As System.Windows.Forms.ComboBox
    Friend WithEvents delay5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ComboBox12 As System.Windows.Forms.ComboBox
    Friend WithEvents delay4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ComboBox11 As System.Windows.Forms.ComboBox
    Friend WithEvents delay3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ComboBox10 As System.Windows.Forms.ComboBox
    Friend WithEvents delay2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ComboBox9 As System.Windows.Forms.ComboBox
    Friend WithEvents delay1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents delay11 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ComboBox8 As System.Windows.Forms.ComboBox
    Friend WithEvents delay10 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ComboBox7 As System.Windows.Forms.ComboBox
    Friend WithEvents delay9 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ComboBox6 As System.Windows.Forms.ComboBox
    Friend WithEvents delay16 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ComboBox5 As System.Windows.Forms.ComboBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents ComboBox4 As System.Windows.Forms.ComboBox
    Friend WithEvents delay12 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ComboBox3 As System.Windows.Forms.ComboBox
    Friend WithEvents delay15 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ComboBox2 As System.Windows.Forms.ComboBox
    Friend WithEvents delay14 As System.Windows.Forms.NumericUpDown
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    Friend WithEvents delay13 As System.Windows.Forms.NumericUpDown
    ''' <summary>
    ''' A Button has no Checked state of its own, so any on/off meaning given to this and the other
    ''' mute buttons has to be stored outside the control.
    ''' </summary>
    Friend WithEvents mute16 As System.Windows.Forms.Button
    Friend WithEvents gain16 As System.Windows.Forms.NumericUpDown
    Friend WithEvents l16 As System.Windows.Forms.Label
    Friend WithEvents cajay16 As System.Windows.Forms.TextBox
    Friend WithEvents cajax16 As System.Windows.Forms.TextBox
    Friend WithEvents mute15 As System.Windows.Forms.Button
    Friend WithEvents mute14 As System.Windows.Forms.Button
    Friend WithEvents mute13 As System.Windows.Forms.Button
    Friend WithEvents gain15 As System.Windows.Forms.NumericUpDown
    Friend WithEvents gain14 As System.Windows.Forms.NumericUpDown
    Friend WithEvents delay19 As System.Windows.Forms.NumericUpDown
    Friend WithEvents delay18 As System.Windows.Forms.NumericUpDown
    Friend WithEvents delay17 As System.Windows.Forms.NumericUpDown
    Friend WithEvents delay24 As System.Windows.Forms.NumericUpDown
    Friend WithEvents delay20 As System.Windows.Forms.NumericUpDown
    Friend WithEvents delay23 As System.Windows.Forms.NumericUpDown
    Friend WithEvents delay22 As System.Windows.Forms.NumericUpDown
    Friend WithEvents delay21 As System.Windows.Forms.NumericUpDown
    Friend WithEvents mute24 As System.Windows.Forms.Button
    Friend WithEvents gain24 As System.Windows.Forms.NumericUpDown
    Friend WithEvents l24 As System.Windows.Forms.Label
    ''' <summary>
    ''' TextBox content is always a String, so using these boxes as numbers needs a parse that can
    ''' fail on empty or non-numeric text, for example a blank box or one holding "abc".
    ''' </summary>
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents mute23 As System.Windows.Forms.Button
    Friend WithEvents mute22 As System.Windows.Forms.Button
    Friend WithEvents mute21 As System.Windows.Forms.Button
    Friend WithEvents gain23 As System.Windows.Forms.NumericUpDown
    Friend WithEvents gain22 As System.Windows.Forms.NumericUpDown
    Friend WithEvents gain21 As System.Windows.Forms.NumericUpDown
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents l21 As System.Windows.Forms.Label
    Friend WithEvents l22 As System.Windows.Forms.Label
    Friend WithEvents l23 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox6 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox7 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox8 As System.Windows.Forms.TextBox
    Friend WithEvents mute20 As System.Windows.Forms.Button
    Friend WithEvents gain20 As System.Windows.Forms.NumericUpDown
    Friend WithEvents l20 As System.Windows.Forms.Label
    Friend WithEvents TextBox9 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox10 As System.Windows.Forms.TextBox
    Friend WithEvents mute19 As System.Windows.Forms.Button
    Friend WithEvents mute18 As System.Windows.Forms.Button
    Friend WithEvents mute17 As System.Windows.Forms.Button
    Friend WithEvents gain19 As System.Windows.Forms.NumericUpDown
    Friend WithEvents gain18 As System.Windows.Forms.NumericUpDown
    Friend WithEvents gain17 As System.Windows.Forms.NumericUpDown
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents l17 As System.Windows.Forms.Label
    Friend WithEvents l18 As System.Windows.Forms.Label
    Friend WithEvents l19 As System.Windows.Forms.Label
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox

    ' declaro el array cluster

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even when releasing the container throws.
        Try
            ' The container is released only on the explicit path, when disposing is True. When
            ' disposing is False, other managed objects may already be gone, so they are left
            ' alone. The Nothing check covers a control whose container was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Passing disposing through lets the base UserControl dispose its child controls and
            ' release its window handle. It runs after the container has been handled, whatever
            ' happened in that step.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
