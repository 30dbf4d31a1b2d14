Imports System.IO

''' <summary>
''' Keys are pressed for real with xdotool on the X display; Form1's listener reads them through
''' user32's GetAsyncKeyState.
''' </summary>
Public Class ListenerTests
    ''' <summary>
    ''' Each test gets a fresh temp path. A slot's "touch" command creates the file there, so the
    ''' file's existence shows whether that slot ran.
    ''' </summary>
    Private ReadOnly segno As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())

    Private Shared Sub Tasto(ByVal azione As String, ByVal tasti As String)
        ' WaitForExit makes sure the key event has been sent before the step returns; Timer1 picks
        ' it up on a later tick.
        Process.Start("xdotool", azione & " " & tasti).WaitForExit()
    End Sub

    <Fact>
    Public Sub SetupKeyBoxTakesTheKeyAndRunsNoMacro()
        ' Code 162 is the left Ctrl key, which xdotool presses as Control_L.
        Salva(1, "162", "esegui comando", "touch " & segno)
        Salva(2, "117", "spegni pc", "")
        Dim setup As Form2 = Nothing
        Avvia(Sub() Form1.Mnu_setup.PerformClick(),
              Sub()
                  setup = Application.OpenForms("Form2")
                  setup.Tb_2.Focus()
                  ' Focusing Tb_2 sets mykey(2) to "read". While mStop is set, Timer1 writes the
                  ' next pressed code there and calls keysend.
                  Assert.Equal("read", mykey(2))
                  Tasto("keydown", "Control_L")
              End Sub,
              Sub() Tasto("keyup", "Control_L"),
              Sub()
                  Assert.Equal("ctrl sinistro", setup.Tb_2.Text)
                  ' After keysend, mykey(2) is empty again, so the following key press is not
                  ' taken as this slot's key.
                  Assert.Equal("", mykey(2))
                  Assert.True(setup.Bt_apply.Enabled)
              End Sub)
        ' The file must still be missing after half a second, because while Setup is open the
        ' press went to Form2 and not to checkMacro.
        Threading.Thread.Sleep(500)
        Assert.False(File.Exists(segno))
    End Sub

    <Fact>
    Public Sub ArmedKeyRunsItsSlotWithSetupClosed()
        Salva(1, "162", "esegui comando", "touch " & segno)
        ' With Setup closed, Timer1 passes the press of code 162 to checkMacro, which runs slot 1.
        Avvia(Sub() Tasto("keydown", "Control_L"), Sub() Tasto("keyup", "Control_L"))
        Assert.True(Aspetta(Function() File.Exists(segno)))
    End Sub

    <Fact>
    Public Sub PlayerTestShowsAPartWhileItsKeyIsDown()
        Dim player As Form3 = Nothing
        Avvia(Sub() Form1.Mnu_player.PerformClick(),
              Sub()
                  player = Application.OpenForms("Form3")
                  Tasto("keydown", "Control_L Left")
              End Sub,
              Sub()
                  Assert.True(player.Psw1.Visible)
                  ' While Left is held, Picjoy1 moves from 46 to 31.
                  Assert.Equal(31, player.Picjoy1.Left)
                  Tasto("keyup", "Control_L Left")
              End Sub,
              Sub()
                  Assert.False(player.Psw1.Visible)
                  Assert.Equal(46, player.Picjoy1.Left)
              End Sub)
    End Sub
End Class
