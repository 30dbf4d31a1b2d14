Imports System.IO

Public Class MacroTests
    ''' <summary>
    ''' Uses the C library's dup and dup2 to redirect file descriptor 2 itself. Child processes
    ''' inherit that descriptor.
    ''' </summary>
    Private Declare Function dup Lib "libc" (ByVal fd As Integer) As Integer
    Private Declare Function dup2 Lib "libc" (ByVal fd As Integer, ByVal fd2 As Integer) As Integer

    Private ReadOnly cartella As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())).FullName

    ''' <summary>
    ''' Runs azione with standard error, which the processes it starts inherit, sent to a file,
    ''' and returns that file's path.
    ''' </summary>
    Private Function ConErrori(ByVal azione As Action) As String
        Dim file As String = Path.Combine(cartella, "stderr")
        Using f As New FileStream(file, FileMode.Create)
            ' Keeps a copy of the original standard error so it can be put back.
            Dim salvato As Integer = dup(2)
            ' From here on, file descriptor 2 points at the file, for this process and for every
            ' process it starts.
            dup2(f.SafeFileHandle.DangerousGetHandle().ToInt32(), 2)
            Try
                azione()
            Finally
                ' Runs in Finally so standard error is restored even when azione throws.
                dup2(salvato, 2)
            End Try
        End Using
        Return file
    End Function

    <Fact>
    Public Sub CommandRunsOnlyWhileAttivo()
        Dim uscita As String = Path.Combine(cartella, "uscita.txt")
        Salva(1, "115", "esegui comando", "echo fatto > " & uscita)
        ' The steps run in this order: macros off, key 115 pressed while off, macros on, then the
        ' file is checked to be absent, code 116 (which has no slot) is pressed, and then 115.
        Avvia(Sub() Form1.Mnu_attivo.PerformClick(),
              Sub() checkMacro(115),
              Sub() Form1.Mnu_attivo.PerformClick(),
              Sub()
                  Assert.False(File.Exists(uscita))
                  checkMacro(116)
                  checkMacro(115)
              End Sub)
        ' The file must hold exactly "fatto" and one line feed. That proves the command ran once,
        ' and only after Attivo was switched back on.
        Assert.True(Aspetta(Function() File.Exists(uscita) AndAlso File.ReadAllText(uscita) = "fatto" & vbLf))
    End Sub

    <Fact>
    Public Sub ProgramStartsNormalAndMinimized()
        Dim programma As String = Path.Combine(cartella, "prog.sh")
        Dim segno As String = Path.Combine(cartella, "segno")
        ' The script appends its own process ID to segno, so two lines mean it ran twice, once
        ' from each slot.
        File.WriteAllText(programma, "#!/bin/sh" & vbLf & "echo $$ >> " & segno & vbLf)
        Process.Start("chmod", "+x " & programma).WaitForExit()
        Salva(1, "112", "esegui programma", programma)
        Salva(2, "113", "esegui prog. minimiz.", programma)
        Dim errori As String = ConErrori(Sub() Avvia(Sub() checkMacro(112), Sub() checkMacro(113)))
        Assert.True(Aspetta(Function() File.Exists(segno) AndAlso File.ReadAllLines(segno).Length = 2))
        ' The lines starting with "ShellExecuteA" must show the same program, first with show 1
        ' for slot 1 and then with show 7 for the minimized slot, in that order.
        Assert.Equal({"ShellExecuteA: " & programma & " (show 1)", "ShellExecuteA: " & programma & " (show 7)"},
                     File.ReadAllLines(errori).Where(Function(riga) riga.StartsWith("ShellExecuteA")))
    End Sub

    <Fact>
    Public Sub SpegniPcReachesTheShutdownStandIn()
        ' Never the machine's own shutdown: the stand-in must be the first that PATH gives.
        Dim primo As String = Environment.GetEnvironmentVariable("PATH").Split(":"c).Select(Function(d) Path.Combine(d, "shutdown")).First(AddressOf File.Exists)
        ' The test stops here unless the first shutdown found on PATH ends in /stubs/shutdown, so
        ' checkMacro(27) can only reach that script.
        Assert.EndsWith("/stubs/shutdown", primo)
        Salva(3, "27", "spegni pc", "")
        Dim errori As String = ConErrori(Sub() Avvia(Sub() checkMacro(27)))
        ' The script writes its arguments to standard error, so the expected line checks the exact
        ' arguments that spegni pc passes.
        Assert.True(Aspetta(Function() File.ReadAllLines(errori).Contains("shutdown stand-in: -s -f -t 00")))
    End Sub

    <Fact>
    Public Sub ApplyKeepsASavedSpegniPcRowArmed()
        Salva(1, "115", "spegni pc", "")
        Avvia(Sub() Form1.Mnu_setup.PerformClick(),
              Sub()
                  Dim setup As Form2 = Application.OpenForms("Form2")
                  ' The saved spegni pc row is armed as soon as Setup opens. After Apply it must
                  ' still be armed, and Apply must be disabled again.
                  Assert.Equal("115", actcom(1))
                  setup.Bt_apply.PerformClick()
                  Assert.Equal("115", actcom(1))
                  Assert.False(setup.Bt_apply.Enabled)
              End Sub)
    End Sub
End Class
