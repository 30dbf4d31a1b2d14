''' <summary>
''' Edits three hotkey macro slots, each pairing a captured key with an action picked by combo index
''' and an optional text, and stores each slot in sections cmd1 to cmd3 of the application's
''' settings. Form2_Load fills the controls from those settings while nochange holds validation off.
''' The focus handlers mark a key box as waiting in the shared mykey array, and the public keysend
''' copies a captured key into the box and into keycode. Every edit calls checkcomplete to decide
''' whether Apply is enabled, and Apply writes the settings and updates the shared actcom array.
''' mStop is set True after loading and False on close.
''' </summary>
Public Class Form2

    ''' <summary>
    ''' Pairs with the True set at the end of Form2_Load, so mStop is True only while this form is
    ''' open after loading.
    ''' </summary>
    Private Sub Form2_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        mStop = False
    End Sub
    ''' <summary>
    ''' Holds keys captured in this session for slots 1 to 3, with index 0 unused; an empty entry
    ''' makes Apply keep the key already stored.
    ''' </summary>
    Dim keycode(5) As String
    ''' <summary>
    ''' While True, checkcomplete returns at once, so filling controls during Form2_Load does not
    ''' toggle Apply.
    ''' </summary>
    Dim nochange As Boolean = False
    Private Sub Form2_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Setting Checked and SelectedIndex below raises change events that call checkcomplete;
        ' nochange keeps them from acting on half-loaded values.
        nochange = True
        Cmb_1.Items.Clear()
        Cmb_2.Items.Clear()
        Cmb_3.Items.Clear()
        Cmb_1.Items.Add("spegni pc")
        Cmb_1.Items.Add("esegui programma")
        Cmb_1.Items.Add("esegui prog. minimiz.")
        Cmb_1.Items.Add("esegui comando")
        Cmb_2.Items.Add("spegni pc")
        Cmb_2.Items.Add("esegui programma")
        Cmb_2.Items.Add("esegui prog. minimiz.")
        Cmb_2.Items.Add("esegui comando")
        Cmb_3.Items.Add("spegni pc")
        Cmb_3.Items.Add("esegui programma")
        Cmb_3.Items.Add("esegui prog. minimiz.")
        Cmb_3.Items.Add("esegui comando")

        ' GetSetting returns text such as "True", which converts to Boolean; the default False
        ' makes a never-saved slot start unchecked.
        Chk1.Checked = GetSetting(Application.ProductName, "cmd1", "active", False)
        Chk2.Checked = GetSetting(Application.ProductName, "cmd2", "active", False)
        Chk3.Checked = GetSetting(Application.ProductName, "cmd3", "active", False)
        Tb_1.Text = GetSetting(Application.ProductName, "cmd1", "key", "")
        Tb_2.Text = GetSetting(Application.ProductName, "cmd2", "key", "")
        Tb_3.Text = GetSetting(Application.ProductName, "cmd3", "key", "")
        Dim i As Integer
        ' The stored key is shown through Carattere; an empty box is left empty so checkcomplete
        ' still treats the slot as unset.
        If Tb_1.Text <> "" Then Tb_1.Text = Carattere(Tb_1.Text)
        If Tb_2.Text <> "" Then Tb_2.Text = Carattere(Tb_2.Text)
        If Tb_3.Text <> "" Then Tb_3.Text = Carattere(Tb_3.Text)

        ' All three combos hold the same four items, so one index serves all three; a stored
        ' command matching no item leaves SelectedIndex at -1.
        For i = 0 To Cmb_1.Items.Count - 1
            If Cmb_1.Items(i) = GetSetting(Application.ProductName, "cmd1", "command", "") Then Cmb_1.SelectedIndex = i
            If Cmb_2.Items(i) = GetSetting(Application.ProductName, "cmd2", "command", "") Then Cmb_2.SelectedIndex = i
            If Cmb_3.Items(i) = GetSetting(Application.ProductName, "cmd3", "command", "") Then Cmb_3.SelectedIndex = i
        Next
        Tb_o1.Text = GetSetting(Application.ProductName, "cmd1", "opt", "")
        Tb_o2.Text = GetSetting(Application.ProductName, "cmd2", "opt", "")
        Tb_o3.Text = GetSetting(Application.ProductName, "cmd3", "opt", "")
        ' Validation is switched back on before the call below so its checkcomplete sets Apply
        ' from the loaded values.
        nochange = False
        Chk1_CheckedChanged(Nothing, Nothing)
        mStop = True
    End Sub

    ''' <summary>
    ''' Handles all three check boxes and recomputes every row whatever the sender, so passing
    ''' Nothing from Form2_Load is fine. A checked row enables the option box for any action past
    ''' index 0 and the browse button only for index 1; an unchecked row disables all of its
    ''' controls.
    ''' </summary>
    Private Sub Chk1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Chk1.CheckedChanged, Chk2.CheckedChanged, Chk3.CheckedChanged

        If Chk1.Checked = True Then
            Cmb_1.Enabled = True
            Tb_1.Enabled = True
            If Cmb_1.SelectedIndex > 0 Then Tb_o1.Enabled = True
            If Cmb_1.SelectedIndex = 1 Then Bt_sfoglia1.Enabled = True
        Else
            Cmb_1.Enabled = False
            Tb_1.Enabled = False
            Tb_o1.Enabled = False
            Bt_sfoglia1.Enabled = False
        End If
        If Chk2.Checked = True Then
            Cmb_2.Enabled = True
            Tb_2.Enabled = True
            If Cmb_2.SelectedIndex > 0 Then Tb_o2.Enabled = True
            If Cmb_2.SelectedIndex = 1 Then Bt_sfoglia2.Enabled = True
        Else
            Cmb_2.Enabled = False
            Tb_2.Enabled = False
            Tb_o2.Enabled = False
            Bt_sfoglia2.Enabled = False
        End If
        If Chk3.Checked = True Then
            Cmb_3.Enabled = True
            Tb_3.Enabled = True
            If Cmb_3.SelectedIndex > 0 Then Tb_o3.Enabled = True
            If Cmb_3.SelectedIndex = 1 Then Bt_sfoglia3.Enabled = True
        Else
            Cmb_3.Enabled = False
            Tb_3.Enabled = False
            Tb_o3.Enabled = False
            Bt_sfoglia3.Enabled = False
        End If

        checkcomplete()
    End Sub
    ''' <summary>
    ''' Marking the slot "read" tells keysend this box waits for a key; LostFocus sets it back to
    ''' empty.
    ''' </summary>
    Private Sub Tb_1_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_1.GotFocus
        Tb_1.BackColor = Color.LightYellow
        mykey(1) = "read"
    End Sub

    Private Sub Tb_2_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_2.GotFocus
        Tb_2.BackColor = Color.LightYellow
        mykey(2) = "read"
    End Sub

    Private Sub Tb_3_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_3.GotFocus
        Tb_3.BackColor = Color.LightYellow
        mykey(3) = "read"
    End Sub

    ''' <summary>
    ''' Swallows typed characters so the key boxes change only through keysend.
    ''' </summary>
    Private Sub Tb_1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Tb_1.KeyPress, Tb_2.KeyPress, Tb_3.KeyPress
        e.Handled = True
        e.KeyChar = ""
    End Sub

    Private Sub Tb_1_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_1.LostFocus
        Tb_1.BackColor = Color.White
        mykey(1) = ""
    End Sub
    Private Sub Tb_2_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_2.LostFocus
        Tb_2.BackColor = Color.White
        mykey(2) = ""
    End Sub
    Private Sub Tb_3_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Tb_3.LostFocus
        Tb_3.BackColor = Color.White
        mykey(3) = ""
    End Sub
    ''' <summary>
    ''' For each slot whose mykey entry holds something other than "read" or empty, shows it through
    ''' Carattere, keeps the raw value in keycode for Apply and moves focus to that row's combo.
    ''' Moving focus fires the key box's LostFocus, which empties mykey, so the same key is not
    ''' applied twice. The form only ever writes "read" or empty into mykey, so the caller must
    ''' store the captured key there before calling.
    ''' </summary>
    Public Sub keysend()
        If (mykey(1) <> "read") And (mykey(1) <> "") Then
            Tb_1.Text = Carattere(mykey(1))
            keycode(1) = mykey(1)
            Cmb_1.Focus()
        End If
        If (mykey(2) <> "read") And (mykey(2) <> "") Then
            Tb_2.Text = Carattere(mykey(2))
            keycode(2) = mykey(2)
            Cmb_2.Focus()
        End If
        If (mykey(3) <> "read") And (mykey(3) <> "") Then
            Tb_3.Text = Carattere(mykey(3))
            keycode(3) = mykey(3)
            Cmb_3.Focus()
        End If
        checkcomplete()
    End Sub
    ''' <summary>
    ''' Blocks typing so the action can only be one of the listed items and SelectedIndex stays the
    ''' sole source of the choice.
    ''' </summary>
    Private Sub Cmb_1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Cmb_1.KeyPress, Cmb_2.KeyPress, Cmb_3.KeyPress
        e.Handled = True
        e.KeyChar = ""

    End Sub
    ''' <summary>
    ''' Indexes 1 and 2 take a path, so option box and browse are both enabled; index 3 takes typed
    ''' text only; index 0 or -1 needs no option. The handlers for rows 2 and 3 follow the same
    ''' rules.
    ''' </summary>
    Private Sub Cmb_1_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_1.SelectedIndexChanged
        If Cmb_1.SelectedIndex = 1 Or Cmb_1.SelectedIndex = 2 Then
            Tb_o1.Enabled = True
            Bt_sfoglia1.Enabled = True
        ElseIf Cmb_1.SelectedIndex = 3 Then
            Tb_o1.Enabled = True
            Bt_sfoglia1.Enabled = False
        Else
            Tb_o1.Enabled = False
            Bt_sfoglia1.Enabled = False
        End If
        checkcomplete()
    End Sub

    Private Sub Cmb_2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_2.SelectedIndexChanged
        If Cmb_2.SelectedIndex = 1 Or Cmb_2.SelectedIndex = 2 Then
            Tb_o2.Enabled = True
            Bt_sfoglia2.Enabled = True
        ElseIf Cmb_2.SelectedIndex = 3 Then
            Tb_o2.Enabled = True
            Bt_sfoglia2.Enabled = False
        Else
            Tb_o2.Enabled = False
            Bt_sfoglia2.Enabled = False
        End If
        checkcomplete()
    End Sub
    Private Sub Cmb_3_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Cmb_3.SelectedIndexChanged
        If Cmb_3.SelectedIndex = 1 Or Cmb_3.SelectedIndex = 2 Then
            Tb_o3.Enabled = True
            Bt_sfoglia3.Enabled = True
        ElseIf Cmb_3.SelectedIndex = 3 Then
            Tb_o3.Enabled = True
            Bt_sfoglia3.Enabled = False
        Else
            Tb_o3.Enabled = False
            Bt_sfoglia3.Enabled = False
        End If
        checkcomplete()
    End Sub

    ''' <summary>
    ''' Only an OK result changes the option text; cancelling leaves it as it was.
    ''' </summary>
    Private Sub Bt_sfoglia1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_sfoglia1.Click
        If OpenFileDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Tb_o1.Text = OpenFileDialog.FileName
            checkcomplete()
        End If
    End Sub
    Private Sub Bt_sfoglia2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_sfoglia2.Click
        If OpenFileDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Tb_o2.Text = OpenFileDialog.FileName
            checkcomplete()
        End If
    End Sub

    Private Sub Bt_sfoglia3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_sfoglia3.Click
        If OpenFileDialog.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
            Tb_o3.Text = OpenFileDialog.FileName
            checkcomplete()
        End If
    End Sub
    ''' <summary>
    ''' For index 1 the path can only come from the browse dialog; other actions allow typing.
    ''' </summary>
    Private Sub Tb_o1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Tb_o1.KeyPress
        If Cmb_1.SelectedIndex = 1 Then
            e.Handled = True
            e.KeyChar = ""
        End If
    End Sub
    Private Sub Tb_o2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Tb_o2.KeyPress
        If Cmb_2.SelectedIndex = 1 Then
            e.Handled = True
            e.KeyChar = ""
        End If
    End Sub
    Private Sub Tb_o3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Tb_o3.KeyPress
        If Cmb_3.SelectedIndex = 1 Then
            e.Handled = True
            e.KeyChar = ""
        End If
    End Sub

    ''' <summary>
    ''' Shared by all three option boxes so a typed or browsed change re-checks Apply.
    ''' </summary>
    Private Sub Tb_o1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_o1.TextChanged, Tb_o2.TextChanged, Tb_o3.TextChanged
        checkcomplete()
    End Sub

    ''' <summary>
    ''' Any runtime error jumps to abort and shows Err.Description; settings written before the
    ''' error stay written.
    ''' </summary>
    Private Sub Bt_apply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Bt_apply.Click
        On Error GoTo abort

        ' A row is saved only when its key box shows something, and the key is rewritten only when
        ' a new one was captured. Example: changing only the action of an existing slot saves
        ' command and opt but keeps the stored key.
        If Tb_1.Text <> "" Then
            SaveSetting(Application.ProductName, "cmd1", "active", Chk1.Checked)
            If keycode(1) <> "" Then SaveSetting(Application.ProductName, "cmd1", "key", keycode(1))
            SaveSetting(Application.ProductName, "cmd1", "command", Cmb_1.Text)
            SaveSetting(Application.ProductName, "cmd1", "opt", Tb_o1.Text)
        End If

        ' A checked row gets its stored key in actcom when complete, meaning index 0, or an index
        ' past 0 with option text; unchecking clears it, and a checked but incomplete row leaves
        ' actcom unchanged. GetSetting reads back the key written just above.
        If Chk1.Checked = False Then
            actcom(1) = ""
        Else
            If Tb_1.Text <> "" Then
                If Cmb_1.SelectedIndex = 0 Then actcom(1) = GetSetting(Application.ProductName, "cmd1", "key", "")
                If Cmb_1.SelectedIndex > 0 And Tb_o1.Text <> "" Then actcom(1) = GetSetting(Application.ProductName, "cmd1", "key", "")
            End If
        End If

        If Tb_2.Text <> "" Then
            SaveSetting(Application.ProductName, "cmd2", "active", Chk2.Checked)
            If keycode(2) <> "" Then SaveSetting(Application.ProductName, "cmd2", "key", keycode(2))
            SaveSetting(Application.ProductName, "cmd2", "command", Cmb_2.Text)
            SaveSetting(Application.ProductName, "cmd2", "opt", Tb_o2.Text)
        End If

        If Chk2.Checked = False Then
            actcom(2) = ""
        Else
            If Tb_2.Text <> "" Then
                If Cmb_2.SelectedIndex = 0 Then actcom(2) = GetSetting(Application.ProductName, "cmd2", "key", "")
                If Cmb_2.SelectedIndex > 0 And Tb_o2.Text <> "" Then actcom(2) = GetSetting(Application.ProductName, "cmd2", "key", "")
            End If
        End If

        If Tb_3.Text <> "" Then
            SaveSetting(Application.ProductName, "cmd3", "active", Chk3.Checked)
            If keycode(3) <> "" Then SaveSetting(Application.ProductName, "cmd3", "key", keycode(3))
            SaveSetting(Application.ProductName, "cmd3", "command", Cmb_3.Text)
            SaveSetting(Application.ProductName, "cmd3", "opt", Tb_o3.Text)
        End If

        If Chk3.Checked = False Then
            actcom(3) = ""
        Else
            If Tb_3.Text <> "" Then
                If Cmb_3.SelectedIndex = 0 Then actcom(3) = GetSetting(Application.ProductName, "cmd3", "key", "")
                If Cmb_3.SelectedIndex > 0 And Tb_o3.Text <> "" Then actcom(3) = GetSetting(Application.ProductName, "cmd3", "key", "")
            End If
        End If
        ' After a full save Apply turns itself off; the next edit re-enables it through
        ' checkcomplete.
        Bt_apply.Enabled = False
        Exit Sub
abort:
        MsgBox(Err.Description, vbCritical, "Errore salvataggio macro")
    End Sub

    ''' <summary>
    ''' Enables Apply when at least one row is complete: key shown, an action selected, and option
    ''' text present for any action past index 0. Rows are tried in order and the first complete row
    ''' exits early; the check boxes are not consulted. Example: row 1 without a key and row 2 with
    ''' a key and index 0 enable Apply in the second block.
    ''' </summary>
    Private Sub checkcomplete()
        If nochange = True Then Exit Sub
        If Tb_1.Text = "" Then
            Bt_apply.Enabled = False
        ElseIf Cmb_1.SelectedIndex < 0 Then
            Bt_apply.Enabled = False
        ElseIf Cmb_1.SelectedIndex >= 1 And Tb_o1.Text = "" Then
            Bt_apply.Enabled = False
        Else
            Bt_apply.Enabled = True
            Exit Sub
        End If

        If Tb_2.Text = "" Then
            Bt_apply.Enabled = False
        ElseIf Cmb_2.SelectedIndex < 0 Then
            Bt_apply.Enabled = False
        ElseIf Cmb_2.SelectedIndex >= 1 And Tb_o2.Text = "" Then
            Bt_apply.Enabled = False
        Else
            Bt_apply.Enabled = True
            Exit Sub
        End If

        ' The last row's result stands whatever it is, so Apply ends up off only when no row
        ' passed.
        If Tb_3.Text = "" Then
            Bt_apply.Enabled = False
        ElseIf Cmb_3.SelectedIndex < 0 Then
            Bt_apply.Enabled = False
        ElseIf Cmb_3.SelectedIndex >= 1 And Tb_o3.Text = "" Then
            Bt_apply.Enabled = False
        Else : Bt_apply.Enabled = True
        End If
    End Sub
    Private Sub Tb_3_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_3.TextChanged

    End Sub

    Private Sub Tb_1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Tb_1.TextChanged

    End Sub
End Class
