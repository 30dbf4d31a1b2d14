<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form3
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form3))
        Me.Picpl1 = New System.Windows.Forms.PictureBox()
        Me.Picpl2 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Picjoy1 = New System.Windows.Forms.PictureBox()
        Me.Picjoy2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox5 = New System.Windows.Forms.PictureBox()
        Me.PictureBox6 = New System.Windows.Forms.PictureBox()
        Me.Psw1 = New System.Windows.Forms.PictureBox()
        Me.Pic1p = New System.Windows.Forms.PictureBox()
        Me.Psw2 = New System.Windows.Forms.PictureBox()
        Me.Psw3 = New System.Windows.Forms.PictureBox()
        Me.Psw6 = New System.Windows.Forms.PictureBox()
        Me.Psw5 = New System.Windows.Forms.PictureBox()
        Me.Psw4 = New System.Windows.Forms.PictureBox()
        Me.Psw6b = New System.Windows.Forms.PictureBox()
        Me.Psw5b = New System.Windows.Forms.PictureBox()
        Me.Psw4b = New System.Windows.Forms.PictureBox()
        Me.Psw3b = New System.Windows.Forms.PictureBox()
        Me.Psw2b = New System.Windows.Forms.PictureBox()
        Me.Psw1b = New System.Windows.Forms.PictureBox()
        Me.Pic2p = New System.Windows.Forms.PictureBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.Piccoin1 = New System.Windows.Forms.PictureBox()
        Me.Piccoin2 = New System.Windows.Forms.PictureBox()
        CType(Me.Picpl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picpl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picjoy1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Picjoy2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Psw1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic1p, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Psw2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Psw3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Psw6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Psw5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Psw4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Psw6b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Psw5b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Psw4b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Psw3b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Psw2b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Psw1b, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Pic2p, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Piccoin1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Piccoin2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Picpl1
        '
        Me.Picpl1.Image = CType(resources.GetObject("Picpl1.Image"), System.Drawing.Image)
        Me.Picpl1.Location = New System.Drawing.Point(12, 10)
        Me.Picpl1.Name = "Picpl1"
        Me.Picpl1.Size = New System.Drawing.Size(415, 204)
        Me.Picpl1.TabIndex = 0
        Me.Picpl1.TabStop = False
        '
        'Picpl2
        '
        Me.Picpl2.Image = CType(resources.GetObject("Picpl2.Image"), System.Drawing.Image)
        Me.Picpl2.Location = New System.Drawing.Point(433, 10)
        Me.Picpl2.Name = "Picpl2"
        Me.Picpl2.Size = New System.Drawing.Size(415, 204)
        Me.Picpl2.TabIndex = 1
        Me.Picpl2.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Blue
        Me.Label1.Location = New System.Drawing.Point(13, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(61, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "Player1"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(434, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(61, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Player2"
        '
        'Picjoy1
        '
        Me.Picjoy1.Image = CType(resources.GetObject("Picjoy1.Image"), System.Drawing.Image)
        Me.Picjoy1.Location = New System.Drawing.Point(46, 75)
        Me.Picjoy1.Name = "Picjoy1"
        Me.Picjoy1.Size = New System.Drawing.Size(76, 77)
        Me.Picjoy1.TabIndex = 4
        Me.Picjoy1.TabStop = False
        '
        'Picjoy2
        '
        Me.Picjoy2.Image = CType(resources.GetObject("Picjoy2.Image"), System.Drawing.Image)
        Me.Picjoy2.Location = New System.Drawing.Point(467, 75)
        Me.Picjoy2.Name = "Picjoy2"
        Me.Picjoy2.Size = New System.Drawing.Size(76, 77)
        Me.Picjoy2.TabIndex = 5
        Me.Picjoy2.TabStop = False
        '
        'PictureBox5
        '
        Me.PictureBox5.Image = CType(resources.GetObject("PictureBox5.Image"), System.Drawing.Image)
        Me.PictureBox5.Location = New System.Drawing.Point(48, 220)
        Me.PictureBox5.Name = "PictureBox5"
        Me.PictureBox5.Size = New System.Drawing.Size(74, 74)
        Me.PictureBox5.TabIndex = 6
        Me.PictureBox5.TabStop = False
        '
        'PictureBox6
        '
        Me.PictureBox6.Image = CType(resources.GetObject("PictureBox6.Image"), System.Drawing.Image)
        Me.PictureBox6.Location = New System.Drawing.Point(733, 220)
        Me.PictureBox6.Name = "PictureBox6"
        Me.PictureBox6.Size = New System.Drawing.Size(74, 74)
        Me.PictureBox6.TabIndex = 7
        Me.PictureBox6.TabStop = False
        '
        'Psw1
        '
        Me.Psw1.Image = CType(resources.GetObject("Psw1.Image"), System.Drawing.Image)
        Me.Psw1.Location = New System.Drawing.Point(179, 113)
        Me.Psw1.Name = "Psw1"
        Me.Psw1.Size = New System.Drawing.Size(74, 74)
        Me.Psw1.TabIndex = 8
        Me.Psw1.TabStop = False
        Me.Psw1.Visible = False
        '
        'Pic1p
        '
        Me.Pic1p.Image = CType(resources.GetObject("Pic1p.Image"), System.Drawing.Image)
        Me.Pic1p.Location = New System.Drawing.Point(48, 220)
        Me.Pic1p.Name = "Pic1p"
        Me.Pic1p.Size = New System.Drawing.Size(74, 74)
        Me.Pic1p.TabIndex = 9
        Me.Pic1p.TabStop = False
        Me.Pic1p.Visible = False
        '
        'Psw2
        '
        Me.Psw2.Image = CType(resources.GetObject("Psw2.Image"), System.Drawing.Image)
        Me.Psw2.Location = New System.Drawing.Point(263, 96)
        Me.Psw2.Name = "Psw2"
        Me.Psw2.Size = New System.Drawing.Size(74, 74)
        Me.Psw2.TabIndex = 10
        Me.Psw2.TabStop = False
        Me.Psw2.Visible = False
        '
        'Psw3
        '
        Me.Psw3.Image = CType(resources.GetObject("Psw3.Image"), System.Drawing.Image)
        Me.Psw3.Location = New System.Drawing.Point(342, 97)
        Me.Psw3.Name = "Psw3"
        Me.Psw3.Size = New System.Drawing.Size(74, 74)
        Me.Psw3.TabIndex = 11
        Me.Psw3.TabStop = False
        Me.Psw3.Visible = False
        '
        'Psw6
        '
        Me.Psw6.Image = CType(resources.GetObject("Psw6.Image"), System.Drawing.Image)
        Me.Psw6.Location = New System.Drawing.Point(342, 19)
        Me.Psw6.Name = "Psw6"
        Me.Psw6.Size = New System.Drawing.Size(74, 74)
        Me.Psw6.TabIndex = 14
        Me.Psw6.TabStop = False
        Me.Psw6.Visible = False
        '
        'Psw5
        '
        Me.Psw5.Image = CType(resources.GetObject("Psw5.Image"), System.Drawing.Image)
        Me.Psw5.Location = New System.Drawing.Point(263, 18)
        Me.Psw5.Name = "Psw5"
        Me.Psw5.Size = New System.Drawing.Size(74, 74)
        Me.Psw5.TabIndex = 13
        Me.Psw5.TabStop = False
        Me.Psw5.Visible = False
        '
        'Psw4
        '
        Me.Psw4.Image = CType(resources.GetObject("Psw4.Image"), System.Drawing.Image)
        Me.Psw4.Location = New System.Drawing.Point(179, 35)
        Me.Psw4.Name = "Psw4"
        Me.Psw4.Size = New System.Drawing.Size(74, 74)
        Me.Psw4.TabIndex = 12
        Me.Psw4.TabStop = False
        Me.Psw4.Visible = False
        '
        'Psw6b
        '
        Me.Psw6b.Image = CType(resources.GetObject("Psw6b.Image"), System.Drawing.Image)
        Me.Psw6b.Location = New System.Drawing.Point(763, 19)
        Me.Psw6b.Name = "Psw6b"
        Me.Psw6b.Size = New System.Drawing.Size(74, 74)
        Me.Psw6b.TabIndex = 20
        Me.Psw6b.TabStop = False
        Me.Psw6b.Visible = False
        '
        'Psw5b
        '
        Me.Psw5b.Image = CType(resources.GetObject("Psw5b.Image"), System.Drawing.Image)
        Me.Psw5b.Location = New System.Drawing.Point(684, 18)
        Me.Psw5b.Name = "Psw5b"
        Me.Psw5b.Size = New System.Drawing.Size(74, 74)
        Me.Psw5b.TabIndex = 19
        Me.Psw5b.TabStop = False
        Me.Psw5b.Visible = False
        '
        'Psw4b
        '
        Me.Psw4b.Image = CType(resources.GetObject("Psw4b.Image"), System.Drawing.Image)
        Me.Psw4b.Location = New System.Drawing.Point(600, 35)
        Me.Psw4b.Name = "Psw4b"
        Me.Psw4b.Size = New System.Drawing.Size(74, 74)
        Me.Psw4b.TabIndex = 18
        Me.Psw4b.TabStop = False
        Me.Psw4b.Visible = False
        '
        'Psw3b
        '
        Me.Psw3b.Image = CType(resources.GetObject("Psw3b.Image"), System.Drawing.Image)
        Me.Psw3b.Location = New System.Drawing.Point(763, 97)
        Me.Psw3b.Name = "Psw3b"
        Me.Psw3b.Size = New System.Drawing.Size(74, 74)
        Me.Psw3b.TabIndex = 17
        Me.Psw3b.TabStop = False
        Me.Psw3b.Visible = False
        '
        'Psw2b
        '
        Me.Psw2b.Image = CType(resources.GetObject("Psw2b.Image"), System.Drawing.Image)
        Me.Psw2b.Location = New System.Drawing.Point(684, 96)
        Me.Psw2b.Name = "Psw2b"
        Me.Psw2b.Size = New System.Drawing.Size(74, 74)
        Me.Psw2b.TabIndex = 16
        Me.Psw2b.TabStop = False
        Me.Psw2b.Visible = False
        '
        'Psw1b
        '
        Me.Psw1b.Image = CType(resources.GetObject("Psw1b.Image"), System.Drawing.Image)
        Me.Psw1b.Location = New System.Drawing.Point(600, 113)
        Me.Psw1b.Name = "Psw1b"
        Me.Psw1b.Size = New System.Drawing.Size(74, 74)
        Me.Psw1b.TabIndex = 15
        Me.Psw1b.TabStop = False
        Me.Psw1b.Visible = False
        '
        'Pic2p
        '
        Me.Pic2p.Image = CType(resources.GetObject("Pic2p.Image"), System.Drawing.Image)
        Me.Pic2p.Location = New System.Drawing.Point(733, 220)
        Me.Pic2p.Name = "Pic2p"
        Me.Pic2p.Size = New System.Drawing.Size(74, 74)
        Me.Pic2p.TabIndex = 21
        Me.Pic2p.TabStop = False
        Me.Pic2p.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(363, 220)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(64, 64)
        Me.PictureBox1.TabIndex = 22
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = CType(resources.GetObject("PictureBox2.Image"), System.Drawing.Image)
        Me.PictureBox2.Location = New System.Drawing.Point(433, 220)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(64, 64)
        Me.PictureBox2.TabIndex = 23
        Me.PictureBox2.TabStop = False
        '
        'Piccoin1
        '
        Me.Piccoin1.Image = CType(resources.GetObject("Piccoin1.Image"), System.Drawing.Image)
        Me.Piccoin1.Location = New System.Drawing.Point(363, 220)
        Me.Piccoin1.Name = "Piccoin1"
        Me.Piccoin1.Size = New System.Drawing.Size(64, 64)
        Me.Piccoin1.TabIndex = 24
        Me.Piccoin1.TabStop = False
        Me.Piccoin1.Visible = False
        '
        'Piccoin2
        '
        Me.Piccoin2.Image = CType(resources.GetObject("Piccoin2.Image"), System.Drawing.Image)
        Me.Piccoin2.Location = New System.Drawing.Point(433, 220)
        Me.Piccoin2.Name = "Piccoin2"
        Me.Piccoin2.Size = New System.Drawing.Size(64, 64)
        Me.Piccoin2.TabIndex = 25
        Me.Piccoin2.TabStop = False
        Me.Piccoin2.Visible = False
        '
        'Form3
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(859, 305)
        Me.Controls.Add(Me.Piccoin2)
        Me.Controls.Add(Me.Piccoin1)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Pic2p)
        Me.Controls.Add(Me.Psw6b)
        Me.Controls.Add(Me.Psw5b)
        Me.Controls.Add(Me.Psw4b)
        Me.Controls.Add(Me.Psw3b)
        Me.Controls.Add(Me.Psw2b)
        Me.Controls.Add(Me.Psw1b)
        Me.Controls.Add(Me.Psw6)
        Me.Controls.Add(Me.Psw5)
        Me.Controls.Add(Me.Psw4)
        Me.Controls.Add(Me.Psw3)
        Me.Controls.Add(Me.Psw2)
        Me.Controls.Add(Me.Pic1p)
        Me.Controls.Add(Me.Psw1)
        Me.Controls.Add(Me.PictureBox6)
        Me.Controls.Add(Me.PictureBox5)
        Me.Controls.Add(Me.Picjoy2)
        Me.Controls.Add(Me.Picjoy1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Picpl2)
        Me.Controls.Add(Me.Picpl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "Form3"
        Me.Text = "Player test"
        CType(Me.Picpl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picpl2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picjoy1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Picjoy2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Psw1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic1p, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Psw2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Psw3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Psw6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Psw5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Psw4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Psw6b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Psw5b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Psw4b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Psw3b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Psw2b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Psw1b, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Pic2p, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Piccoin1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Piccoin2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Picpl1 As System.Windows.Forms.PictureBox
    Friend WithEvents Picpl2 As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Picjoy1 As System.Windows.Forms.PictureBox
    Friend WithEvents Picjoy2 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox5 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox6 As System.Windows.Forms.PictureBox
    Friend WithEvents Psw1 As System.Windows.Forms.PictureBox
    Friend WithEvents Pic1p As System.Windows.Forms.PictureBox
    Friend WithEvents Psw2 As System.Windows.Forms.PictureBox
    Friend WithEvents Psw3 As System.Windows.Forms.PictureBox
    Friend WithEvents Psw6 As System.Windows.Forms.PictureBox
    Friend WithEvents Psw5 As System.Windows.Forms.PictureBox
    Friend WithEvents Psw4 As System.Windows.Forms.PictureBox
    Friend WithEvents Psw6b As System.Windows.Forms.PictureBox
    Friend WithEvents Psw5b As System.Windows.Forms.PictureBox
    Friend WithEvents Psw4b As System.Windows.Forms.PictureBox
    Friend WithEvents Psw3b As System.Windows.Forms.PictureBox
    Friend WithEvents Psw2b As System.Windows.Forms.PictureBox
    Friend WithEvents Psw1b As System.Windows.Forms.PictureBox
    Friend WithEvents Pic2p As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents PictureBox2 As System.Windows.Forms.PictureBox
    Friend WithEvents Piccoin1 As System.Windows.Forms.PictureBox
    Friend WithEvents Piccoin2 As System.Windows.Forms.PictureBox
End Class
