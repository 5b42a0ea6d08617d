<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BOX
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(BOX))
        Me.Label_Text1 = New System.Windows.Forms.Label()
        Me.Label_Text2 = New System.Windows.Forms.Label()
        Me.Label_Text3 = New System.Windows.Forms.Label()
        Me.Label_Text4 = New System.Windows.Forms.Label()
        Me.Label_Text5 = New System.Windows.Forms.Label()
        Me.Label_Text6 = New System.Windows.Forms.Label()
        Me.Label_Text7 = New System.Windows.Forms.Label()
        Me.Label_Text8 = New System.Windows.Forms.Label()
        Me.Label_Text0 = New System.Windows.Forms.Label()
        Me.TextBox_Codigo = New System.Windows.Forms.TextBox()
        Me.TextBox_Licencia = New System.Windows.Forms.TextBox()
        Me.TextBox_Enlace = New System.Windows.Forms.TextBox()
        Me.ProgressBar_Download = New System.Windows.Forms.ProgressBar()
        Me.TextBox_Jugadores = New System.Windows.Forms.TextBox()
        Me.TextBox_Preguntas = New System.Windows.Forms.TextBox()
        Me.TextBox_Segundos = New System.Windows.Forms.TextBox()
        Me.TextBox_Nombre = New System.Windows.Forms.TextBox()
        Me.PictureBox_Continuar = New System.Windows.Forms.PictureBox()
        Me.PictureBox_Si = New System.Windows.Forms.PictureBox()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.PictureBox_Continuar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Si, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label_Text1
        '
        Me.Label_Text1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Text1.Font = New System.Drawing.Font("Arial Narrow", 24.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Text1.ForeColor = System.Drawing.Color.White
        Me.Label_Text1.Location = New System.Drawing.Point(12, 47)
        Me.Label_Text1.Name = "Label_Text1"
        Me.Label_Text1.Size = New System.Drawing.Size(600, 38)
        Me.Label_Text1.TabIndex = 2
        Me.Label_Text1.Text = "Label1"
        Me.Label_Text1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_Text1.Visible = False
        '
        'Label_Text2
        '
        Me.Label_Text2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Text2.Font = New System.Drawing.Font("Arial Narrow", 24.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Text2.ForeColor = System.Drawing.Color.White
        Me.Label_Text2.Location = New System.Drawing.Point(12, 85)
        Me.Label_Text2.Name = "Label_Text2"
        Me.Label_Text2.Size = New System.Drawing.Size(600, 38)
        Me.Label_Text2.TabIndex = 3
        Me.Label_Text2.Text = "Label1"
        Me.Label_Text2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_Text2.Visible = False
        '
        'Label_Text3
        '
        Me.Label_Text3.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Text3.Font = New System.Drawing.Font("Arial Narrow", 24.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Text3.ForeColor = System.Drawing.Color.White
        Me.Label_Text3.Location = New System.Drawing.Point(12, 123)
        Me.Label_Text3.Name = "Label_Text3"
        Me.Label_Text3.Size = New System.Drawing.Size(600, 38)
        Me.Label_Text3.TabIndex = 4
        Me.Label_Text3.Text = "Label1"
        Me.Label_Text3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_Text3.Visible = False
        '
        'Label_Text4
        '
        Me.Label_Text4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Text4.Font = New System.Drawing.Font("Arial Narrow", 24.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Text4.ForeColor = System.Drawing.Color.White
        Me.Label_Text4.Location = New System.Drawing.Point(12, 161)
        Me.Label_Text4.Name = "Label_Text4"
        Me.Label_Text4.Size = New System.Drawing.Size(600, 38)
        Me.Label_Text4.TabIndex = 5
        Me.Label_Text4.Text = "Label1"
        Me.Label_Text4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_Text4.Visible = False
        '
        'Label_Text5
        '
        Me.Label_Text5.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Text5.Font = New System.Drawing.Font("Arial Narrow", 24.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Text5.ForeColor = System.Drawing.Color.White
        Me.Label_Text5.Location = New System.Drawing.Point(12, 199)
        Me.Label_Text5.Name = "Label_Text5"
        Me.Label_Text5.Size = New System.Drawing.Size(600, 38)
        Me.Label_Text5.TabIndex = 6
        Me.Label_Text5.Text = "Label1"
        Me.Label_Text5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_Text5.Visible = False
        '
        'Label_Text6
        '
        Me.Label_Text6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Text6.Font = New System.Drawing.Font("Arial Narrow", 24.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Text6.ForeColor = System.Drawing.Color.White
        Me.Label_Text6.Location = New System.Drawing.Point(12, 237)
        Me.Label_Text6.Name = "Label_Text6"
        Me.Label_Text6.Size = New System.Drawing.Size(600, 38)
        Me.Label_Text6.TabIndex = 7
        Me.Label_Text6.Text = "Label1"
        Me.Label_Text6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_Text6.Visible = False
        '
        'Label_Text7
        '
        Me.Label_Text7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Text7.Font = New System.Drawing.Font("Arial Narrow", 24.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Text7.ForeColor = System.Drawing.Color.White
        Me.Label_Text7.Location = New System.Drawing.Point(12, 275)
        Me.Label_Text7.Name = "Label_Text7"
        Me.Label_Text7.Size = New System.Drawing.Size(600, 38)
        Me.Label_Text7.TabIndex = 8
        Me.Label_Text7.Text = "Label1"
        Me.Label_Text7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_Text7.Visible = False
        '
        'Label_Text8
        '
        Me.Label_Text8.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Text8.Font = New System.Drawing.Font("Arial Narrow", 24.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Text8.ForeColor = System.Drawing.Color.White
        Me.Label_Text8.Location = New System.Drawing.Point(12, 313)
        Me.Label_Text8.Name = "Label_Text8"
        Me.Label_Text8.Size = New System.Drawing.Size(600, 38)
        Me.Label_Text8.TabIndex = 9
        Me.Label_Text8.Text = "Label1"
        Me.Label_Text8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_Text8.Visible = False
        '
        'Label_Text0
        '
        Me.Label_Text0.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label_Text0.Font = New System.Drawing.Font("Arial Narrow", 24.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Text0.ForeColor = System.Drawing.Color.White
        Me.Label_Text0.Location = New System.Drawing.Point(12, 9)
        Me.Label_Text0.Name = "Label_Text0"
        Me.Label_Text0.Size = New System.Drawing.Size(600, 38)
        Me.Label_Text0.TabIndex = 10
        Me.Label_Text0.Text = "Label1"
        Me.Label_Text0.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_Text0.Visible = False
        '
        'TextBox_Codigo
        '
        Me.TextBox_Codigo.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Codigo.Location = New System.Drawing.Point(12, 47)
        Me.TextBox_Codigo.Name = "TextBox_Codigo"
        Me.TextBox_Codigo.ReadOnly = True
        Me.TextBox_Codigo.Size = New System.Drawing.Size(600, 26)
        Me.TextBox_Codigo.TabIndex = 11
        Me.TextBox_Codigo.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox_Codigo.Visible = False
        '
        'TextBox_Licencia
        '
        Me.TextBox_Licencia.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Licencia.Location = New System.Drawing.Point(12, 161)
        Me.TextBox_Licencia.Name = "TextBox_Licencia"
        Me.TextBox_Licencia.Size = New System.Drawing.Size(600, 26)
        Me.TextBox_Licencia.TabIndex = 12
        Me.TextBox_Licencia.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox_Licencia.Visible = False
        '
        'TextBox_Enlace
        '
        Me.TextBox_Enlace.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Enlace.Location = New System.Drawing.Point(12, 275)
        Me.TextBox_Enlace.Name = "TextBox_Enlace"
        Me.TextBox_Enlace.ReadOnly = True
        Me.TextBox_Enlace.Size = New System.Drawing.Size(600, 26)
        Me.TextBox_Enlace.TabIndex = 13
        Me.TextBox_Enlace.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox_Enlace.Visible = False
        '
        'ProgressBar_Download
        '
        Me.ProgressBar_Download.Location = New System.Drawing.Point(12, 47)
        Me.ProgressBar_Download.Name = "ProgressBar_Download"
        Me.ProgressBar_Download.Size = New System.Drawing.Size(600, 23)
        Me.ProgressBar_Download.TabIndex = 14
        Me.ProgressBar_Download.Visible = False
        '
        'TextBox_Jugadores
        '
        Me.TextBox_Jugadores.Font = New System.Drawing.Font("Arial Narrow", 50.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Jugadores.Location = New System.Drawing.Point(12, 123)
        Me.TextBox_Jugadores.MaxLength = 3
        Me.TextBox_Jugadores.Name = "TextBox_Jugadores"
        Me.TextBox_Jugadores.Size = New System.Drawing.Size(110, 83)
        Me.TextBox_Jugadores.TabIndex = 15
        Me.TextBox_Jugadores.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox_Jugadores.Visible = False
        '
        'TextBox_Preguntas
        '
        Me.TextBox_Preguntas.Font = New System.Drawing.Font("Arial Narrow", 50.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Preguntas.Location = New System.Drawing.Point(128, 123)
        Me.TextBox_Preguntas.MaxLength = 3
        Me.TextBox_Preguntas.Name = "TextBox_Preguntas"
        Me.TextBox_Preguntas.Size = New System.Drawing.Size(110, 83)
        Me.TextBox_Preguntas.TabIndex = 16
        Me.TextBox_Preguntas.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox_Preguntas.Visible = False
        '
        'TextBox_Segundos
        '
        Me.TextBox_Segundos.Font = New System.Drawing.Font("Arial Narrow", 50.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Segundos.Location = New System.Drawing.Point(244, 123)
        Me.TextBox_Segundos.MaxLength = 2
        Me.TextBox_Segundos.Name = "TextBox_Segundos"
        Me.TextBox_Segundos.Size = New System.Drawing.Size(110, 83)
        Me.TextBox_Segundos.TabIndex = 17
        Me.TextBox_Segundos.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox_Segundos.Visible = False
        '
        'TextBox_Nombre
        '
        Me.TextBox_Nombre.Font = New System.Drawing.Font("Arial Narrow", 50.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Nombre.Location = New System.Drawing.Point(287, 123)
        Me.TextBox_Nombre.Name = "TextBox_Nombre"
        Me.TextBox_Nombre.Size = New System.Drawing.Size(325, 83)
        Me.TextBox_Nombre.TabIndex = 18
        Me.TextBox_Nombre.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.TextBox_Nombre.Visible = False
        '
        'PictureBox_Continuar
        '
        Me.PictureBox_Continuar.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox_Continuar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox_Continuar.Image = Global.Trivia.My.Resources.Resources.Img_Continuar
        Me.PictureBox_Continuar.Location = New System.Drawing.Point(12, 372)
        Me.PictureBox_Continuar.Name = "PictureBox_Continuar"
        Me.PictureBox_Continuar.Size = New System.Drawing.Size(262, 57)
        Me.PictureBox_Continuar.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox_Continuar.TabIndex = 1
        Me.PictureBox_Continuar.TabStop = False
        Me.PictureBox_Continuar.Visible = False
        '
        'PictureBox_Si
        '
        Me.PictureBox_Si.Image = Global.Trivia.My.Resources.Resources.Img_Si
        Me.PictureBox_Si.Location = New System.Drawing.Point(280, 372)
        Me.PictureBox_Si.Name = "PictureBox_Si"
        Me.PictureBox_Si.Size = New System.Drawing.Size(40, 57)
        Me.PictureBox_Si.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox_Si.TabIndex = 19
        Me.PictureBox_Si.TabStop = False
        Me.PictureBox_Si.Visible = False
        '
        'BOX
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.ClientSize = New System.Drawing.Size(624, 441)
        Me.Controls.Add(Me.PictureBox_Si)
        Me.Controls.Add(Me.TextBox_Nombre)
        Me.Controls.Add(Me.TextBox_Segundos)
        Me.Controls.Add(Me.TextBox_Preguntas)
        Me.Controls.Add(Me.TextBox_Jugadores)
        Me.Controls.Add(Me.ProgressBar_Download)
        Me.Controls.Add(Me.TextBox_Enlace)
        Me.Controls.Add(Me.TextBox_Licencia)
        Me.Controls.Add(Me.TextBox_Codigo)
        Me.Controls.Add(Me.Label_Text0)
        Me.Controls.Add(Me.Label_Text8)
        Me.Controls.Add(Me.Label_Text7)
        Me.Controls.Add(Me.Label_Text6)
        Me.Controls.Add(Me.Label_Text5)
        Me.Controls.Add(Me.Label_Text4)
        Me.Controls.Add(Me.Label_Text3)
        Me.Controls.Add(Me.Label_Text2)
        Me.Controls.Add(Me.Label_Text1)
        Me.Controls.Add(Me.PictureBox_Continuar)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form3"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Forma 3"
        CType(Me.PictureBox_Continuar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Si, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox_Continuar As System.Windows.Forms.PictureBox
    Friend WithEvents Label_Text1 As System.Windows.Forms.Label
    Friend WithEvents Label_Text2 As System.Windows.Forms.Label
    Friend WithEvents Label_Text3 As System.Windows.Forms.Label
    Friend WithEvents Label_Text4 As System.Windows.Forms.Label
    Friend WithEvents Label_Text5 As System.Windows.Forms.Label
    Friend WithEvents Label_Text6 As System.Windows.Forms.Label
    Friend WithEvents Label_Text7 As System.Windows.Forms.Label
    Friend WithEvents Label_Text8 As System.Windows.Forms.Label
    Friend WithEvents Label_Text0 As System.Windows.Forms.Label
    Friend WithEvents TextBox_Codigo As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Licencia As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Enlace As System.Windows.Forms.TextBox
    Friend WithEvents ProgressBar_Download As System.Windows.Forms.ProgressBar
    Friend WithEvents TextBox_Jugadores As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Preguntas As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Segundos As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Nombre As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox_Si As System.Windows.Forms.PictureBox
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
End Class
