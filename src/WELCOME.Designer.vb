<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WELCOME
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(WELCOME))
        Me.Label_Info = New System.Windows.Forms.Label()
        Me.Label_Prohibido = New System.Windows.Forms.Label()
        Me.Label_Creador = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label_Preguntas = New System.Windows.Forms.Label()
        Me.PictureBox_Salir = New System.Windows.Forms.PictureBox()
        Me.PictureBox_Entrar = New System.Windows.Forms.PictureBox()
        Me.PictureBox_Title = New System.Windows.Forms.PictureBox()
        Me.ToolTip = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.PictureBox_Salir, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Entrar, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox_Title, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label_Info
        '
        Me.Label_Info.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Info.ForeColor = System.Drawing.Color.White
        Me.Label_Info.Location = New System.Drawing.Point(12, 400)
        Me.Label_Info.Name = "Label_Info"
        Me.Label_Info.Size = New System.Drawing.Size(756, 50)
        Me.Label_Info.TabIndex = 3
        Me.Label_Info.Text = "Pulsar sobre el botón Entrar para comenzar el juego"
        Me.Label_Info.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Prohibido
        '
        Me.Label_Prohibido.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label_Prohibido.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Prohibido.ForeColor = System.Drawing.Color.Red
        Me.Label_Prohibido.Location = New System.Drawing.Point(12, 450)
        Me.Label_Prohibido.Name = "Label_Prohibido"
        Me.Label_Prohibido.Size = New System.Drawing.Size(756, 23)
        Me.Label_Prohibido.TabIndex = 4
        Me.Label_Prohibido.Text = "Copia Ilegal  Prohibida"
        Me.Label_Prohibido.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Creador
        '
        Me.Label_Creador.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Creador.ForeColor = System.Drawing.Color.White
        Me.Label_Creador.Location = New System.Drawing.Point(12, 500)
        Me.Label_Creador.Name = "Label_Creador"
        Me.Label_Creador.Size = New System.Drawing.Size(756, 23)
        Me.Label_Creador.TabIndex = 5
        Me.Label_Creador.Text = "Creador: BrariLio"
        Me.Label_Creador.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(12, 523)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(756, 23)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Server EvdeTec  -  https://server.example"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Preguntas
        '
        Me.Label_Preguntas.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Label_Preguntas.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Preguntas.ForeColor = System.Drawing.Color.Lime
        Me.Label_Preguntas.Location = New System.Drawing.Point(12, 267)
        Me.Label_Preguntas.Name = "Label_Preguntas"
        Me.Label_Preguntas.Size = New System.Drawing.Size(756, 23)
        Me.Label_Preguntas.TabIndex = 7
        Me.Label_Preguntas.Text = "Trivia: X Preguntas activas"
        Me.Label_Preguntas.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PictureBox_Salir
        '
        Me.PictureBox_Salir.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox_Salir.Image = My.Resources.Resources.Img_Salir
        Me.PictureBox_Salir.Location = New System.Drawing.Point(460, 318)
        Me.PictureBox_Salir.Name = "PictureBox_Salir"
        Me.PictureBox_Salir.Size = New System.Drawing.Size(123, 50)
        Me.PictureBox_Salir.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox_Salir.TabIndex = 2
        Me.PictureBox_Salir.TabStop = False
        '
        'PictureBox_Entrar
        '
        Me.PictureBox_Entrar.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox_Entrar.Image = My.Resources.Resources.Img_Entrar
        Me.PictureBox_Entrar.Location = New System.Drawing.Point(183, 318)
        Me.PictureBox_Entrar.Name = "PictureBox_Entrar"
        Me.PictureBox_Entrar.Size = New System.Drawing.Size(175, 50)
        Me.PictureBox_Entrar.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox_Entrar.TabIndex = 1
        Me.PictureBox_Entrar.TabStop = False
        '
        'PictureBox_Title
        '
        Me.PictureBox_Title.Image = My.Resources.Resources.Img_Title
        Me.PictureBox_Title.Location = New System.Drawing.Point(183, 12)
        Me.PictureBox_Title.Name = "PictureBox_Title"
        Me.PictureBox_Title.Size = New System.Drawing.Size(400, 300)
        Me.PictureBox_Title.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox_Title.TabIndex = 0
        Me.PictureBox_Title.TabStop = False
        '
        'WELCOME
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Black
        Me.ClientSize = New System.Drawing.Size(780, 557)
        Me.Controls.Add(Me.Label_Preguntas)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label_Creador)
        Me.Controls.Add(Me.Label_Prohibido)
        Me.Controls.Add(Me.Label_Info)
        Me.Controls.Add(Me.PictureBox_Salir)
        Me.Controls.Add(Me.PictureBox_Entrar)
        Me.Controls.Add(Me.PictureBox_Title)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "WELCOME"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Trivia"
        CType(Me.PictureBox_Salir, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Entrar, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox_Title, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PictureBox_Title As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox_Entrar As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox_Salir As System.Windows.Forms.PictureBox
    Friend WithEvents Label_Info As System.Windows.Forms.Label
    Friend WithEvents Label_Prohibido As System.Windows.Forms.Label
    Friend WithEvents Label_Creador As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label_Preguntas As System.Windows.Forms.Label
    Friend WithEvents ToolTip As System.Windows.Forms.ToolTip
End Class
