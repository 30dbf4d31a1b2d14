''' <summary>
''' Starts the program through Module1.Main, as its user does, and runs each step on its message
''' loop, one step a tick; then "Esci" ends it and Main returns.
''' </summary>
Module Programma
    ' The name that the program's own Application.ProductName gives; under the test runner, the
    ' tests' own calls would get theirs.
    Public Const Prodotto As String = "GameZButton"
    ' The default instance that Main creates and the tray menu belongs to.
    ReadOnly Property Form1 As GameZButton.Form1
        Get
            Return GameZButton.My.MyProject.Forms.Form1
        End Get
    End Property

    Sub Salva(ByVal slot As Integer, ByVal key As String, ByVal command As String, ByVal opt As String)
        SaveSetting(Prodotto, "cmd" & slot, "active", True)
        SaveSetting(Prodotto, "cmd" & slot, "key", key)
        SaveSetting(Prodotto, "cmd" & slot, "command", command)
        SaveSetting(Prodotto, "cmd" & slot, "opt", opt)
    End Sub

    ' What the program starts runs on its own: this waits for it, five seconds at the most.
    Function Aspetta(ByVal condizione As Func(Of Boolean)) As Boolean
        For i = 1 To 50
            If condizione() Then Return True
            Threading.Thread.Sleep(100)
        Next
        Return False
    End Function

    Sub Avvia(ByVal ParamArray passi() As Action)
        ' A new start: nothing is left of the state that an earlier run set.
        mQuit = False
        mStop = False
        actcom = New String(5) {}
        Dim errore As Exception = Nothing
        Dim i As Integer = 0
        Dim t As New Timer With {.Interval = 300}
        AddHandler t.Tick, Sub()
                               Try
                                   If errore Is Nothing And i < passi.Length Then
                                       i += 1
                                       passi(i - 1)()
                                       Exit Sub
                                   End If
                               Catch ex As Exception
                                   errore = ex
                               End Try
                               t.Stop()
                               Form1.Mnu_esci.PerformClick()
                           End Sub
        t.Start()
        Main()
        t.Dispose()
        GameZButton.My.MyProject.Forms.Form1 = Nothing
        If errore IsNot Nothing Then Throw New Exception(errore.Message, errore)
    End Sub
End Module
