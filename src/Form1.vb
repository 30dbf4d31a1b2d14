Public Class Form1
    Private Declare Function GetAsyncKeyState Lib "user32" (ByVal vKey As Integer) As Short

    ' Each key's state at the previous tick, by virtual-key code.
    Private giu(255) As Boolean

    ' Loaded once, so the tray icon is replaced only when the state changes.
    Private ReadOnly icoSetup As Icon = My.Resources.BTyellow
    Private ReadOnly icoAttivo As Icon = My.Resources.BTred
    Private ReadOnly icoSpento As Icon = My.Resources.BTgray

    ''' <summary>
    ''' Main only hides Form1 and never shows it, so Load never runs: the tray icon is set here.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        aggiornaIcona()
    End Sub

    ''' <summary>
    ''' Yellow while Setup is open, red while the macros are armed, grey while they are off.
    ''' </summary>
    Private Sub aggiornaIcona()
        Dim icona As Icon = icoSpento
        If mStop Then
            icona = icoSetup
        ElseIf mActive Then
            icona = icoAttivo
        End If
        If NotifyIcon1.Icon IsNot icona Then NotifyIcon1.Icon = icona
        Mnu_attivo.Checked = mActive
    End Sub

    ''' <summary>
    ''' The key listener: polls every key, wherever the focus is, and hands on each change.
    ''' </summary>
    Private Sub Timer1_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If mQuit Then
            Timer1.Enabled = False
            Exit Sub
        End If
        ' Setup and the Attivo item change the state elsewhere; the icon follows it here.
        aggiornaIcona()
        Dim k, n As Integer
        ' Codes below 8 are mouse buttons. ShiftKey, ControlKey and Menu are Shift, Ctrl and Alt of
        ' either side, which are read as their left and right keys, LShiftKey to RMenu.
        For k = 8 To 255
            If k >= Keys.ShiftKey And k <= Keys.Menu Then Continue For
            Dim premuto As Boolean = GetAsyncKeyState(k) < 0
            If premuto = giu(k) Then Continue For
            giu(k) = premuto
            If premuto Then
                ShowinPlancia(k, 1)
                If mStop Then
                    For n = 1 To 3
                        If mykey(n) = "read" Then mykey(n) = CStr(k)
                    Next
                    Form2.keysend()
                Else
                    checkMacro(k)
                End If
            Else
                ShowinPlancia(k, 0)
            End If
        Next
    End Sub

    Private Sub Mnu_setup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnu_setup.Click
        Form2.Show()
    End Sub

    Private Sub Mnu_player_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnu_player.Click
        Form3.Show()
    End Sub

    Private Sub Mnu_attivo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnu_attivo.Click
        mActive = Not mActive
    End Sub

    Private Sub Mnu_esci_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnu_esci.Click
        mQuit = True
        NotifyIcon1.Visible = False
        Application.Exit()
    End Sub
End Class
