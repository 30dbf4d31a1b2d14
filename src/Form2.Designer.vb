<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form2
    Inherits System.Windows.Forms.Form

    'Form esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form2))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.Bt_sfoglia3 = New System.Windows.Forms.Button
        Me.Tb_o3 = New System.Windows.Forms.TextBox
        Me.Cmb_3 = New System.Windows.Forms.ComboBox
        Me.Tb_3 = New System.Windows.Forms.TextBox
        Me.Chk3 = New System.Windows.Forms.CheckBox
        Me.Bt_sfoglia2 = New System.Windows.Forms.Button
        Me.Tb_o2 = New System.Windows.Forms.TextBox
        Me.Cmb_2 = New System.Windows.Forms.ComboBox
        Me.Tb_2 = New System.Windows.Forms.TextBox
        Me.Chk2 = New System.Windows.Forms.CheckBox
        Me.Bt_apply = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Bt_sfoglia1 = New System.Windows.Forms.Button
        Me.Tb_o1 = New System.Windows.Forms.TextBox
        Me.Cmb_1 = New System.Windows.Forms.ComboBox
        Me.Tb_1 = New System.Windows.Forms.TextBox
        Me.Chk1 = New System.Windows.Forms.CheckBox
        Me.OpenFileDialog = New System.Windows.Forms.OpenFileDialog
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Bt_sfoglia3)
        Me.GroupBox1.Controls.Add(Me.Tb_o3)
        Me.GroupBox1.Controls.Add(Me.Cmb_3)
        Me.GroupBox1.Controls.Add(Me.Tb_3)
        Me.GroupBox1.Controls.Add(Me.Chk3)
        Me.GroupBox1.Controls.Add(Me.Bt_sfoglia2)
        Me.GroupBox1.Controls.Add(Me.Tb_o2)
        Me.GroupBox1.Controls.Add(Me.Cmb_2)
        Me.GroupBox1.Controls.Add(Me.Tb_2)
        Me.GroupBox1.Controls.Add(Me.Chk2)
        Me.GroupBox1.Controls.Add(Me.Bt_apply)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.Bt_sfoglia1)
        Me.GroupBox1.Controls.Add(Me.Tb_o1)
        Me.GroupBox1.Controls.Add(Me.Cmb_1)
        Me.GroupBox1.Controls.Add(Me.Tb_1)
        Me.GroupBox1.Controls.Add(Me.Chk1)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(489, 157)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Comandi"
        '
        'Bt_sfoglia3
        '
        Me.Bt_sfoglia3.Enabled = False
        Me.Bt_sfoglia3.Location = New System.Drawing.Point(456, 94)
        Me.Bt_sfoglia3.Name = "Bt_sfoglia3"
        Me.Bt_sfoglia3.Size = New System.Drawing.Size(27, 21)
        Me.Bt_sfoglia3.TabIndex = 19
        Me.Bt_sfoglia3.Text = "..."
        Me.Bt_sfoglia3.UseVisualStyleBackColor = True
        '
        'Tb_o3
        '
        Me.Tb_o3.Enabled = False
        Me.Tb_o3.Location = New System.Drawing.Point(278, 95)
        Me.Tb_o3.Name = "Tb_o3"
        Me.Tb_o3.Size = New System.Drawing.Size(172, 20)
        Me.Tb_o3.TabIndex = 18
        '
        'Cmb_3
        '
        Me.Cmb_3.Enabled = False
        Me.Cmb_3.FormattingEnabled = True
        Me.Cmb_3.Location = New System.Drawing.Point(153, 95)
        Me.Cmb_3.Name = "Cmb_3"
        Me.Cmb_3.Size = New System.Drawing.Size(119, 21)
        Me.Cmb_3.TabIndex = 17
        '
        'Tb_3
        '
        Me.Tb_3.Enabled = False
        Me.Tb_3.Location = New System.Drawing.Point(65, 95)
        Me.Tb_3.Name = "Tb_3"
        Me.Tb_3.Size = New System.Drawing.Size(82, 20)
        Me.Tb_3.TabIndex = 16
        '
        'Chk3
        '
        Me.Chk3.AutoSize = True
        Me.Chk3.Location = New System.Drawing.Point(6, 97)
        Me.Chk3.Name = "Chk3"
        Me.Chk3.Size = New System.Drawing.Size(53, 17)
        Me.Chk3.TabIndex = 15
        Me.Chk3.Text = "Cmd3"
        Me.Chk3.UseVisualStyleBackColor = True
        '
        'Bt_sfoglia2
        '
        Me.Bt_sfoglia2.Enabled = False
        Me.Bt_sfoglia2.Location = New System.Drawing.Point(456, 61)
        Me.Bt_sfoglia2.Name = "Bt_sfoglia2"
        Me.Bt_sfoglia2.Size = New System.Drawing.Size(27, 21)
        Me.Bt_sfoglia2.TabIndex = 14
        Me.Bt_sfoglia2.Text = "..."
        Me.Bt_sfoglia2.UseVisualStyleBackColor = True
        '
        'Tb_o2
        '
        Me.Tb_o2.Enabled = False
        Me.Tb_o2.Location = New System.Drawing.Point(278, 62)
        Me.Tb_o2.Name = "Tb_o2"
        Me.Tb_o2.Size = New System.Drawing.Size(172, 20)
        Me.Tb_o2.TabIndex = 13
        '
        'Cmb_2
        '
        Me.Cmb_2.Enabled = False
        Me.Cmb_2.FormattingEnabled = True
        Me.Cmb_2.Location = New System.Drawing.Point(153, 62)
        Me.Cmb_2.Name = "Cmb_2"
        Me.Cmb_2.Size = New System.Drawing.Size(119, 21)
        Me.Cmb_2.TabIndex = 12
        '
        'Tb_2
        '
        Me.Tb_2.Enabled = False
        Me.Tb_2.Location = New System.Drawing.Point(65, 62)
        Me.Tb_2.Name = "Tb_2"
        Me.Tb_2.Size = New System.Drawing.Size(82, 20)
        Me.Tb_2.TabIndex = 11
        '
        'Chk2
        '
        Me.Chk2.AutoSize = True
        Me.Chk2.Location = New System.Drawing.Point(6, 64)
        Me.Chk2.Name = "Chk2"
        Me.Chk2.Size = New System.Drawing.Size(53, 17)
        Me.Chk2.TabIndex = 10
        Me.Chk2.Text = "Cmd2"
        Me.Chk2.UseVisualStyleBackColor = True
        '
        'Bt_apply
        '
        Me.Bt_apply.Enabled = False
        Me.Bt_apply.Location = New System.Drawing.Point(425, 122)
        Me.Bt_apply.Name = "Bt_apply"
        Me.Bt_apply.Size = New System.Drawing.Size(58, 29)
        Me.Bt_apply.TabIndex = 9
        Me.Bt_apply.Text = "Applica"
        Me.Bt_apply.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label4.Location = New System.Drawing.Point(275, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(46, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Opzione"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label3.Location = New System.Drawing.Point(150, 13)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 13)
        Me.Label3.TabIndex = 7
        Me.Label3.Text = "Azione"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label2.Location = New System.Drawing.Point(62, 13)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(34, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Tasto"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.SystemColors.ActiveCaption
        Me.Label1.Location = New System.Drawing.Point(6, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(34, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Attivo"
        '
        'Bt_sfoglia1
        '
        Me.Bt_sfoglia1.Enabled = False
        Me.Bt_sfoglia1.Location = New System.Drawing.Point(456, 29)
        Me.Bt_sfoglia1.Name = "Bt_sfoglia1"
        Me.Bt_sfoglia1.Size = New System.Drawing.Size(27, 21)
        Me.Bt_sfoglia1.TabIndex = 4
        Me.Bt_sfoglia1.Text = "..."
        Me.Bt_sfoglia1.UseVisualStyleBackColor = True
        '
        'Tb_o1
        '
        Me.Tb_o1.Enabled = False
        Me.Tb_o1.Location = New System.Drawing.Point(278, 30)
        Me.Tb_o1.Name = "Tb_o1"
        Me.Tb_o1.Size = New System.Drawing.Size(172, 20)
        Me.Tb_o1.TabIndex = 3
        '
        'Cmb_1
        '
        Me.Cmb_1.Enabled = False
        Me.Cmb_1.FormattingEnabled = True
        Me.Cmb_1.Location = New System.Drawing.Point(153, 30)
        Me.Cmb_1.Name = "Cmb_1"
        Me.Cmb_1.Size = New System.Drawing.Size(119, 21)
        Me.Cmb_1.TabIndex = 2
        '
        'Tb_1
        '
        Me.Tb_1.Enabled = False
        Me.Tb_1.Location = New System.Drawing.Point(65, 30)
        Me.Tb_1.Name = "Tb_1"
        Me.Tb_1.Size = New System.Drawing.Size(82, 20)
        Me.Tb_1.TabIndex = 1
        '
        'Chk1
        '
        Me.Chk1.AutoSize = True
        Me.Chk1.Location = New System.Drawing.Point(6, 32)
        Me.Chk1.Name = "Chk1"
        Me.Chk1.Size = New System.Drawing.Size(53, 17)
        Me.Chk1.TabIndex = 0
        Me.Chk1.Text = "Cmd1"
        Me.Chk1.UseVisualStyleBackColor = True
        '
        'OpenFileDialog
        '
        Me.OpenFileDialog.Filter = "File eseguibile (*.bat,*.exe)|*.bat;*.exe"
        '
        'Form2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(513, 181)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form2"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Setup"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Bt_sfoglia1 As System.Windows.Forms.Button
    Friend WithEvents Tb_o1 As System.Windows.Forms.TextBox
    Friend WithEvents Cmb_1 As System.Windows.Forms.ComboBox
    Friend WithEvents Tb_1 As System.Windows.Forms.TextBox
    Friend WithEvents Chk1 As System.Windows.Forms.CheckBox
    Friend WithEvents OpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Bt_apply As System.Windows.Forms.Button
    Friend WithEvents Bt_sfoglia2 As System.Windows.Forms.Button
    Friend WithEvents Tb_o2 As System.Windows.Forms.TextBox
    Friend WithEvents Cmb_2 As System.Windows.Forms.ComboBox
    Friend WithEvents Tb_2 As System.Windows.Forms.TextBox
    Friend WithEvents Chk2 As System.Windows.Forms.CheckBox
    Friend WithEvents Bt_sfoglia3 As System.Windows.Forms.Button
    Friend WithEvents Tb_o3 As System.Windows.Forms.TextBox
    Friend WithEvents Cmb_3 As System.Windows.Forms.ComboBox
    Friend WithEvents Tb_3 As System.Windows.Forms.TextBox
    Friend WithEvents Chk3 As System.Windows.Forms.CheckBox
End Class
