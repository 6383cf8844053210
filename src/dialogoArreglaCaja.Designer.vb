<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dialogoArreglaCaja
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

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.NumericUpDown1 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown2 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown3 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown4 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown5 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown6 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown7 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown8 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown9 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown10 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown11 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown12 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown13 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown14 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown15 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown16 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown17 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown18 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown19 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown20 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown21 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown22 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown23 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown24 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown25 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown26 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown27 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown28 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown29 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown30 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown31 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown32 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown33 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown34 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown35 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown36 = New System.Windows.Forms.NumericUpDown
        Me.NumericUpDown37 = New System.Windows.Forms.NumericUpDown
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TextBox2 = New System.Windows.Forms.TextBox
        Me.TextBox3 = New System.Windows.Forms.TextBox
        Me.TextBox4 = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.jOmni = New System.Windows.Forms.NumericUpDown
        Me.Button3 = New System.Windows.Forms.Button
        Me.jFrecuencia = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TextBox5 = New System.Windows.Forms.TextBox
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.automatic = New System.Windows.Forms.CheckBox
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown29, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown30, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown31, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown32, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown33, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown34, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown35, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown36, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.NumericUpDown37, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.jOmni, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'NumericUpDown1
        '
        Me.NumericUpDown1.DecimalPlaces = 1
        Me.NumericUpDown1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown1.Location = New System.Drawing.Point(55, 15)
        Me.NumericUpDown1.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.NumericUpDown1.Minimum = New Decimal(New Integer() {100000, 0, 0, -2147483648})
        Me.NumericUpDown1.Name = "NumericUpDown1"
        Me.NumericUpDown1.Size = New System.Drawing.Size(66, 26)
        Me.NumericUpDown1.TabIndex = 0
        Me.NumericUpDown1.Tag = "0"
        '
        'NumericUpDown2
        '
        Me.NumericUpDown2.DecimalPlaces = 1
        Me.NumericUpDown2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown2.Location = New System.Drawing.Point(55, 47)
        Me.NumericUpDown2.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.NumericUpDown2.Minimum = New Decimal(New Integer() {100000, 0, 0, -2147483648})
        Me.NumericUpDown2.Name = "NumericUpDown2"
        Me.NumericUpDown2.Size = New System.Drawing.Size(66, 26)
        Me.NumericUpDown2.TabIndex = 1
        Me.NumericUpDown2.Tag = "1"
        '
        'NumericUpDown3
        '
        Me.NumericUpDown3.DecimalPlaces = 1
        Me.NumericUpDown3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown3.Location = New System.Drawing.Point(55, 79)
        Me.NumericUpDown3.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.NumericUpDown3.Minimum = New Decimal(New Integer() {100000, 0, 0, -2147483648})
        Me.NumericUpDown3.Name = "NumericUpDown3"
        Me.NumericUpDown3.Size = New System.Drawing.Size(66, 26)
        Me.NumericUpDown3.TabIndex = 2
        Me.NumericUpDown3.Tag = "2"
        '
        'NumericUpDown4
        '
        Me.NumericUpDown4.DecimalPlaces = 1
        Me.NumericUpDown4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown4.Location = New System.Drawing.Point(55, 111)
        Me.NumericUpDown4.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.NumericUpDown4.Minimum = New Decimal(New Integer() {100000, 0, 0, -2147483648})
        Me.NumericUpDown4.Name = "NumericUpDown4"
        Me.NumericUpDown4.Size = New System.Drawing.Size(66, 26)
        Me.NumericUpDown4.TabIndex = 3
        Me.NumericUpDown4.Tag = "3"
        '
        'NumericUpDown5
        '
        Me.NumericUpDown5.DecimalPlaces = 1
        Me.NumericUpDown5.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown5.Location = New System.Drawing.Point(55, 143)
        Me.NumericUpDown5.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.NumericUpDown5.Minimum = New Decimal(New Integer() {100000, 0, 0, -2147483648})
        Me.NumericUpDown5.Name = "NumericUpDown5"
        Me.NumericUpDown5.Size = New System.Drawing.Size(66, 26)
        Me.NumericUpDown5.TabIndex = 4
        Me.NumericUpDown5.Tag = "4"
        '
        'NumericUpDown6
        '
        Me.NumericUpDown6.DecimalPlaces = 1
        Me.NumericUpDown6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown6.Location = New System.Drawing.Point(55, 175)
        Me.NumericUpDown6.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.NumericUpDown6.Minimum = New Decimal(New Integer() {100000, 0, 0, -2147483648})
        Me.NumericUpDown6.Name = "NumericUpDown6"
        Me.NumericUpDown6.Size = New System.Drawing.Size(66, 26)
        Me.NumericUpDown6.TabIndex = 5
        Me.NumericUpDown6.Tag = "5"
        '
        'NumericUpDown7
        '
        Me.NumericUpDown7.DecimalPlaces = 1
        Me.NumericUpDown7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown7.Location = New System.Drawing.Point(55, 207)
        Me.NumericUpDown7.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.NumericUpDown7.Minimum = New Decimal(New Integer() {100000, 0, 0, -2147483648})
        Me.NumericUpDown7.Name = "NumericUpDown7"
        Me.NumericUpDown7.Size = New System.Drawing.Size(66, 26)
        Me.NumericUpDown7.TabIndex = 6
        Me.NumericUpDown7.Tag = "6"
        '
        'NumericUpDown8
        '
        Me.NumericUpDown8.DecimalPlaces = 1
        Me.NumericUpDown8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown8.Location = New System.Drawing.Point(55, 239)
        Me.NumericUpDown8.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.NumericUpDown8.Minimum = New Decimal(New Integer() {100000, 0, 0, -2147483648})
        Me.NumericUpDown8.Name = "NumericUpDown8"
        Me.NumericUpDown8.Size = New System.Drawing.Size(66, 26)
        Me.NumericUpDown8.TabIndex = 7
        Me.NumericUpDown8.Tag = "7"
        '
        'NumericUpDown9
        '
        Me.NumericUpDown9.DecimalPlaces = 1
        Me.NumericUpDown9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown9.Location = New System.Drawing.Point(55, 271)
        Me.NumericUpDown9.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.NumericUpDown9.Minimum = New Decimal(New Integer() {100000, 0, 0, -2147483648})
        Me.NumericUpDown9.Name = "NumericUpDown9"
        Me.NumericUpDown9.Size = New System.Drawing.Size(66, 26)
        Me.NumericUpDown9.TabIndex = 8
        Me.NumericUpDown9.Tag = "8"
        '
        'NumericUpDown10
        '
        Me.NumericUpDown10.DecimalPlaces = 1
        Me.NumericUpDown10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown10.Location = New System.Drawing.Point(55, 303)
        Me.NumericUpDown10.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.NumericUpDown10.Minimum = New Decimal(New Integer() {100000, 0, 0, -2147483648})
        Me.NumericUpDown10.Name = "NumericUpDown10"
        Me.NumericUpDown10.Size = New System.Drawing.Size(66, 26)
        Me.NumericUpDown10.TabIndex = 9
        Me.NumericUpDown10.Tag = "9"
        '
        'NumericUpDown11
        '
        Me.NumericUpDown11.DecimalPlaces = 1
        Me.NumericUpDown11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown11.Location = New System.Drawing.Point(170, 15)
        Me.NumericUpDown11.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.NumericUpDown11.Minimum = New Decimal(New Integer() {100000, 0, 0, -2147483648})
        Me.NumericUpDown11.Name = "NumericUpDown11"
        Me.NumericUpDown11.Size = New System.Drawing.Size(66, 26)
        Me.NumericUpDown11.TabIndex = 10
        Me.NumericUpDown11.Tag = "10"
        '
        'NumericUpDown12
        '
        Me.NumericUpDown12.DecimalPlaces = 1
        Me.NumericUpDown12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown12.Location = New System.Drawing.Point(170, 47)
        Me.NumericUpDown12.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.NumericUpDown12.Minimum = New Decimal(New Integer() {100000, 0, 0, -2147483648})
        Me.NumericUpDown12.Name = "NumericUpDown12"
        Me.NumericUpDown12.Size = New System.Drawing.Size(66, 26)
        Me.NumericUpDown12.TabIndex = 11
        Me.NumericUpDown12.Tag = "11"
        '
        'NumericUpDown13
        '
        Me.NumericUpDown13.DecimalPlaces = 1
        Me.NumericUpDown13.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown13.Location = New System.Drawing.Point(170, 79)
        Me.NumericUpDown13.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.NumericUpDown13.Minimum = New Decimal(New Integer() {100000, 0, 0, -2147483648})
        Me.NumericUpDown13.Name = "NumericUpDown13"
        Me.NumericUpDown13.Size = New System.Drawing.Size(66, 26)
        Me.NumericUpDown13.TabIndex = 12
        Me.NumericUpDown13.Tag = "12"
        '
        'NumericUpDown14
        '
        Me.NumericUpDown14.DecimalPlaces = 1
        Me.NumericUpDown14.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown14.Location = New System.Drawing.Point(170, 111)
        Me.NumericUpDown14.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.NumericUpDown14.Minimum = New Decimal(New Integer() {100000, 0, 0, -2147483648})
        Me.NumericUpDown14.Name = "NumericUpDown14"
        Me.NumericUpDown14.Size = New System.Drawing.Size(66, 26)
        Me.NumericUpDown14.TabIndex = 13
        Me.NumericUpDown14.Tag = "13"
        '
        'NumericUpDown15
        '
        Me.NumericUpDown15.DecimalPlaces = 1
        Me.NumericUpDown15.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown15.Location = New System.Drawing.Point(170, 143)
        Me.NumericUpDown15.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.NumericUpDown15.Minimum = New Decimal(New Integer() {100000, 0, 0, -2147483648})
        Me.NumericUpDown15.Name = "NumericUpDown15"
        Me.NumericUpDown15.Size = New System.Drawing.Size(66, 26)
        Me.NumericUpDown15.TabIndex = 14
        Me.NumericUpDown15.Tag = "14"
        '
        'NumericUpDown16
        '
        Me.NumericUpDown16.DecimalPlaces = 1
        Me.NumericUpDown16.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown16.Location = New System.Drawing.Point(170, 175)
        Me.NumericUpDown16.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.NumericUpDown16.Minimum = New Decimal(New Integer() {100000, 0, 0, -2147483648})
        Me.NumericUpDown16.Name = "NumericUpDown16"
        Me.NumericUpDown16.Size = New System.Drawing.Size(66, 26)
        Me.NumericUpDown16.TabIndex = 15
        Me.NumericUpDown16.Tag = "15"
        '
        'NumericUpDown17
        '
        Me.NumericUpDown17.DecimalPlaces = 1
        Me.NumericUpDown17.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown17.Location = New System.Drawing.Point(170, 207)
        Me.NumericUpDown17.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.NumericUpDown17.Minimum = New Decimal(New Integer() {100000, 0, 0, -2147483648})
        Me.NumericUpDown17.Name = "NumericUpDown17"
        Me.NumericUpDown17.Size = New System.Drawing.Size(66, 26)
        Me.NumericUpDown17.TabIndex = 16
        Me.NumericUpDown17.Tag = "16"
        '
        'NumericUpDown18
        '
        Me.NumericUpDown18.DecimalPlaces = 1
        Me.NumericUpDown18.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown18.Location = New System.Drawing.Point(170, 239)
        Me.NumericUpDown18.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.NumericUpDown18.Minimum = New Decimal(New Integer() {100000, 0, 0, -2147483648})
        Me.NumericUpDown18.Name = "NumericUpDown18"
        Me.NumericUpDown18.Size = New System.Drawing.Size(66, 26)
        Me.NumericUpDown18.TabIndex = 17
        Me.NumericUpDown18.Tag = "17"
        '
        'NumericUpDown19
        '
        Me.NumericUpDown19.DecimalPlaces = 1
        Me.NumericUpDown19.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown19.Location = New System.Drawing.Point(170, 271)
        Me.NumericUpDown19.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.NumericUpDown19.Minimum = New Decimal(New Integer() {100000, 0, 0, -2147483648})
        Me.NumericUpDown19.Name = "NumericUpDown19"
        Me.NumericUpDown19.Size = New System.Drawing.Size(66, 26)
        Me.NumericUpDown19.TabIndex = 18
        Me.NumericUpDown19.Tag = "18"
        '
        'NumericUpDown20
        '
        Me.NumericUpDown20.DecimalPlaces = 1
        Me.NumericUpDown20.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown20.Location = New System.Drawing.Point(305, 15)
        Me.NumericUpDown20.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.NumericUpDown20.Minimum = New Decimal(New Integer() {100000, 0, 0, -2147483648})
        Me.NumericUpDown20.Name = "NumericUpDown20"
        Me.NumericUpDown20.Size = New System.Drawing.Size(66, 26)
        Me.NumericUpDown20.TabIndex = 19
        Me.NumericUpDown20.Tag = "19"
        '
        'NumericUpDown21
        '
        Me.NumericUpDown21.DecimalPlaces = 1
        Me.NumericUpDown21.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown21.Location = New System.Drawing.Point(305, 47)
        Me.NumericUpDown21.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.NumericUpDown21.Minimum = New Decimal(New Integer() {100000, 0, 0, -2147483648})
        Me.NumericUpDown21.Name = "NumericUpDown21"
        Me.NumericUpDown21.Size = New System.Drawing.Size(66, 26)
        Me.NumericUpDown21.TabIndex = 20
        Me.NumericUpDown21.Tag = "20"
        '
        'NumericUpDown22
        '
        Me.NumericUpDown22.DecimalPlaces = 1
        Me.NumericUpDown22.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown22.Location = New System.Drawing.Point(305, 79)
        Me.NumericUpDown22.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.NumericUpDown22.Minimum = New Decimal(New Integer() {100000, 0, 0, -2147483648})
        Me.NumericUpDown22.Name = "NumericUpDown22"
        Me.NumericUpDown22.Size = New System.Drawing.Size(66, 26)
        Me.NumericUpDown22.TabIndex = 21
        Me.NumericUpDown22.Tag = "21"
        '
        'NumericUpDown23
        '
        Me.NumericUpDown23.DecimalPlaces = 1
        Me.NumericUpDown23.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown23.Location = New System.Drawing.Point(305, 111)
        Me.NumericUpDown23.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.NumericUpDown23.Minimum = New Decimal(New Integer() {100000, 0, 0, -2147483648})
        Me.NumericUpDown23.Name = "NumericUpDown23"
        Me.NumericUpDown23.Size = New System.Drawing.Size(66, 26)
        Me.NumericUpDown23.TabIndex = 22
        Me.NumericUpDown23.Tag = "22"
        '
        'NumericUpDown24
        '
        Me.NumericUpDown24.DecimalPlaces = 1
        Me.NumericUpDown24.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown24.Location = New System.Drawing.Point(305, 143)
        Me.NumericUpDown24.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.NumericUpDown24.Minimum = New Decimal(New Integer() {100000, 0, 0, -2147483648})
        Me.NumericUpDown24.Name = "NumericUpDown24"
        Me.NumericUpDown24.Size = New System.Drawing.Size(66, 26)
        Me.NumericUpDown24.TabIndex = 23
        Me.NumericUpDown24.Tag = "23"
        '
        'NumericUpDown25
        '
        Me.NumericUpDown25.DecimalPlaces = 1
        Me.NumericUpDown25.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown25.Location = New System.Drawing.Point(305, 175)
        Me.NumericUpDown25.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.NumericUpDown25.Minimum = New Decimal(New Integer() {100000, 0, 0, -2147483648})
        Me.NumericUpDown25.Name = "NumericUpDown25"
        Me.NumericUpDown25.Size = New System.Drawing.Size(66, 26)
        Me.NumericUpDown25.TabIndex = 24
        Me.NumericUpDown25.Tag = "24"
        '
        'NumericUpDown26
        '
        Me.NumericUpDown26.DecimalPlaces = 1
        Me.NumericUpDown26.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown26.Location = New System.Drawing.Point(305, 207)
        Me.NumericUpDown26.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.NumericUpDown26.Minimum = New Decimal(New Integer() {100000, 0, 0, -2147483648})
        Me.NumericUpDown26.Name = "NumericUpDown26"
        Me.NumericUpDown26.Size = New System.Drawing.Size(66, 26)
        Me.NumericUpDown26.TabIndex = 25
        Me.NumericUpDown26.Tag = "25"
        '
        'NumericUpDown27
        '
        Me.NumericUpDown27.DecimalPlaces = 1
        Me.NumericUpDown27.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown27.Location = New System.Drawing.Point(305, 239)
        Me.NumericUpDown27.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.NumericUpDown27.Minimum = New Decimal(New Integer() {100000, 0, 0, -2147483648})
        Me.NumericUpDown27.Name = "NumericUpDown27"
        Me.NumericUpDown27.Size = New System.Drawing.Size(66, 26)
        Me.NumericUpDown27.TabIndex = 26
        Me.NumericUpDown27.Tag = "26"
        '
        'NumericUpDown28
        '
        Me.NumericUpDown28.DecimalPlaces = 1
        Me.NumericUpDown28.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown28.Location = New System.Drawing.Point(305, 271)
        Me.NumericUpDown28.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.NumericUpDown28.Minimum = New Decimal(New Integer() {100000, 0, 0, -2147483648})
        Me.NumericUpDown28.Name = "NumericUpDown28"
        Me.NumericUpDown28.Size = New System.Drawing.Size(66, 26)
        Me.NumericUpDown28.TabIndex = 27
        Me.NumericUpDown28.Tag = "27"
        '
        'NumericUpDown29
        '
        Me.NumericUpDown29.DecimalPlaces = 1
        Me.NumericUpDown29.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown29.Location = New System.Drawing.Point(440, 15)
        Me.NumericUpDown29.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.NumericUpDown29.Minimum = New Decimal(New Integer() {100000, 0, 0, -2147483648})
        Me.NumericUpDown29.Name = "NumericUpDown29"
        Me.NumericUpDown29.Size = New System.Drawing.Size(66, 26)
        Me.NumericUpDown29.TabIndex = 28
        Me.NumericUpDown29.Tag = "28"
        '
        'NumericUpDown30
        '
        Me.NumericUpDown30.DecimalPlaces = 1
        Me.NumericUpDown30.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown30.Location = New System.Drawing.Point(440, 47)
        Me.NumericUpDown30.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.NumericUpDown30.Minimum = New Decimal(New Integer() {100000, 0, 0, -2147483648})
        Me.NumericUpDown30.Name = "NumericUpDown30"
        Me.NumericUpDown30.Size = New System.Drawing.Size(66, 26)
        Me.NumericUpDown30.TabIndex = 29
        Me.NumericUpDown30.Tag = "29"
        '
        'NumericUpDown31
        '
        Me.NumericUpDown31.DecimalPlaces = 1
        Me.NumericUpDown31.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown31.Location = New System.Drawing.Point(440, 79)
        Me.NumericUpDown31.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.NumericUpDown31.Minimum = New Decimal(New Integer() {100000, 0, 0, -2147483648})
        Me.NumericUpDown31.Name = "NumericUpDown31"
        Me.NumericUpDown31.Size = New System.Drawing.Size(66, 26)
        Me.NumericUpDown31.TabIndex = 30
        Me.NumericUpDown31.Tag = "30"
        '
        'NumericUpDown32
        '
        Me.NumericUpDown32.DecimalPlaces = 1
        Me.NumericUpDown32.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown32.Location = New System.Drawing.Point(440, 111)
        Me.NumericUpDown32.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.NumericUpDown32.Minimum = New Decimal(New Integer() {100000, 0, 0, -2147483648})
        Me.NumericUpDown32.Name = "NumericUpDown32"
        Me.NumericUpDown32.Size = New System.Drawing.Size(66, 26)
        Me.NumericUpDown32.TabIndex = 31
        Me.NumericUpDown32.Tag = "31"
        '
        'NumericUpDown33
        '
        Me.NumericUpDown33.DecimalPlaces = 1
        Me.NumericUpDown33.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown33.Location = New System.Drawing.Point(440, 143)
        Me.NumericUpDown33.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.NumericUpDown33.Minimum = New Decimal(New Integer() {100000, 0, 0, -2147483648})
        Me.NumericUpDown33.Name = "NumericUpDown33"
        Me.NumericUpDown33.Size = New System.Drawing.Size(66, 26)
        Me.NumericUpDown33.TabIndex = 32
        Me.NumericUpDown33.Tag = "32"
        '
        'NumericUpDown34
        '
        Me.NumericUpDown34.DecimalPlaces = 1
        Me.NumericUpDown34.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown34.Location = New System.Drawing.Point(440, 175)
        Me.NumericUpDown34.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.NumericUpDown34.Minimum = New Decimal(New Integer() {100000, 0, 0, -2147483648})
        Me.NumericUpDown34.Name = "NumericUpDown34"
        Me.NumericUpDown34.Size = New System.Drawing.Size(66, 26)
        Me.NumericUpDown34.TabIndex = 33
        Me.NumericUpDown34.Tag = "33"
        '
        'NumericUpDown35
        '
        Me.NumericUpDown35.DecimalPlaces = 1
        Me.NumericUpDown35.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown35.Location = New System.Drawing.Point(440, 207)
        Me.NumericUpDown35.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.NumericUpDown35.Minimum = New Decimal(New Integer() {100000, 0, 0, -2147483648})
        Me.NumericUpDown35.Name = "NumericUpDown35"
        Me.NumericUpDown35.Size = New System.Drawing.Size(66, 26)
        Me.NumericUpDown35.TabIndex = 34
        Me.NumericUpDown35.Tag = "34"
        '
        'NumericUpDown36
        '
        Me.NumericUpDown36.DecimalPlaces = 1
        Me.NumericUpDown36.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown36.Location = New System.Drawing.Point(440, 239)
        Me.NumericUpDown36.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.NumericUpDown36.Minimum = New Decimal(New Integer() {100000, 0, 0, -2147483648})
        Me.NumericUpDown36.Name = "NumericUpDown36"
        Me.NumericUpDown36.Size = New System.Drawing.Size(66, 26)
        Me.NumericUpDown36.TabIndex = 35
        Me.NumericUpDown36.Tag = "35"
        '
        'NumericUpDown37
        '
        Me.NumericUpDown37.DecimalPlaces = 1
        Me.NumericUpDown37.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NumericUpDown37.Location = New System.Drawing.Point(440, 271)
        Me.NumericUpDown37.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.NumericUpDown37.Minimum = New Decimal(New Integer() {100000, 0, 0, -2147483648})
        Me.NumericUpDown37.Name = "NumericUpDown37"
        Me.NumericUpDown37.Size = New System.Drawing.Size(66, 26)
        Me.NumericUpDown37.TabIndex = 36
        Me.NumericUpDown37.Tag = "36"
        '
        'TextBox1
        '
        Me.TextBox1.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox1.Location = New System.Drawing.Point(12, 15)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(37, 323)
        Me.TextBox1.TabIndex = 40
        Me.TextBox1.Text = "0" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "5" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "10" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "15" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "20" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "25" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "30" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "35" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "40" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "45"
        '
        'TextBox2
        '
        Me.TextBox2.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox2.Location = New System.Drawing.Point(127, 15)
        Me.TextBox2.Multiline = True
        Me.TextBox2.Name = "TextBox2"
        Me.TextBox2.Size = New System.Drawing.Size(37, 289)
        Me.TextBox2.TabIndex = 41
        Me.TextBox2.Text = "50" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "55" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "60" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "65" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "70" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "75" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "80" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "85" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "90" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'TextBox3
        '
        Me.TextBox3.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox3.Location = New System.Drawing.Point(242, 15)
        Me.TextBox3.Multiline = True
        Me.TextBox3.Name = "TextBox3"
        Me.TextBox3.Size = New System.Drawing.Size(57, 289)
        Me.TextBox3.TabIndex = 42
        Me.TextBox3.Text = "95" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "100" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "105" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "110" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "115" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "120" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "125" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "130" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "135" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'TextBox4
        '
        Me.TextBox4.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox4.Location = New System.Drawing.Point(377, 15)
        Me.TextBox4.Multiline = True
        Me.TextBox4.Name = "TextBox4"
        Me.TextBox4.Size = New System.Drawing.Size(57, 289)
        Me.TextBox4.TabIndex = 43
        Me.TextBox4.Text = "140" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "145" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "150" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "155" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "160" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "165" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "170" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "175" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "180" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Panel1.Controls.Add(Me.jOmni)
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Controls.Add(Me.TextBox1)
        Me.Panel1.Controls.Add(Me.TextBox4)
        Me.Panel1.Controls.Add(Me.NumericUpDown1)
        Me.Panel1.Controls.Add(Me.TextBox3)
        Me.Panel1.Controls.Add(Me.NumericUpDown2)
        Me.Panel1.Controls.Add(Me.TextBox2)
        Me.Panel1.Controls.Add(Me.NumericUpDown3)
        Me.Panel1.Controls.Add(Me.NumericUpDown4)
        Me.Panel1.Controls.Add(Me.NumericUpDown37)
        Me.Panel1.Controls.Add(Me.NumericUpDown5)
        Me.Panel1.Controls.Add(Me.NumericUpDown36)
        Me.Panel1.Controls.Add(Me.NumericUpDown6)
        Me.Panel1.Controls.Add(Me.NumericUpDown35)
        Me.Panel1.Controls.Add(Me.NumericUpDown7)
        Me.Panel1.Controls.Add(Me.NumericUpDown34)
        Me.Panel1.Controls.Add(Me.NumericUpDown8)
        Me.Panel1.Controls.Add(Me.NumericUpDown33)
        Me.Panel1.Controls.Add(Me.NumericUpDown9)
        Me.Panel1.Controls.Add(Me.NumericUpDown32)
        Me.Panel1.Controls.Add(Me.NumericUpDown10)
        Me.Panel1.Controls.Add(Me.NumericUpDown31)
        Me.Panel1.Controls.Add(Me.NumericUpDown11)
        Me.Panel1.Controls.Add(Me.NumericUpDown30)
        Me.Panel1.Controls.Add(Me.NumericUpDown12)
        Me.Panel1.Controls.Add(Me.NumericUpDown29)
        Me.Panel1.Controls.Add(Me.NumericUpDown13)
        Me.Panel1.Controls.Add(Me.NumericUpDown28)
        Me.Panel1.Controls.Add(Me.NumericUpDown14)
        Me.Panel1.Controls.Add(Me.NumericUpDown27)
        Me.Panel1.Controls.Add(Me.NumericUpDown15)
        Me.Panel1.Controls.Add(Me.NumericUpDown26)
        Me.Panel1.Controls.Add(Me.NumericUpDown16)
        Me.Panel1.Controls.Add(Me.NumericUpDown25)
        Me.Panel1.Controls.Add(Me.NumericUpDown17)
        Me.Panel1.Controls.Add(Me.NumericUpDown24)
        Me.Panel1.Controls.Add(Me.NumericUpDown18)
        Me.Panel1.Controls.Add(Me.NumericUpDown23)
        Me.Panel1.Controls.Add(Me.NumericUpDown19)
        Me.Panel1.Controls.Add(Me.NumericUpDown22)
        Me.Panel1.Controls.Add(Me.NumericUpDown20)
        Me.Panel1.Controls.Add(Me.NumericUpDown21)
        Me.Panel1.Location = New System.Drawing.Point(15, 50)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(516, 340)
        Me.Panel1.TabIndex = 44
        '
        'jOmni
        '
        Me.jOmni.DecimalPlaces = 1
        Me.jOmni.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jOmni.Location = New System.Drawing.Point(359, 308)
        Me.jOmni.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.jOmni.Minimum = New Decimal(New Integer() {100000, 0, 0, -2147483648})
        Me.jOmni.Name = "jOmni"
        Me.jOmni.Size = New System.Drawing.Size(66, 26)
        Me.jOmni.TabIndex = 51
        Me.jOmni.Tag = "9"
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(305, 310)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(48, 23)
        Me.Button3.TabIndex = 50
        Me.Button3.Text = "omni"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'jFrecuencia
        '
        Me.jFrecuencia.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.jFrecuencia.FormattingEnabled = True
        Me.jFrecuencia.Items.AddRange(New Object() {"20", "25", "31", "40", "50", "63", "80", "100", "125", "160", "200", "250", "315", "400", "500", "630", "800", "1000", "1250", "1600", "2000", "2500", "3150", "4000", "5000", "6300", "8000", "10000", "12500", "16000", "20000"})
        Me.jFrecuencia.Location = New System.Drawing.Point(75, 12)
        Me.jFrecuencia.Name = "jFrecuencia"
        Me.jFrecuencia.Size = New System.Drawing.Size(121, 32)
        Me.jFrecuencia.TabIndex = 45
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(57, 13)
        Me.Label1.TabIndex = 46
        Me.Label1.Text = "frecuencia"
        '
        'TextBox5
        '
        Me.TextBox5.Location = New System.Drawing.Point(15, 396)
        Me.TextBox5.Multiline = True
        Me.TextBox5.Name = "TextBox5"
        Me.TextBox5.Size = New System.Drawing.Size(508, 68)
        Me.TextBox5.TabIndex = 47
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(448, 21)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 23)
        Me.Button1.TabIndex = 48
        Me.Button1.Text = "escribe"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(202, 18)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(75, 23)
        Me.Button2.TabIndex = 49
        Me.Button2.Text = "actualiza"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'automatic
        '
        Me.automatic.AutoSize = True
        Me.automatic.Location = New System.Drawing.Point(292, 19)
        Me.automatic.Name = "automatic"
        Me.automatic.Size = New System.Drawing.Size(73, 17)
        Me.automatic.TabIndex = 50
        Me.automatic.Text = "Automatic"
        Me.automatic.UseVisualStyleBackColor = True
        '
        'dialogoArreglaCaja
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(543, 502)
        Me.Controls.Add(Me.automatic)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.TextBox5)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.jFrecuencia)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "dialogoArreglaCaja"
        Me.Text = "dialogoArreglaCaja"
        Me.TopMost = True
        CType(Me.NumericUpDown1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown29, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown30, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown31, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown32, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown33, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown34, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown35, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown36, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.NumericUpDown37, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.jOmni, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown4 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown5 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown6 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown7 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown8 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown9 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown10 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown11 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown12 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown13 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown14 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown15 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown16 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown17 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown18 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown19 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown20 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown21 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown22 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown23 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown24 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown25 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown26 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown27 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown28 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown29 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown30 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown31 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown32 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown33 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown34 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown35 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown36 As System.Windows.Forms.NumericUpDown
    Friend WithEvents NumericUpDown37 As System.Windows.Forms.NumericUpDown
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox3 As System.Windows.Forms.TextBox
    Friend WithEvents TextBox4 As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents jFrecuencia As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TextBox5 As System.Windows.Forms.TextBox
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents jOmni As System.Windows.Forms.NumericUpDown
    Friend WithEvents automatic As System.Windows.Forms.CheckBox
End Class
