Imports Orcamento

''' <summary>
''' xUnit makes a new instance for each test, so every test gets its own Banco with a fresh
''' database, seeded by the constructor and torn down by Dispose.
''' </summary>
Public Class EditaTabelaTests
    Implements IDisposable

    Private ReadOnly banco As New Banco()

    Public Sub New()
        ' Of the three sheets, two are 18 thick. ListaGeralPecas puts P02 and P03 under C2 with
        ' flag 1 and P01 under C1 with flag 0. P09 exists only there and has no Pecas row.
        banco.Executa(
            "INSERT INTO Chapas VALUES ('CH18A','MDF Branco',2750,1850,18,100,NULL), ('CH18B','MDF Carvalho',2750,1850,18,150,NULL), ('CH15','MDP 15',2750,1850,15,80,NULL)",
            "INSERT INTO Revestimento VALUES ('RV1','Laminado branco',NULL,NULL,10,NULL,NULL), ('RV2','Laminado preto',NULL,NULL,12,NULL,NULL)",
            "INSERT INTO Fitas VALUES ('F22','Fita 22',22,0.45,1.5,NULL), ('F35','Fita 35',35,1,2.5,NULL), ('F15','Fita 15',15,0.45,1,NULL)",
            "INSERT INTO Outros VALUES ('S1','Montagem',12.5), ('S2','Frete',40)",
            "INSERT INTO Pecas (NomeTabela, tipo, Peça, NomePeca) VALUES ('Cozinha','Balcao','P01','Porta esquerda'), ('Cozinha','Balcao','P02','Porta direita'), ('Cozinha','Balcao','P03','Lateral')",
            "INSERT INTO ListaGeralPecas VALUES ('Cozinha','C1','P01','Balcao','Porta esquerda',0), ('Cozinha','C2','P02','Balcao','Porta direita',1), ('Cozinha','C2','P03','Balcao','Lateral',1), ('Cozinha','C3','P09','Balcao','Fantasma',0)")
        ' The first test expects the window to show these values, Cozinha01 included, while the
        ' rows it saves carry NomeTabela Cozinha.
        Texto("NomeTabela", "Cozinha01")
        Texto("NomePeca1", "Porta esquerda")
        Texto("Tipo", "Balcao")
        Texto("CodigoPeca", "P01")
        Numero("Espessura", 18)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        banco.Dispose()
    End Sub

    ''' <summary>
    ''' Grids are found by designer name. The first test's expected codes show which list each grid
    ''' holds: 2 holds sheets, 1 and 3 hold coverings, 4 to 7 hold tapes and 8 holds services.
    ''' </summary>
    Private Shared Function Grade(ByVal janela As Form, ByVal n As Integer) As DataGridView
        Return Controle(Of DataGridView)(janela, "DataGridView" & n)
    End Function

    Private Shared Sub Escolhe(ByVal janela As Form, ByVal n As Integer, ByVal linha As Integer)
        ' Moving the current cell moves the grid's current row, and the assertions treat that row
        ' as the chosen one.
        Grade(janela, n).CurrentCell = Grade(janela, n).Rows(linha).Cells(0)
    End Sub

    Private Shared Sub Marca(ByVal janela As Form, ParamArray nomes() As String)
        For Each nome As String In nomes
            Controle(Of CheckBox)(janela, nome).Checked = True
        Next
    End Sub

    ''' <summary>Ticks "Selecione Outros" with one service row and its quantity.</summary>
    Private Shared Sub Servico(ByVal janela As Form, ByVal linha As Integer, ByVal quantidade As Integer)
        Marca(janela, "chkOutros")
        ' Clearing first leaves only this row selected. Cell 3 takes the quantity, and the saved
        ' ValorTotal is Valor times it: 12.5 × 4 = 50.
        Grade(janela, 8).ClearSelection()
        Grade(janela, 8).Rows(linha).Selected = True
        Grade(janela, 8).Rows(linha).Cells(3).Value = quantidade
    End Sub

    Private Shared Sub Altera(ByVal janela As Form)
        Controle(Of Button)(janela, "btnAltera").PerformClick()
    End Sub

    Private Shared Function Codigos(ByVal janela As Form, ByVal n As Integer) As String
        ' Skips the grid's blank new-row placeholder and trims each code, giving for example
        ' "CH18A,CH18B".
        Return String.Join(",", Grade(janela, n).Rows.Cast(Of DataGridViewRow)().Where(Function(r) Not r.IsNewRow).Select(Function(r) Trim(CStr(r.Cells(0).Value))))
    End Function

    Private Function Peca(ByVal codigo As String) As String
        ' Single fails the test unless exactly one Pecas row has the code. NULLs come back empty,
        ' so an untouched piece reads "|||||||".
        Return banco.Linhas("SELECT Material, RevestimentoExt, RevestimentoInt, FitaEsq, FitaAcima, FitaDir, FitaAbaixo, Outros FROM Pecas WHERE Peça = '" & codigo & "'").Single()
    End Function

    Private Function Servicos() As List(Of String)
        ' A fixed order lets whole lists be compared.
        Return banco.Linhas("SELECT NomeTabela, Codigo, TipoMovel, Descricao, Peca, NomePeca, Valor, Quantidade, ValorTotal FROM OutrosEscolhidosTabelas ORDER BY NomeTabela, Codigo")
    End Function

    <Fact>
    Public Sub EditaTabelaShowsThePieceAndSavesItsChoices()
        ' The lists are read before any choice is made, so they show what the window loaded.
        Dim mostrado As New List(Of String)
        Ui.Executa(AddressOf EditaMaterial.Editat,
                   Sub(janela)
                       mostrado.AddRange({"txtTabela", "txtPeca", "txtTipo", "txtEspessura"}.Select(Function(t) Controle(Of TextBox)(janela, t).Text))
                       mostrado.AddRange({2, 1, 3, 4, 5, 6, 7, 8}.Select(Function(n) Codigos(janela, n)))
                       ' Row 1 is CH18B in grid 2, RV2 in grid 1 and F35 in grid 4. With
                       ' chkExterno and chkEsquerda ticked, these land in Material,
                       ' RevestimentoExt and FitaEsq.
                       Escolhe(janela, 2, 1)
                       Marca(janela, "chkExterno", "chkEsquerda")
                       Escolhe(janela, 1, 1)
                       Escolhe(janela, 4, 1)
                       Servico(janela, 0, 4)
                       Altera(janela)
                   End Sub)
        Assert.Equal({"Cozinha01", "Porta esquerda", "Balcao", "18", "CH18A,CH18B", "RV1,RV2", "RV1,RV2",
                      "F22,F35", "F22,F35", "F22,F35", "F22,F35", "S1,S2"}, mostrado)
        Assert.Equal({"Nada foi deletado em outros"}, Mensagens)
        ' Outros is 1 because a service was saved. P02 keeps its seeded empty values, since P01's
        ' group has flag 0.
        Assert.Equal("CH18B|RV2||F35||||1", Peca("P01"))
        Assert.Equal("|||||||", Peca("P02"))
        Assert.Equal({"Cozinha|S1|Balcao|Montagem|P01|P01|12.5|4|50"}, Servicos())
    End Sub

    <Fact>
    Public Sub EachSaveReplacesThePieceServicesWithTheSelectedOnes()
        ' Two saves in a row: the second one's Frete row replaces the first one's Montagem row
        ' instead of adding to it.
        For Each escolha In {Tuple.Create(0, 4), Tuple.Create(1, 2)}
            Ui.Executa(AddressOf EditaMaterial.Editat,
                       Sub(janela)
                           Servico(janela, escolha.Item1, escolha.Item2)
                           Altera(janela)
                       End Sub)
        Next
        Assert.Empty(Mensagens)
        Assert.Equal({"Cozinha|S2|Balcao|Frete|P01|P01|40|2|80"}, Servicos())
        Assert.Equal("CH18A|||||||1", Peca("P01"))

        Ui.Executa(AddressOf EditaMaterial.Editat,
                   Sub(janela)
                       Servico(janela, 0, 1)
                       ' Selecting a second row without clearing keeps both selected, so each is
                       ' saved with its own quantity: 40 × 3 = 120.
                       Grade(janela, 8).Rows(1).Selected = True
                       Grade(janela, 8).Rows(1).Cells(3).Value = 3
                       Altera(janela)
                   End Sub)
        Assert.Equal({"Cozinha|S1|Balcao|Montagem|P01|P01|12.5|1|12.5", "Cozinha|S2|Balcao|Frete|P01|P01|40|3|120"}, Servicos())

        Ui.Executa(AddressOf EditaMaterial.Editat,
                   Sub(janela)
                       Marca(janela, "chkOutros")
                       ' With chkOutros ticked and no row selected, the save removes every service
                       ' of the piece, while the piece's Outros still reads 1.
                       Grade(janela, 8).ClearSelection()
                       Escolhe(janela, 2, 1)
                       Altera(janela)
                   End Sub)
        Assert.Empty(Mensagens)
        Assert.Empty(Servicos())
        Assert.Equal("CH18B|||||||1", Peca("P01"))
    End Sub

    <Fact>
    Public Sub VisibleAssemblyGetsTheChoicesOnEveryPieceAndItsServicesReplaced()
        ' P02 sits in group C2 with flag 1, alongside P03. The inserted rows give C2 a service
        ' under Cozinha and another under Sala.
        Texto("CodigoPeca", "P02")
        Texto("NomePeca1", "Porta direita")
        banco.Executa("INSERT INTO OutrosEscolhidosTabelas (NomeTabela, Codigo, TipoMovel, Peca) VALUES ('Cozinha','S1','Balcao','C2'), ('Sala','S1','Balcao','C2')")
        Ui.Executa(AddressOf EditaMaterial.Editat,
                   Sub(janela)
                       Marca(janela, "chkInterno")
                       Escolhe(janela, 3, 1)
                       Servico(janela, 1, 1)
                       Altera(janela)
                   End Sub)
        Assert.Empty(Mensagens)
        ' Both pieces of C2 receive the internal covering and P01 is untouched. Only the Cozinha
        ' service row of C2 is replaced; the Sala row stays as inserted.
        Assert.Equal("CH18A||RV2|||||1", Peca("P02"))
        Assert.Equal("CH18A||RV2|||||1", Peca("P03"))
        Assert.Equal("|||||||", Peca("P01"))
        Assert.Equal({"Cozinha|S2|Balcao|Frete|C2|P02|40|1|40", "Sala|S1|Balcao||C2||||"}, Servicos())
    End Sub

    <Fact>
    Public Sub SaoTodasIguaisCarriesTheLeftTapeToTheOtherEdges()
        Ui.Executa(AddressOf EditaMaterial.Editat,
                   Sub(janela)
                       ' Only the left tape comes from a grid. With chkIguais ticked, all four
                       ' edges get F35. Outros is 0 because no service was chosen.
                       Escolhe(janela, 4, 1)
                       Marca(janela, "chkEsquerda", "chkIguais", "chkAcima", "chkDireita", "chkAbaixo")
                       Altera(janela)
                   End Sub)
        Assert.Equal("CH18A|||F35|F35|F35|F35|0", Peca("P01"))
    End Sub

    <Fact>
    Public Sub MissingTableMaterialOrPieceAndSairChangeNothingThicknessZeroListsEverySheetAndOnlyACheckedCoveringMustExist()
        ' No seeded row belongs to a table called Sala, so the save only reports that.
        Texto("NomeTabela", "Sala01")
        Ui.Executa(AddressOf EditaMaterial.Editat, AddressOf Altera)
        Assert.Equal({"Tabela não existe"}, Mensagens)

        Texto("NomeTabela", "Cozinha01")
        ' With thickness 99, the save reports that no material or tape matches.
        Numero("Espessura", 99)
        Ui.Executa(AddressOf EditaMaterial.Editat, AddressOf Altera)
        Assert.Equal({"Não existe material ou fita cadastrada com a espesura da peça , volte e Cadastre material ou fita"}, Mensagens)

        Numero("Espessura", 18)
        ' P09 is listed in ListaGeralPecas but has no Pecas row, so nothing is updated.
        Texto("CodigoPeca", "P09")
        Ui.Executa(AddressOf EditaMaterial.Editat, AddressOf Altera)
        Assert.Equal({"Nada foi atualizado na peça"}, Mensagens)

        Texto("CodigoPeca", "P01")
        ' Thickness 0 lists all three sheets, 15-thick CH15 included. Sair closes the window
        ' without saving.
        Numero("Espessura", 0)
        Dim chapas As String = Nothing
        Ui.Executa(AddressOf EditaMaterial.Editat,
                   Sub(janela)
                       chapas = Codigos(janela, 2)
                       Controle(Of Button)(janela, "btnSair").PerformClick()
                   End Sub)
        Assert.Empty(Mensagens)
        Assert.Equal("CH18A,CH18B,CH15", chapas)
        Assert.Equal("|||||||", Peca("P01"))

        Numero("Espessura", 18)
        ' With the covering table empty and no covering box ticked, the save still goes through.
        ' Material takes the first listed sheet, CH18A.
        banco.Executa("DELETE FROM Revestimento")
        Ui.Executa(AddressOf EditaMaterial.Editat, AddressOf Altera)
        Assert.Empty(Mensagens)
        Assert.Equal("CH18A|||||||0", Peca("P01"))
    End Sub
End Class
