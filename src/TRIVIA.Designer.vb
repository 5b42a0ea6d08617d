<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class TRIVIA
    Inherits System.Windows.Forms.Form

    'Form reemplaza a Dispose para limpiar la lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle35 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle36 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle37 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle38 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle39 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle40 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle41 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle42 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle43 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TRIVIA))
        Me.DataGridView_Jugadores = New System.Windows.Forms.DataGridView()
        Me.Número = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Jugadores = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Puntaje = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Correctas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Incorrectas = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label_Ronda = New System.Windows.Forms.Label()
        Me.Label_Jugador = New System.Windows.Forms.Label()
        Me.Label_Pregunta = New System.Windows.Forms.Label()
        Me.CheckBox_Respuesta1 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Respuesta2 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Respuesta3 = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Respuesta4 = New System.Windows.Forms.CheckBox()
        Me.Label_Timer = New System.Windows.Forms.Label()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem_Actualizar = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_About = New System.Windows.Forms.ToolStripMenuItem()
        Me.PictureBox_Jugar = New System.Windows.Forms.PictureBox()
        Me.PictureBox_Reiniciar = New System.Windows.Forms.PictureBox()
        Me.PictureBox_Salir = New System.Windows.Forms.PictureBox()
        Me.PictureBox_Iniciar = New System.Windows.Forms.PictureBox()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.DataGridView_Jugadores,System.ComponentModel.ISupportInitialize).BeginInit
        Me.MenuStrip1.SuspendLayout
        CType(Me.PictureBox_Jugar,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.PictureBox_Reiniciar,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.PictureBox_Salir,System.ComponentModel.ISupportInitialize).BeginInit
        CType(Me.PictureBox_Iniciar,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'DataGridView_Jugadores
        '
        Me.DataGridView_Jugadores.AllowUserToAddRows = false
        Me.DataGridView_Jugadores.AllowUserToDeleteRows = false
        Me.DataGridView_Jugadores.AllowUserToResizeColumns = false
        Me.DataGridView_Jugadores.AllowUserToResizeRows = false
        Me.DataGridView_Jugadores.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DataGridView_Jugadores.AutoSizeRowsMode = System.Windows.Forms.DataGridViewAutoSizeRowsMode.AllCells
        Me.DataGridView_Jugadores.BackgroundColor = System.Drawing.Color.Black
        Me.DataGridView_Jugadores.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        DataGridViewCellStyle35.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle35.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle35.Font = New System.Drawing.Font("Bradley Hand ITC", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        DataGridViewCellStyle35.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle35.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(128,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(255,Byte),Integer))
        DataGridViewCellStyle35.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle35.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_Jugadores.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle35
        Me.DataGridView_Jugadores.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView_Jugadores.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Número, Me.Jugadores, Me.Puntaje, Me.Correctas, Me.Incorrectas})
        DataGridViewCellStyle36.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle36.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle36.Font = New System.Drawing.Font("Bradley Hand ITC", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        DataGridViewCellStyle36.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle36.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(128,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(255,Byte),Integer))
        DataGridViewCellStyle36.SelectionForeColor = System.Drawing.Color.White
        DataGridViewCellStyle36.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView_Jugadores.DefaultCellStyle = DataGridViewCellStyle36
        Me.DataGridView_Jugadores.GridColor = System.Drawing.Color.FromArgb(CType(CType(128,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.DataGridView_Jugadores.Location = New System.Drawing.Point(0, 32)
        Me.DataGridView_Jugadores.MultiSelect = false
        Me.DataGridView_Jugadores.Name = "DataGridView_Jugadores"
        Me.DataGridView_Jugadores.ReadOnly = true
        DataGridViewCellStyle37.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle37.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle37.Font = New System.Drawing.Font("Bradley Hand ITC", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        DataGridViewCellStyle37.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle37.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(128,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(255,Byte),Integer))
        DataGridViewCellStyle37.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle37.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_Jugadores.RowHeadersDefaultCellStyle = DataGridViewCellStyle37
        Me.DataGridView_Jugadores.RowHeadersVisible = false
        DataGridViewCellStyle38.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle38.Font = New System.Drawing.Font("Bradley Hand ITC", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        DataGridViewCellStyle38.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle38.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(128,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.DataGridView_Jugadores.RowsDefaultCellStyle = DataGridViewCellStyle38
        Me.DataGridView_Jugadores.RowTemplate.DefaultCellStyle.BackColor = System.Drawing.Color.Black
        Me.DataGridView_Jugadores.RowTemplate.DefaultCellStyle.Font = New System.Drawing.Font("Bradley Hand ITC", 24.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.DataGridView_Jugadores.RowTemplate.DefaultCellStyle.ForeColor = System.Drawing.Color.White
        Me.DataGridView_Jugadores.RowTemplate.DefaultCellStyle.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(128,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.DataGridView_Jugadores.RowTemplate.ReadOnly = true
        Me.DataGridView_Jugadores.Size = New System.Drawing.Size(320, 464)
        Me.DataGridView_Jugadores.TabIndex = 5
        Me.DataGridView_Jugadores.Visible = false
        '
        'Número
        '
        Me.Número.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.AllCells
        DataGridViewCellStyle39.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle39.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle39.Font = New System.Drawing.Font("Bradley Hand ITC", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        DataGridViewCellStyle39.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle39.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(128,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.Número.DefaultCellStyle = DataGridViewCellStyle39
        Me.Número.HeaderText = "Nº"
        Me.Número.Name = "Nº"
        Me.Número.ReadOnly = true
        Me.Número.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Número.Visible = false
        '
        'Jugadores
        '
        Me.Jugadores.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle40.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle40.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle40.Font = New System.Drawing.Font("Bradley Hand ITC", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        DataGridViewCellStyle40.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle40.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(128,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.Jugadores.DefaultCellStyle = DataGridViewCellStyle40
        Me.Jugadores.HeaderText = "Jugadores"
        Me.Jugadores.Name = "Jugadores"
        Me.Jugadores.ReadOnly = true
        Me.Jugadores.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Jugadores.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Jugadores.Width = 183
        '
        'Puntaje
        '
        Me.Puntaje.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle41.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle41.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle41.Font = New System.Drawing.Font("Bradley Hand ITC", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        DataGridViewCellStyle41.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle41.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(128,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.Puntaje.DefaultCellStyle = DataGridViewCellStyle41
        Me.Puntaje.HeaderText = "Puntaje"
        Me.Puntaje.Name = "Puntaje"
        Me.Puntaje.ReadOnly = true
        Me.Puntaje.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Puntaje.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Puntaje.Width = 133
        '
        'Correctas
        '
        Me.Correctas.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle42.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle42.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle42.Font = New System.Drawing.Font("Bradley Hand ITC", 20.25!)
        DataGridViewCellStyle42.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle42.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(128,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.Correctas.DefaultCellStyle = DataGridViewCellStyle42
        Me.Correctas.HeaderText = "Correctas"
        Me.Correctas.Name = "Correctas"
        Me.Correctas.ReadOnly = true
        Me.Correctas.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Correctas.Visible = false
        '
        'Incorrectas
        '
        Me.Incorrectas.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        DataGridViewCellStyle43.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle43.BackColor = System.Drawing.Color.Black
        DataGridViewCellStyle43.Font = New System.Drawing.Font("Bradley Hand ITC", 20.25!)
        DataGridViewCellStyle43.ForeColor = System.Drawing.Color.White
        DataGridViewCellStyle43.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(128,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.Incorrectas.DefaultCellStyle = DataGridViewCellStyle43
        Me.Incorrectas.HeaderText = "Incorrectas"
        Me.Incorrectas.Name = "Incorrectas"
        Me.Incorrectas.ReadOnly = true
        Me.Incorrectas.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Incorrectas.Visible = false
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Font = New System.Drawing.Font("Bradley Hand ITC", 20.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label1.Location = New System.Drawing.Point(423, 154)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(0, 31)
        Me.Label1.TabIndex = 8
        Me.Label1.Visible = false
        '
        'Label_Ronda
        '
        Me.Label_Ronda.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right,System.Windows.Forms.AnchorStyles)
        Me.Label_Ronda.Font = New System.Drawing.Font("Bradley Hand ITC", 24.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label_Ronda.ForeColor = System.Drawing.Color.White
        Me.Label_Ronda.Location = New System.Drawing.Point(319, 32)
        Me.Label_Ronda.Name = "Label_Ronda"
        Me.Label_Ronda.Size = New System.Drawing.Size(461, 38)
        Me.Label_Ronda.TabIndex = 9
        Me.Label_Ronda.Text = "Label1"
        Me.Label_Ronda.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_Ronda.Visible = false
        '
        'Label_Jugador
        '
        Me.Label_Jugador.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right,System.Windows.Forms.AnchorStyles)
        Me.Label_Jugador.Font = New System.Drawing.Font("Bradley Hand ITC", 24.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label_Jugador.ForeColor = System.Drawing.SystemColors.Highlight
        Me.Label_Jugador.Location = New System.Drawing.Point(319, 70)
        Me.Label_Jugador.Name = "Label_Jugador"
        Me.Label_Jugador.Size = New System.Drawing.Size(461, 38)
        Me.Label_Jugador.TabIndex = 11
        Me.Label_Jugador.Text = "Label1"
        Me.Label_Jugador.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_Jugador.Visible = false
        '
        'Label_Pregunta
        '
        Me.Label_Pregunta.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right,System.Windows.Forms.AnchorStyles)
        Me.Label_Pregunta.Font = New System.Drawing.Font("Bradley Hand ITC", 24.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label_Pregunta.ForeColor = System.Drawing.Color.Red
        Me.Label_Pregunta.Location = New System.Drawing.Point(319, 108)
        Me.Label_Pregunta.Name = "Label_Pregunta"
        Me.Label_Pregunta.Size = New System.Drawing.Size(461, 166)
        Me.Label_Pregunta.TabIndex = 13
        Me.Label_Pregunta.Text = "Label1"
        Me.Label_Pregunta.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_Pregunta.Visible = false
        '
        'CheckBox_Respuesta1
        '
        Me.CheckBox_Respuesta1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right,System.Windows.Forms.AnchorStyles)
        Me.CheckBox_Respuesta1.AutoSize = true
        Me.CheckBox_Respuesta1.Font = New System.Drawing.Font("Bradley Hand ITC", 24.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CheckBox_Respuesta1.ForeColor = System.Drawing.Color.White
        Me.CheckBox_Respuesta1.Location = New System.Drawing.Point(319, 277)
        Me.CheckBox_Respuesta1.Name = "CheckBox_Respuesta1"
        Me.CheckBox_Respuesta1.Size = New System.Drawing.Size(104, 42)
        Me.CheckBox_Respuesta1.TabIndex = 1
        Me.CheckBox_Respuesta1.Text = "Label1"
        Me.CheckBox_Respuesta1.UseVisualStyleBackColor = true
        Me.CheckBox_Respuesta1.Visible = false
        '
        'CheckBox_Respuesta2
        '
        Me.CheckBox_Respuesta2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right,System.Windows.Forms.AnchorStyles)
        Me.CheckBox_Respuesta2.AutoSize = true
        Me.CheckBox_Respuesta2.Font = New System.Drawing.Font("Bradley Hand ITC", 24.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CheckBox_Respuesta2.ForeColor = System.Drawing.Color.White
        Me.CheckBox_Respuesta2.Location = New System.Drawing.Point(319, 325)
        Me.CheckBox_Respuesta2.Name = "CheckBox_Respuesta2"
        Me.CheckBox_Respuesta2.Size = New System.Drawing.Size(104, 42)
        Me.CheckBox_Respuesta2.TabIndex = 2
        Me.CheckBox_Respuesta2.Text = "Label1"
        Me.CheckBox_Respuesta2.UseVisualStyleBackColor = true
        Me.CheckBox_Respuesta2.Visible = false
        '
        'CheckBox_Respuesta3
        '
        Me.CheckBox_Respuesta3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right,System.Windows.Forms.AnchorStyles)
        Me.CheckBox_Respuesta3.AutoSize = true
        Me.CheckBox_Respuesta3.Font = New System.Drawing.Font("Bradley Hand ITC", 24.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CheckBox_Respuesta3.ForeColor = System.Drawing.Color.White
        Me.CheckBox_Respuesta3.Location = New System.Drawing.Point(319, 373)
        Me.CheckBox_Respuesta3.Name = "CheckBox_Respuesta3"
        Me.CheckBox_Respuesta3.Size = New System.Drawing.Size(104, 42)
        Me.CheckBox_Respuesta3.TabIndex = 3
        Me.CheckBox_Respuesta3.Text = "Label1"
        Me.CheckBox_Respuesta3.UseVisualStyleBackColor = true
        Me.CheckBox_Respuesta3.Visible = false
        '
        'CheckBox_Respuesta4
        '
        Me.CheckBox_Respuesta4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right,System.Windows.Forms.AnchorStyles)
        Me.CheckBox_Respuesta4.AutoSize = true
        Me.CheckBox_Respuesta4.Font = New System.Drawing.Font("Bradley Hand ITC", 24.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.CheckBox_Respuesta4.ForeColor = System.Drawing.Color.White
        Me.CheckBox_Respuesta4.Location = New System.Drawing.Point(319, 421)
        Me.CheckBox_Respuesta4.Name = "CheckBox_Respuesta4"
        Me.CheckBox_Respuesta4.Size = New System.Drawing.Size(104, 42)
        Me.CheckBox_Respuesta4.TabIndex = 4
        Me.CheckBox_Respuesta4.Text = "Label1"
        Me.CheckBox_Respuesta4.UseVisualStyleBackColor = true
        Me.CheckBox_Respuesta4.Visible = false
        '
        'Label_Timer
        '
        Me.Label_Timer.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right,System.Windows.Forms.AnchorStyles)
        Me.Label_Timer.Font = New System.Drawing.Font("Bradley Hand ITC", 24.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label_Timer.ForeColor = System.Drawing.Color.White
        Me.Label_Timer.Location = New System.Drawing.Point(496, 510)
        Me.Label_Timer.Name = "Label_Timer"
        Me.Label_Timer.Size = New System.Drawing.Size(143, 38)
        Me.Label_Timer.TabIndex = 24
        Me.Label_Timer.Text = "Label1"
        Me.Label_Timer.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_Timer.Visible = false
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128,Byte),Integer), CType(CType(0,Byte),Integer), CType(CType(255,Byte),Integer))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_Actualizar, Me.ToolStripMenuItem_About})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(780, 29)
        Me.MenuStrip1.TabIndex = 27
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'ToolStripMenuItem_Actualizar
        '
        Me.ToolStripMenuItem_Actualizar.Font = New System.Drawing.Font("Adobe Garamond Pro Bold", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.ToolStripMenuItem_Actualizar.Name = "ToolStripMenuItem_Actualizar"
        Me.ToolStripMenuItem_Actualizar.Size = New System.Drawing.Size(112, 25)
        Me.ToolStripMenuItem_Actualizar.Text = "Actualizar"
        '
        'ToolStripMenuItem_About
        '
        Me.ToolStripMenuItem_About.Font = New System.Drawing.Font("Adobe Garamond Pro Bold", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.ToolStripMenuItem_About.Name = "ToolStripMenuItem_About"
        Me.ToolStripMenuItem_About.Size = New System.Drawing.Size(112, 25)
        Me.ToolStripMenuItem_About.Text = "Acerca de"
        '
        'PictureBox_Jugar
        '
        Me.PictureBox_Jugar.Image = My.Resources.Resources.Img_Jugar
        Me.PictureBox_Jugar.Location = New System.Drawing.Point(32, 125)
        Me.PictureBox_Jugar.Name = "PictureBox_Jugar"
        Me.PictureBox_Jugar.Size = New System.Drawing.Size(346, 134)
        Me.PictureBox_Jugar.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox_Jugar.TabIndex = 31
        Me.PictureBox_Jugar.TabStop = false
        '
        'PictureBox_Reiniciar
        '
        Me.PictureBox_Reiniciar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox_Reiniciar.Image = My.Resources.Resources.Img_Reiniciar
        Me.PictureBox_Reiniciar.Location = New System.Drawing.Point(271, 502)
        Me.PictureBox_Reiniciar.Name = "PictureBox_Reiniciar"
        Me.PictureBox_Reiniciar.Size = New System.Drawing.Size(219, 50)
        Me.PictureBox_Reiniciar.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox_Reiniciar.TabIndex = 30
        Me.PictureBox_Reiniciar.TabStop = false
        Me.PictureBox_Reiniciar.Visible = false
        '
        'PictureBox_Salir
        '
        Me.PictureBox_Salir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox_Salir.Image = My.Resources.Resources.Img_Salir
        Me.PictureBox_Salir.Location = New System.Drawing.Point(645, 502)
        Me.PictureBox_Salir.Name = "PictureBox_Salir"
        Me.PictureBox_Salir.Size = New System.Drawing.Size(123, 50)
        Me.PictureBox_Salir.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox_Salir.TabIndex = 29
        Me.PictureBox_Salir.TabStop = false
        '
        'PictureBox_Iniciar
        '
        Me.PictureBox_Iniciar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox_Iniciar.Image = CType(resources.GetObject("PictureBox_Iniciar.Image"),System.Drawing.Image)
        Me.PictureBox_Iniciar.Location = New System.Drawing.Point(12, 502)
        Me.PictureBox_Iniciar.Name = "PictureBox_Iniciar"
        Me.PictureBox_Iniciar.Size = New System.Drawing.Size(190, 50)
        Me.PictureBox_Iniciar.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox_Iniciar.TabIndex = 28
        Me.PictureBox_Iniciar.TabStop = false
        Me.PictureBox_Iniciar.Visible = false
        '
        'TRIVIA
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoValidate = System.Windows.Forms.AutoValidate.EnablePreventFocusChange
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(780, 557)
        Me.Controls.Add(Me.PictureBox_Jugar)
        Me.Controls.Add(Me.PictureBox_Reiniciar)
        Me.Controls.Add(Me.PictureBox_Salir)
        Me.Controls.Add(Me.PictureBox_Iniciar)
        Me.Controls.Add(Me.Label_Timer)
        Me.Controls.Add(Me.CheckBox_Respuesta4)
        Me.Controls.Add(Me.CheckBox_Respuesta3)
        Me.Controls.Add(Me.CheckBox_Respuesta2)
        Me.Controls.Add(Me.CheckBox_Respuesta1)
        Me.Controls.Add(Me.Label_Pregunta)
        Me.Controls.Add(Me.Label_Jugador)
        Me.Controls.Add(Me.Label_Ronda)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DataGridView_Jugadores)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = false
        Me.MinimizeBox = false
        Me.Name = "TRIVIA"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "TRIVIA"
        CType(Me.DataGridView_Jugadores,System.ComponentModel.ISupportInitialize).EndInit
        Me.MenuStrip1.ResumeLayout(false)
        Me.MenuStrip1.PerformLayout
        CType(Me.PictureBox_Jugar,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.PictureBox_Reiniciar,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.PictureBox_Salir,System.ComponentModel.ISupportInitialize).EndInit
        CType(Me.PictureBox_Iniciar,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents DataGridView_Jugadores As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label_Ronda As System.Windows.Forms.Label
    Friend WithEvents Label_Jugador As System.Windows.Forms.Label
    Friend WithEvents Label_Pregunta As System.Windows.Forms.Label
    Friend WithEvents CheckBox_Respuesta1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Respuesta2 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Respuesta3 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_Respuesta4 As System.Windows.Forms.CheckBox
    Friend WithEvents Label_Timer As System.Windows.Forms.Label
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem_About As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBox_Iniciar As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox_Salir As System.Windows.Forms.PictureBox
    Friend WithEvents ToolStripMenuItem_Actualizar As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBox_Reiniciar As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox_Jugar As System.Windows.Forms.PictureBox
    Friend WithEvents Número As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Jugadores As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Puntaje As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Correctas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Incorrectas As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip

End Class
