<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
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
        Me.components = New System.ComponentModel.Container
        Me.NotifyIcon1 = New System.Windows.Forms.NotifyIcon(Me.components)
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Mnu_setup = New System.Windows.Forms.ToolStripMenuItem
        Me.Mnu_player = New System.Windows.Forms.ToolStripMenuItem
        Me.Mnu_attivo = New System.Windows.Forms.ToolStripMenuItem
        Me.Mnu_esci = New System.Windows.Forms.ToolStripMenuItem
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'NotifyIcon1
        '
        Me.NotifyIcon1.ContextMenuStrip = Me.ContextMenuStrip1
        Me.NotifyIcon1.Text = "GameZButton"
        Me.NotifyIcon1.Visible = True
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Mnu_setup, Me.Mnu_player, Me.Mnu_attivo, Me.Mnu_esci})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(135, 92)
        '
        'Mnu_setup
        '
        Me.Mnu_setup.Name = "Mnu_setup"
        Me.Mnu_setup.Size = New System.Drawing.Size(134, 22)
        Me.Mnu_setup.Text = "Setup"
        '
        'Mnu_player
        '
        Me.Mnu_player.Name = "Mnu_player"
        Me.Mnu_player.Size = New System.Drawing.Size(134, 22)
        Me.Mnu_player.Text = "Player test"
        '
        'Mnu_attivo
        '
        Me.Mnu_attivo.Name = "Mnu_attivo"
        Me.Mnu_attivo.Size = New System.Drawing.Size(134, 22)
        Me.Mnu_attivo.Text = "Attivo"
        '
        'Mnu_esci
        '
        Me.Mnu_esci.Name = "Mnu_esci"
        Me.Mnu_esci.Size = New System.Drawing.Size(134, 22)
        Me.Mnu_esci.Text = "Esci"
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 20
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(120, 40)
        Me.Name = "Form1"
        Me.ShowInTaskbar = False
        Me.Text = "GameZButton"
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents NotifyIcon1 As System.Windows.Forms.NotifyIcon
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Mnu_setup As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mnu_player As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mnu_attivo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Mnu_esci As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
