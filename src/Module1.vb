''' <summary>
''' Runs as a single-instance program with no visible window that turns key codes into configured
''' actions and mirrors key presses onto a display form. Main reads three command slots from the
''' per-user Visual Basic settings store and keeps the key of each usable slot in actcom, then sets
''' mActive and starts a message loop. checkMacro compares each key code it is given against those
''' keys and runs the matching slot's command: a shutdown, a normal or minimised launch, or a hidden
''' cmd.exe command line. Carattere turns a key code into a readable label, and ShowinPlancia moves
''' or shows controls on Form3 as keys go down and up.
''' </summary>
Module Module1
    ''' <summary>
    ''' checkMacro returns at once while this is False; Main sets it only after the slots are
    ''' loaded.
    ''' </summary>
    Public mActive As Boolean
    Private Declare Function ShellExecute Lib "shell32.dll" Alias _
     "ShellExecuteA" (ByVal hwnd As IntPtr, ByVal lpszOp As String, _
     ByVal lpszFile As String, ByVal lpszParams As String, _
     ByVal lpszDir As String, ByVal FsShowCmd As Integer) As IntPtr

    Private Declare Function GetDesktopWindow Lib "user32" () As IntPtr

    Public mykey(5) As String
    ''' <summary>
    ''' Only indexes 1 to 3 are ever filled, each with a slot's key code as decimal text; a slot
    ''' that fails any check stays Nothing, which never equals a number's text, so that slot can
    ''' never fire.
    ''' </summary>
    Public actcom(5) As String
    Public mStop As Boolean = False
    Public mQuit As Boolean = False
    <STAThread()> _
    Sub Main()
        ' Any process with the same name counts, so a second copy shows the warning and exits
        ' before reading any settings.
        If Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName).Length > 1 Then
            MessageBox.Show("Il programma è già in esecuzione", "Altra istanza rilevata", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' A slot is loaded only when active is True and both key and command are non-empty; the
        ' key must be the decimal key code, because checkMacro compares it with kcode.ToString, so
        ' "112" fires on F1 (Keys.F1 is 112).
        If CBool(GetSetting(Application.ProductName, "cmd1", "active", False)) Then
            If GetSetting(Application.ProductName, "cmd1", "key", "") <> "" Then
                If GetSetting(Application.ProductName, "cmd1", "command", "") <> "" Then
                    actcom(1) = GetSetting(Application.ProductName, "cmd1", "key", "")
                End If
            End If
        End If
        If CBool(GetSetting(Application.ProductName, "cmd2", "active", False)) Then
            If GetSetting(Application.ProductName, "cmd2", "key", "") <> "" Then
                If GetSetting(Application.ProductName, "cmd2", "command", "") <> "" Then
                    actcom(2) = GetSetting(Application.ProductName, "cmd2", "key", "")
                End If
            End If
        End If
        If CBool(GetSetting(Application.ProductName, "cmd3", "active", False)) Then
            If GetSetting(Application.ProductName, "cmd3", "key", "") <> "" Then
                If GetSetting(Application.ProductName, "cmd3", "command", "") <> "" Then
                    actcom(3) = GetSetting(Application.ProductName, "cmd3", "key", "")
                End If
            End If
        End If
        ' Set after all three slots are read so that checkMacro never sees a half-filled actcom.
        mActive = True
        Form1.Hide()
        ' Run with no form keeps a message loop going with no window tied to it, so the process
        ' stays alive after Form1 is hidden until Application.Exit or ExitThread is called.
        System.Windows.Forms.Application.Run()
    End Sub
    ''' <summary>
    ''' Every slot is checked rather than stopping at the first match, so two slots bound to the
    ''' same key both run, in slot order. The command name is read again from settings on each match
    ''' and compared in lower case, and any name not listed below does nothing. The opt setting
    ''' supplies the path or command text.
    ''' </summary>
    Sub checkMacro(ByVal kcode As Long)
        If Not mActive Then Exit Sub
        Dim i As Integer
        Try
            For i = 1 To 3
                If actcom(i) = kcode.ToString Then
                    Select Case LCase(GetSetting(Application.ProductName, "cmd" & i, "command", ""))
                        Case "spegni pc"
                            ' -f closes running programs without asking, and -t 00 gives no delay
                            ' before the shutdown starts.
                            Shell("shutdown -s -f -t 00", Microsoft.VisualBasic.AppWinStyle.Hide)
                        Case "esegui programma"
                            Dim mPath As String = GetSetting(Application.ProductName, "cmd" & i, "opt", "")
                            ' 1 is SW_SHOWNORMAL. The returned handle is not checked, so a path
                            ' that ShellExecute cannot open raises no exception and shows no
                            ' message.
                            ShellExecute(GetDesktopWindow(), "Open", mPath, "", "", 1)
                        Case "esegui prog. minimiz."
                            Dim mPath As String = GetSetting(Application.ProductName, "cmd" & i, "opt", "")
                            ' 7 is SW_SHOWMINNOACTIVE: the window opens minimised and the focus stays put.
                            ShellExecute(GetDesktopWindow(), "Open", mPath, "", "", 7)
                        Case "esegui comando"
                            Dim mComand As String = GetSetting(Application.ProductName, "cmd" & i, "opt", "")
                            ' opt is appended as is after /c, so it can hold a whole command line;
                            ' the window is hidden, so its output is never seen.
                            Shell("cmd.exe /c " & mComand, Microsoft.VisualBasic.AppWinStyle.Hide)
                    End Select
                End If
            Next
        Catch Ex As Exception
            ' i still holds the slot that was being handled when the exception was raised, so the
            ' message names that slot's command, its opt text and its number.
            MsgBox("Impossibile eseguire azione (" & GetSetting(Application.ProductName, "cmd" & i, "command", "") & _
                   ") '" & GetSetting(Application.ProductName, "cmd" & i, "opt", "") & "'" & vbCrLf & Ex.Message & vbCrLf & _
                   "Controllare le impostazioni del comando n." & i, MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Maps a virtual key code to a label for an Italian keyboard. The Oem keys are
    ''' layout-specific.
    ''' </summary>
    Function Carattere(ByVal keycode As Long) As String
        ' Any code not listed falls through to Chr, so letters and top-row digits come out as
        ' their capital letter or digit because their key codes equal the character codes, e.g. 65
        ' gives "A"; RWin, for one, is not listed and falls through too.
        Dim car As String
        'COMANDI----------------------------------
        Select Case keycode
            Case Keys.Back : car = "del"
            Case Keys.Tab : car = "tab"
            Case Keys.Enter : car = "invio"
            Case Keys.Pause : car = "pausa"
            Case Keys.CapsLock : car = "caps"
            Case Keys.Escape : car = "esc"
            Case Keys.Space : car = "spazio"
            Case Keys.PageUp : car = "pag su"
            Case Keys.PageDown : car = "pag giu"
            Case Keys.End : car = "fine"
            Case Keys.Home : car = "inizio"
            Case Keys.Left : car = "freccia sinistra"
            Case Keys.Up : car = "freccia su"
            Case Keys.Right : car = "freccia destra"
            Case Keys.Down : car = "freccia giu"
            Case Keys.PrintScreen : car = "stamp"
            Case Keys.Insert : car = "ins"
            Case Keys.Delete : car = "canc"
            Case Keys.LWin : car = "windows"
            ' NumPad0 is 96, so NumPad3 (99) gives 99 - 96 = 3 and the label "numpad 3".
            Case Keys.NumPad0 To Keys.NumPad9 : car = "numpad " & (keycode - Keys.NumPad0)
            Case Keys.Multiply : car = "numpad *"
            Case Keys.Add : car = "numpad +"
            Case Keys.Subtract : car = "numpad -"
            Case Keys.Decimal : car = "numpad ."
            Case Keys.Divide : car = "numpad /"
            ' F5 is 116, so 116 - 112 + 1 = 5 gives "F5".
            Case Keys.F1 To Keys.F12 : car = "F" & (keycode - Keys.F1 + 1)
            Case Keys.NumLock : car = "bloc num"
            Case Keys.LShiftKey : car = "shift sinistro"
            Case Keys.RShiftKey : car = "shift destro"
            Case Keys.LControlKey : car = "ctrl sinistro"
            Case Keys.RControlKey : car = "ctrl destro"
            Case Keys.LMenu : car = "alt"
            Case Keys.RMenu : car = "alt-gr"
            'ITALIANO-----------------------------------
            Case Keys.Oem1 : car = "è"
            Case Keys.Oemplus : car = "+"
            Case Keys.Oemcomma : car = ","
            Case Keys.OemMinus : car = "-"
            Case Keys.OemPeriod : car = "."
            Case Keys.Oem2 : car = "ù"
            Case Keys.Oem3 : car = "ò"
            Case Keys.Oem4 : car = "'"
            Case Keys.Oem5 : car = "\"
            Case Keys.Oem6 : car = "ì"
            Case Keys.Oem7 : car = "à"
            Case Keys.Oem102 : car = "<"
            Case Else
                car = Chr(keycode)
        End Select
        'FINE--------------------------------------
        Return car
    End Function
    ''' <summary>
    ''' keyst 1 means the key went down, and any other value is taken as a release. Nothing happens
    ''' unless Form3 is among the open forms. Each key drives one control: it is shown or moved
    ''' while the key is down and restored when it is released.
    ''' </summary>
    Sub ShowinPlancia(ByVal keyc As Long, ByVal keyst As Byte)
        If Not Application.OpenForms().OfType(Of Form).Contains(Form3) Then Exit Sub
        ' Left Ctrl, left Alt, Space, left Shift, Z and X show Psw1 to Psw6 in that order.
        If keyc = Keys.LControlKey Then
            If keyst = 1 Then
                Form3.Psw1.Visible = True
            Else
                Form3.Psw1.Visible = False
            End If
        End If
        If keyc = Keys.LMenu Then
            If keyst = 1 Then
                Form3.Psw2.Visible = True
            Else
                Form3.Psw2.Visible = False
            End If
        End If
        If keyc = Keys.Space Then
            If keyst = 1 Then
                Form3.Psw3.Visible = True
            Else
                Form3.Psw3.Visible = False
            End If
        End If
        If keyc = Keys.LShiftKey Then
            If keyst = 1 Then
                Form3.Psw4.Visible = True
            Else
                Form3.Psw4.Visible = False
            End If
        End If
        If keyc = Keys.Z Then
            If keyst = 1 Then
                Form3.Psw5.Visible = True
            Else
                Form3.Psw5.Visible = False
            End If
        End If
        If keyc = Keys.X Then
            If keyst = 1 Then
                Form3.Psw6.Visible = True
            Else
                Form3.Psw6.Visible = False
            End If
        End If
        ' The arrow keys move the left stick 15 pixels from its rest point (Left 46, Top 75). A
        ' release always returns it to the centre of that axis, even if the opposite direction is
        ' still held.
        If keyc = Keys.Left Then
            If keyst = 1 Then
                Form3.Picjoy1.Left = 31
            Else
                Form3.Picjoy1.Left = 46
            End If
        End If
        If keyc = Keys.Up Then
            If keyst = 1 Then
                Form3.Picjoy1.Top = 60
            Else
                Form3.Picjoy1.Top = 75
            End If
        End If
        ' When Left and Right are both held, the last one pressed sets the position, e.g. Left
        ' then Right leaves the stick at 61.
        If keyc = Keys.Right Then
            If keyst = 1 Then
                Form3.Picjoy1.Left = 61
            Else
                Form3.Picjoy1.Left = 46
            End If
        End If
        If keyc = Keys.Down Then
            If keyst = 1 Then
                Form3.Picjoy1.Top = 90
            Else
                Form3.Picjoy1.Top = 75
            End If
        End If
        If keyc = Keys.A Then
            If keyst = 1 Then
                Form3.Psw1b.Visible = True
            Else
                Form3.Psw1b.Visible = False
            End If
        End If
        If keyc = Keys.S Then
            If keyst = 1 Then
                Form3.Psw2b.Visible = True
            Else
                Form3.Psw2b.Visible = False
            End If
        End If
        If keyc = Keys.Q Then
            If keyst = 1 Then
                Form3.Psw3b.Visible = True
            Else
                Form3.Psw3b.Visible = False
            End If
        End If
        If keyc = Keys.W Then
            If keyst = 1 Then
                Form3.Psw4b.Visible = True
            Else
                Form3.Psw4b.Visible = False
            End If
        End If
        If keyc = Keys.I Then
            If keyst = 1 Then
                Form3.Psw5b.Visible = True
            Else
                Form3.Psw5b.Visible = False
            End If
        End If
        If keyc = Keys.K Then
            If keyst = 1 Then
                Form3.Psw6b.Visible = True
            Else
                Form3.Psw6b.Visible = False
            End If
        End If
        ' D, R, G and F move the right stick by the same 15 pixels around its own rest point (Left
        ' 467, Top 75).
        If keyc = Keys.D Then
            If keyst = 1 Then
                Form3.Picjoy2.Left = 452
            Else
                Form3.Picjoy2.Left = 467
            End If
        End If
        If keyc = Keys.R Then
            If keyst = 1 Then
                Form3.Picjoy2.Top = 60
            Else
                Form3.Picjoy2.Top = 75
            End If
        End If
        If keyc = Keys.G Then
            If keyst = 1 Then
                Form3.Picjoy2.Left = 482
            Else
                Form3.Picjoy2.Left = 467
            End If
        End If
        If keyc = Keys.F Then
            If keyst = 1 Then
                Form3.Picjoy2.Top = 90
            Else
                Form3.Picjoy2.Top = 75
            End If
        End If
        ' These are the top-row digit keys, not the numeric pad: 5 and 6 show Piccoin1 and
        ' Piccoin2, and 1 and 2 show Pic1p and Pic2p.
        If keyc = Keys.D5 Then
            If keyst = 1 Then
                Form3.Piccoin1.Visible = True
            Else
                Form3.Piccoin1.Visible = False
            End If
        End If
        If keyc = Keys.D6 Then
            If keyst = 1 Then
                Form3.Piccoin2.Visible = True
            Else
                Form3.Piccoin2.Visible = False
            End If
        End If
        If keyc = Keys.D1 Then
            If keyst = 1 Then
                Form3.Pic1p.Visible = True
            Else
                Form3.Pic1p.Visible = False
            End If
        End If
        If keyc = Keys.D2 Then
            If keyst = 1 Then
                Form3.Pic2p.Visible = True
            Else
                Form3.Pic2p.Visible = False
            End If
        End If
    End Sub
End Module
