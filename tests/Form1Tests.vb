''' <summary>
''' Runs the whole tray program through Avvia and checks its state after each tray-menu action.
''' Slots are saved first with Salva and SaveSetting, and Avvia runs one step on each tick of its
''' own timer. The tests then read the shared flags (mActive, mStop, mQuit), the armed keys in
''' actcom, the Attivo check mark and the tray icon's colour. Once the last step has run, Avvia
''' clicks Esci, so any assertion written after Avvia sees the state the program left on exit.
''' </summary>
Public Class Form1Tests
    Private Shared Function Colore(ByVal icona As Icon) As Color
        ' Reads the pixel at (8,8) of the icon. The tests compare it with the red, grey and yellow
        ' that aggiornaIcona chooses for armed, off and Setup.
        Return icona.ToBitmap().GetPixel(8, 8)
    End Function

    <Fact>
    Public Sub StartArmsCompleteSavedSlotsAndShowsRedIcon()
        Salva(1, "115", "esegui comando", "echo")
        ' Slot 2 has a key but an empty command, and the test expects actcom(2) to stay Nothing.
        Salva(2, "116", "", "")
        ' Slot 3 is saved with active False, and the test expects actcom(3) to stay Nothing even
        ' though it has a key and a command.
        SaveSetting(Prodotto, "cmd3", "active", False)
        SaveSetting(Prodotto, "cmd3", "key", "117")
        SaveSetting(Prodotto, "cmd3", "command", "spegni pc")
        Avvia(Sub()
                  Assert.True(mActive)
                  Assert.Equal("115", actcom(1))
                  Assert.Null(actcom(2))
                  Assert.Null(actcom(3))
                  Assert.True(Form1.NotifyIcon1.Visible)
                  Assert.Equal(Color.FromArgb(220, 0, 0), Colore(Form1.NotifyIcon1.Icon))
                  Assert.True(Form1.Mnu_attivo.Checked)
              End Sub)
        ' mQuit is True here because Avvia clicked Esci after the last step.
        Assert.True(mQuit)
    End Sub

    <Fact>
    Public Sub AttivoSwitchesMacrosAndIconGreyAndBack()
        ' The first click turns the macros off. The next step checks grey and clicks again, so the
        ' third step expects red and mActive back on.
        Avvia(Sub() Form1.Mnu_attivo.PerformClick(),
              Sub()
                  Assert.False(mActive)
                  Assert.False(Form1.Mnu_attivo.Checked)
                  Assert.Equal(Color.FromArgb(128, 128, 128), Colore(Form1.NotifyIcon1.Icon))
                  Form1.Mnu_attivo.PerformClick()
              End Sub,
              Sub()
                  Assert.True(mActive)
                  Assert.Equal(Color.FromArgb(220, 0, 0), Colore(Form1.NotifyIcon1.Icon))
              End Sub)
    End Sub

    <Fact>
    Public Sub SetupShowsSavedRowsAndTurnsIconYellowUntilClosed()
        Salva(1, "115", "esegui comando", "echo ciao")
        Avvia(Sub() Form1.Mnu_setup.PerformClick(),
              Sub()
                  Dim setup As Form2 = Application.OpenForms("Form2")
                  Assert.True(mStop)
                  ' Key code 115 is shown in the box as its key name, F4.
                  Assert.Equal("F4", setup.Tb_1.Text)
                  Assert.Equal("esegui comando", setup.Cmb_1.Text)
                  Assert.Equal("echo ciao", setup.Tb_o1.Text)
                  Assert.Equal(Color.FromArgb(255, 220, 0), Colore(Form1.NotifyIcon1.Icon))
                  ' Closing Setup must clear mStop; the next step expects the icon to return to
                  ' red.
                  setup.Close()
              End Sub,
              Sub()
                  Assert.False(mStop)
                  Assert.Equal(Color.FromArgb(220, 0, 0), Colore(Form1.NotifyIcon1.Icon))
              End Sub)
    End Sub

    <Fact>
    Public Sub PlayerTestShowsThePanelWithItsPictures()
        Avvia(Sub() Form1.Mnu_player.PerformClick(),
              Sub()
                  Dim player As Form3 = Application.OpenForms("Form3")
                  Assert.Equal(New Size(415, 204), player.Picpl1.Image.Size)
                  Assert.False(player.Psw1.Visible)
                  Assert.NotNull(player.Psw1.Image)
              End Sub)
        ' Exiting also closes the Form3 window that the menu opened.
        Assert.Empty(Application.OpenForms)
    End Sub
End Class
