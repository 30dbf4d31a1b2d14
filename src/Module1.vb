Module Module1
    Public mActive As Boolean
    Private Declare Function ShellExecute Lib "shell32.dll" Alias _
     "ShellExecuteA" (ByVal hwnd As IntPtr, ByVal lpszOp As String, _
     ByVal lpszFile As String, ByVal lpszParams As String, _
     ByVal lpszDir As String, ByVal FsShowCmd As Integer) As IntPtr

    Private Declare Function GetDesktopWindow Lib "user32" () As IntPtr

    Public mykey(5) As String
    Public actcom(5) As String
    Public mStop As Boolean = False
    Public mQuit As Boolean = False
    <STAThread()> _
    Sub Main()
        ' GetProcessesByName includes this process, so a count above 1 means another copy with the
        ' same process name is already running.
        If Process.GetProcessesByName(Process.GetCurrentProcess.ProcessName).Length > 1 Then
            MessageBox.Show("Il programma è già in esecuzione", "Altra istanza rilevata", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' A slot is armed only when it is active and has both a key and a command. Otherwise
        ' actcom(n) stays Nothing and never matches a key code.
        If CBool(GetSetting(Application.ProductName, "cmd1", "active", False)) Then
            If GetSetting(Application.ProductName, "cmd1", "key", "") <> "" Then
                If GetSetting(Application.ProductName, "cmd1", "command", "") <> "" Then
                    ' Only the key is cached. checkMacro rereads the command and its "opt" value
                    ' on every press, so edits to those take effect without a restart, but a key
                    ' change needs one.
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
        ' Set only after the three slots are loaded, so checkMacro ignores keys that arrive before
        ' then.
        mActive = True
        Form1.Hide()
        ' Run has no main form, so hiding Form1 does not end the message loop. The program stays
        ' resident until Application.Exit is called.
        System.Windows.Forms.Application.Run()
    End Sub
    Sub checkMacro(ByVal kcode As Long)
        If Not mActive Then Exit Sub
        Dim i As Integer
        Try
            For i = 1 To 3
                ' The key code is compared as decimal text, for example 112 becomes "112". If two
                ' slots share a key, both run in slot order.
                If actcom(i) = kcode.ToString Then
                    ' LCase makes the command name match regardless of case. A name that matches
                    ' none of the cases does nothing.
                    Select Case LCase(GetSetting(Application.ProductName, "cmd" & i, "command", ""))
                        Case "spegni pc"
                            ' -f forces open programs to close and -t 00 removes the countdown.
                            Shell("shutdown -s -f -t 00", Microsoft.VisualBasic.AppWinStyle.Hide)
                        Case "esegui programma"
                            Dim mPath As String = GetSetting(Application.ProductName, "cmd" & i, "opt", "")
                            Dim lDesktopHwnd As IntPtr = GetDesktopWindow()
                            ShellExecute(lDesktopHwnd, "Open", mPath, "", "", 1)
                        Case "esegui prog. minimiz."
                            Dim mPath As String = GetSetting(Application.ProductName, "cmd" & i, "opt", "")
                            Dim lDesktopHwnd As IntPtr = GetDesktopWindow()
                            ' 7 is SW_SHOWMINNOACTIVE: the window opens minimised and the focus stays put.
                            ShellExecute(lDesktopHwnd, "Open", mPath, "", "", 7)
                        Case "esegui comando"
                            Dim mComand As String = GetSetting(Application.ProductName, "cmd" & i, "opt", "")
                            ' The "opt" text is passed unchanged to cmd.exe /c, with its window
                            ' hidden.
                            Shell("cmd.exe /c " & mComand, Microsoft.VisualBasic.AppWinStyle.Hide)
                    End Select
                End If
            Next
        Catch Ex As Exception
            ' i is the slot that threw. Slots after it are not checked for this key press.
            MsgBox("Impossibile eseguire azione (" & GetSetting(Application.ProductName, "cmd" & i, "command", "") & _
                   ") '" & GetSetting(Application.ProductName, "cmd" & i, "opt", "") & "'" & vbCrLf & Ex.Message & vbCrLf & _
                   "Controllare le impostazioni del comando n." & i, MsgBoxStyle.Critical)
        End Try
    End Sub
    ''' <summary>
    ''' Maps a virtual key code to a label for an Italian keyboard. Codes 186 to 226 are
    ''' layout-specific.
    ''' </summary>
    Function Carattere(ByVal keycode As Long) As String
        Dim car As String
        'COMANDI----------------------------------
        Select Case keycode
            Case 8 : car = "del"
            Case 9 : car = "tab"
            Case 13 : car = "invio"
            Case 19 : car = "pausa"
            Case 20 : car = "caps"
            Case 27 : car = "esc"
            Case 32 : car = "spazio"
            Case 33 : car = "pag su"
            Case 34 : car = "pag giu"
            Case 35 : car = "fine"
            Case 36 : car = "inizio"
            Case 37 : car = "freccia sinistra"
            Case 38 : car = "freccia su"
            Case 39 : car = "freccia destra"
            Case 40 : car = "freccia giu"
            Case 44 : car = "stamp"
            Case 45 : car = "ins"
            Case 46 : car = "canc"
            Case 91 : car = "windows"
            ' Example: 100 gives "numpad 4".
            Case 96 To 105 : car = "numpad " & (keycode - 96)
            Case 106 : car = "numpad *"
            Case 107 : car = "numpad +"
            Case 109 : car = "numpad -"
            Case 110 : car = "numpad ."
            Case 111 : car = "numpad /"
            ' Example: 115 gives "F4".
            Case 112 To 123 : car = "F" & (keycode - 111)
            Case 144 : car = "bloc num"
            Case 160 : car = "shift sinistro"
            Case 161 : car = "shift destro"
            Case 162 : car = "ctrl sinistro"
            Case 163 : car = "ctrl destro"
            Case 164 : car = "alt"
            Case 165 : car = "alt-gr"
            'ITALIANO-----------------------------------
            Case 186 : car = "è"
            Case 187 : car = "+"
            Case 188 : car = ","
            Case 189 : car = "-"
            Case 190 : car = "."
            Case 191 : car = "ù"
            Case 192 : car = "ò"
            Case 219 : car = "'"
            Case 220 : car = "\"
            Case 221 : car = "ì"
            Case 222 : car = "à"
            Case 226 : car = "<"
            Case Else
                ' Letters and digits use the same codes as their characters, so Chr(65) gives "A".
                car = Chr(keycode)
        End Select
        'FINE--------------------------------------
        Return car
    End Function
    ''' <summary>
    ''' keyst 1 means pressed and any other value means released. Nothing is drawn unless Form3 is
    ''' open.
    ''' </summary>
    Sub ShowinPlancia(ByVal keyc As Long, ByVal keyst As Byte)
        If Not Application.OpenForms().OfType(Of Form).Contains(Form3) Then Exit Sub
        If keyc = 162 Then
            If keyst = 1 Then
                Form3.Psw1.Visible = True
            Else
                Form3.Psw1.Visible = False
            End If
        End If
        If keyc = 164 Then
            If keyst = 1 Then
                Form3.Psw2.Visible = True
            Else
                Form3.Psw2.Visible = False
            End If
        End If
        If keyc = 32 Then
            If keyst = 1 Then
                Form3.Psw3.Visible = True
            Else
                Form3.Psw3.Visible = False
            End If
        End If
        If keyc = 160 Then
            If keyst = 1 Then
                Form3.Psw4.Visible = True
            Else
                Form3.Psw4.Visible = False
            End If
        End If
        If keyc = 90 Then
            If keyst = 1 Then
                Form3.Psw5.Visible = True
            Else
                Form3.Psw5.Visible = False
            End If
        End If
        If keyc = 88 Then
            If keyst = 1 Then
                Form3.Psw6.Visible = True
            Else
                Form3.Psw6.Visible = False
            End If
        End If
        ' Arrow codes 37 to 40 move the left stick 15 pixels from its rest point (Left 46, Top
        ' 75). A release always returns it to the centre of that axis, even if the opposite
        ' direction is still held.
        If keyc = 37 Then
            If keyst = 1 Then
                Form3.Picjoy1.Left = 31
            Else
                Form3.Picjoy1.Left = 46
            End If
        End If
        If keyc = 38 Then
            If keyst = 1 Then
                Form3.Picjoy1.Top = 60
            Else
                Form3.Picjoy1.Top = 75
            End If
        End If
        If keyc = 39 Then
            If keyst = 1 Then
                Form3.Picjoy1.Left = 61
            Else
                Form3.Picjoy1.Left = 46
            End If
        End If
        If keyc = 40 Then
            If keyst = 1 Then
                Form3.Picjoy1.Top = 90
            Else
                Form3.Picjoy1.Top = 75
            End If
        End If
        If keyc = 65 Then
            If keyst = 1 Then
                Form3.Psw1b.Visible = True
            Else
                Form3.Psw1b.Visible = False
            End If
        End If
        If keyc = 83 Then
            If keyst = 1 Then
                Form3.Psw2b.Visible = True
            Else
                Form3.Psw2b.Visible = False
            End If
        End If
        If keyc = 81 Then
            If keyst = 1 Then
                Form3.Psw3b.Visible = True
            Else
                Form3.Psw3b.Visible = False
            End If
        End If
        If keyc = 87 Then
            If keyst = 1 Then
                Form3.Psw4b.Visible = True
            Else
                Form3.Psw4b.Visible = False
            End If
        End If
        If keyc = 73 Then
            If keyst = 1 Then
                Form3.Psw5b.Visible = True
            Else
                Form3.Psw5b.Visible = False
            End If
        End If
        If keyc = 75 Then
            If keyst = 1 Then
                Form3.Psw6b.Visible = True
            Else
                Form3.Psw6b.Visible = False
            End If
        End If
        ' The right stick uses the same 15 pixel offsets around its own rest point (Left 467, Top
        ' 75).
        If keyc = 68 Then
            If keyst = 1 Then
                Form3.Picjoy2.Left = 452
            Else
                Form3.Picjoy2.Left = 467
            End If
        End If
        If keyc = 82 Then
            If keyst = 1 Then
                Form3.Picjoy2.Top = 60
            Else
                Form3.Picjoy2.Top = 75
            End If
        End If
        If keyc = 71 Then
            If keyst = 1 Then
                Form3.Picjoy2.Left = 482
            Else
                Form3.Picjoy2.Left = 467
            End If
        End If
        If keyc = 70 Then
            If keyst = 1 Then
                Form3.Picjoy2.Top = 90
            Else
                Form3.Picjoy2.Top = 75
            End If
        End If
        If keyc = 53 Then
            If keyst = 1 Then
                Form3.Piccoin1.Visible = True
            Else
                Form3.Piccoin1.Visible = False
            End If
        End If
        If keyc = 54 Then
            If keyst = 1 Then
                Form3.Piccoin2.Visible = True
            Else
                Form3.Piccoin2.Visible = False
            End If
        End If
        If keyc = 49 Then
            If keyst = 1 Then
                Form3.Pic1p.Visible = True
            Else
                Form3.Pic1p.Visible = False
            End If
        End If
        If keyc = 50 Then
            If keyst = 1 Then
                Form3.Pic2p.Visible = True
            Else
                Form3.Pic2p.Visible = False
            End If
        End If
    End Sub
End Module
