Imports UpdateHardware

''' <summary>
''' Runs the UpdateHardware program through its application class. Each link is expected to report
''' error 007 in a single message box.
''' </summary>
Public Class UpdateHardwareTests
    ''' <summary>Starts the program as My.MyApplication does, acts on its window, then closes it.</summary>
    Private Sub NaJanela(ByVal acao As Action(Of Form))
        ' Run returns once the main window closes, so closing it after the action lets
        ' Ui.Executa's thread finish.
        Ui.Executa(Sub() Call New Global.UpdateHardware.My.MyApplication().Run(New String() {}),
                   Sub(janela)
                       acao(janela)
                       janela.Close()
                   End Sub)
    End Sub

    <Fact>
    Public Sub CriarCodigoCdcShowsTheKeyErrorInThreeDigits()
        NaJanela(Sub(janela) ClicaLink(Controle(Of LinkLabel)(janela, "CreateCDC")))
        Assert.Equal({"Erro durante a leitura do CDC = 007"}, Mensagens)
    End Sub

    <Fact>
    Public Sub AplicarCpcDigitadoShowsTheUpdateError()
        NaJanela(Sub(janela)
                     Controle(Of MaskedTextBox)(janela, "CPCT").Text = "ABCD1234"
                     ClicaLink(Controle(Of LinkLabel)(janela, "ApplyUpdateCPCKey"))
                 End Sub)
        Assert.Equal({"Erro durante o UpDate = 007"}, Mensagens)
    End Sub
End Class

Public Class UpdateHardwareFileTests
    ''' <summary>Clicks "Aplicar Update via um arquivo CPC", then answers the file dialog.</summary>
    Private Sub ComArquivo(ByVal responde As Action(Of Form))
        Ui.Executa(Sub() Call New Global.UpdateHardware.My.MyApplication().Run(New String() {}),
                   Sub(janela)
                       ' Every window Ui.Executa sees comes through here. Form1 is the main
                       ' window, and any other window is taken to be the file dialog that
                       ' LinkLabel2 opens.
                       If janela.GetType().Name = "Form1" Then
                           ClicaLink(Controle(Of LinkLabel)(janela, "LinkLabel2"))
                           janela.Close()
                       Else
                           ' Answered a moment later, once the dialog has listed its folder.
                           Dim espera As New Timer With {.Interval = 1500}
                           ' The timer stops itself first, so the dialog is answered only once.
                           AddHandler espera.Tick, Sub()
                                                       espera.Stop()
                                                       responde(janela)
                                                   End Sub
                           espera.Start()
                       End If
                   End Sub)
    End Sub

    Private Function Botao(ByVal janela As Form, ByVal texto As String) As Button
        ' Buttons are found by caption, and Single fails unless exactly one matches.
        Return janela.Controls.OfType(Of Button)().Single(Function(b) b.Text = texto)
    End Function

    <Fact>
    Public Sub ChosenFileIsSentAndItsErrorShown()
        Dim arquivo As String = IO.Path.GetTempFileName()
        ComArquivo(Sub(dialogo)
                       ' The combo box showing OpenFileDialog1 is the file-name field. A temp file
                       ' gives it a name that exists.
                       dialogo.Controls.OfType(Of ComboBox)().Single(Function(c) c.Text = "OpenFileDialog1").Text = arquivo
                       Botao(dialogo, "Open").PerformClick()
                   End Sub)
        Assert.Equal({"Erro durante o UpDate = 007"}, Mensagens)
    End Sub

    <Fact>
    Public Sub CancelledDialogSendsNothing()
        ' Cancelling sends no file, so no message box is expected.
        ComArquivo(Sub(dialogo) Botao(dialogo, "Cancel").PerformClick())
        Assert.Empty(Mensagens)
    End Sub
End Class
