Imports System.Reflection
Imports InsercaoModulos

''' <summary>
''' Runs insercao.Rack. The assertions expect each name in Campos to appear in the text box paired
''' with it and to be written back by Button1.
''' </summary>
Public Class RackTests
    Private Shared ReadOnly Campos As New Dictionary(Of String, String) From {
        {"xlar", "TextLargura"}, {"xprof", "Textprofundidade"}, {"xalt", "Textaltura"}, {"ltrdupla", "Textlaterais"},
        {"basedupla", "Textbase"}, {"baserack", "TextBox1"}, {"recuobase", "TextBox2"}, {"espchapa", "TextBox3"}}

    Private Sub Prepara(ByVal encaixe As Double)
        ' Gives the names 101, 102 and so on in dictionary order, so each box's expected text
        ' tells which name filled it.
        Dim n As Integer = 0
        For Each nome As String In Campos.Keys
            n += 1
            Numero(nome, 100 + n)
        Next
        Numero("xencaixe", encaixe)
        ' Flags 0,1,0,1 are expected as CheckBox1 to CheckBox4 unticked, ticked, unticked, ticked.
        ' Encaixe 1 is expected to tick Radio45 and 0 to tick Radiotampototal.
        Numero("rack1", 0) : Numero("rack2", 1) : Numero("rack3", 0) : Numero("rack4", 1)
    End Sub

    <Fact>
    Public Sub RackShowsTheVariablesAndInserirWritesThemBack()
        Prepara(1)
        Dim mostrados As New Dictionary(Of String, String)
        Dim marcados As New List(Of Boolean)
        Ui.Executa(AddressOf insercao.Rack,
                   Sub(janela)
                       For Each campo In Campos
                           mostrados(campo.Key) = Controle(Of TextBox)(janela, campo.Value).Text
                       Next
                       For i As Integer = 1 To 4
                           marcados.Add(Controle(Of CheckBox)(janela, "CheckBox" & i).Checked)
                       Next
                       marcados.Add(Controle(Of RadioButton)(janela, "Radio45").Checked)
                       ' Changing the width and ticking CheckBox3 makes the write-back differ from
                       ' what was shown: xlar becomes 750 and rack3 becomes 1.
                       Controle(Of TextBox)(janela, "TextLargura").Text = "750"
                       Controle(Of CheckBox)(janela, "CheckBox3").Checked = True
                       Controle(Of Button)(janela, "Button1").PerformClick()
                   End Sub)
        Assert.Empty(Mensagens)
        Assert.Equal({"101", "102", "103", "104", "105", "106", "107", "108"}, mostrados.Values)
        Assert.Equal({False, True, False, True, True}, marcados)
        Assert.Equal("750", Valor("xlar"))
        ' The other seven values come back unchanged, as text.
        Assert.Equal({"102", "103", "104", "105", "106", "107", "108"}, Campos.Keys.Skip(1).Select(Function(k) CStr(Valor(k))))
        Assert.Equal({"1", "0", "1", "1", "1"}, {"xencaixe", "rack1", "rack2", "rack3", "rack4"}.Select(Function(k) CStr(Valor(k))))
    End Sub

    <Fact>
    Public Sub TampoTotalIsWrittenAsZero()
        Prepara(0)
        Dim total As Boolean
        Ui.Executa(AddressOf insercao.Rack,
                   Sub(janela)
                       total = Controle(Of RadioButton)(janela, "Radiotampototal").Checked
                       Controle(Of Button)(janela, "Button1").PerformClick()
                   End Sub)
        Assert.True(total)
        ' Saving with tampo total checked writes xencaixe as 0.
        Assert.Equal("0", Valor("xencaixe"))
    End Sub

    <Fact>
    Public Sub CancelarWritesXxAndAMissingOrNonNumericVariableLeavesItsFieldEmpty()
        Prepara(1)
        ' xprof is missing and xalt is not a number. The assertions expect one message box for
        ' each, and an empty field for both.
        Apaga("xprof")
        Texto("xalt", "alto")
        Dim vazios As String() = Nothing
        Ui.Executa(AddressOf insercao.Rack,
                   Sub(janela)
                       vazios = {Controle(Of TextBox)(janela, "Textprofundidade").Text, Controle(Of TextBox)(janela, "Textaltura").Text}
                       ' Button2 writes xx to xlar and leaves the missing xprof absent.
                       Controle(Of Button)(janela, "Button2").PerformClick()
                   End Sub)
        Assert.Equal(2, Mensagens.Count)
        Assert.Equal("Retornei nada   resbuf", Mensagens(0))
        Assert.StartsWith("Erro = System.FormatException", Mensagens(1))
        Assert.Equal({"", ""}, vazios)
        Assert.Equal("xx", Valor("xlar"))
        Assert.Null(Valor("xprof"))
    End Sub
End Class

Public Class ApliqueTests
    ''' <summary>Runs APLIQUE for a code; the dialog's list and its action.</summary>
    Private Function Lista(ByVal codigo As Double, ByVal acao As Action(Of Form)) As List(Of String)
        ' The aplique code picks which model list the dialog shows.
        Numero("aplique", codigo)
        Dim itens As New List(Of String)
        Ui.Executa(AddressOf insercao.Aplique,
                   Sub(janela)
                       itens.AddRange(Controle(Of ListBox)(janela, "ListBox1").Items.Cast(Of String))
                       acao(janela)
                   End Sub)
        Return itens
    End Function

    <Fact>
    Public Sub ChosenModelIsPreviewedAndInserirWritesImagemAndPosicao()
        Dim previa As String = Nothing
        Dim itens = Lista(2, Sub(janela)
                                 ' For code 2, index 3 previews modelo10.jpg from the program
                                 ' folder, read from the form's private imagem field. Button2
                                 ' writes that path to imagem and writes posicao as 2.
                                 Controle(Of ListBox)(janela, "ListBox1").SelectedIndex = 3
                                 previa = CStr(GetType(tipoaplique).GetField("imagem", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(janela))
                                 Controle(Of Button)(janela, "Button2").PerformClick()
                             End Sub)
        Dim pasta As String = My.Application.Info.DirectoryPath
        Assert.Equal(10, itens.Count)
        Assert.Equal(pasta & "/modelo10.jpg", previa)
        Assert.Equal(pasta & "/modelo10.jpg", Valor("imagem"))
        Assert.Equal("2", Valor("posicao"))
    End Sub

    <Fact>
    Public Sub EachCodeListsItsModelsAndCancelarWritesXx()
        Dim contagens As New List(Of Integer)
        ' Codes 1, 3, 4 and 5 list 6, 6, 12 and 11 models, and code 9 lists none. xaplique is
        ' emptied after each check, so every xx seen comes from that run.
        For Each codigo As Double In {1, 3, 4, 5, 9}
            contagens.Add(Lista(codigo, Sub(janela) Controle(Of Button)(janela, "Button1").PerformClick()).Count)
            Assert.Equal("xx", Valor("xaplique"))
            Texto("xaplique", "")
        Next
        Assert.Equal({6, 6, 12, 11, 0}, contagens)
    End Sub
End Class
