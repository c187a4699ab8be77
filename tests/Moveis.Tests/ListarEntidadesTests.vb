Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Orcamento

Public Class ListarEntidadesTests
    ''' <summary>
    ''' Builds a solid from a handle, a layer, an optional bounding box and xdata.
    ''' </summary>
    Private Shared Function Solido(ByVal handle As Long, ByVal layer As String, ByVal caixa As Extents3d?, ParamArray xdata() As TypedValue) As Solid3d
        Return New Solid3d With {.Handle = New Handle(handle), .Layer = layer, .Bounds = caixa, .XData = New ResultBuffer(xdata)}
    End Function

    Private Shared Function Caixa(ByVal x As Double, ByVal y As Double, ByVal z As Double) As Extents3d?
        Return New Extents3d(New Point3d(0, 0, 0), New Point3d(x, y, z))
    End Function

    ''' <summary>
    ''' Adds a block reference on layer MODULOS, with one attribute for each "TAG=value" string.
    ''' </summary>
    Private Shared Sub Bloco(ByVal espaco As BlockTableRecord, ByVal handle As Long, ParamArray atributos() As String)
        Dim referencia As New BlockReference With {.Handle = New Handle(handle), .Layer = "MODULOS"}
        espaco.AppendEntity(referencia)
        For Each atributo In atributos
            referencia.AttributeCollection.AppendAttribute(New AttributeReference With {.Tag = atributo.Split("="c)(0), .TextString = atributo.Split("="c)(1)})
        Next
    End Sub

    <Fact>
    Public Sub LnvListsTheDomusSolidsAndCodedBlocksAndNamesTheDrawing()
        Dim db As New Database With {.OriginalFileName = "/obras/cozinha.dwg"}
        Dim tr As Transaction = db.TransactionManager.StartTransaction()
        Dim espaco As BlockTableRecord = CType(tr.GetObject(db.CurrentSpaceId, OpenMode.ForWrite), BlockTableRecord)
        ' Only solids whose xdata carries DOMUS are listed, using the string that follows it.
        ' "PORTA;tpi" gives name PORTA and code IRREGtpi. CADEIRA, the boxless "lateral" and the
        ' plain entity are left out.
        espaco.AppendEntity(Solido(&H1A, "PORTAS", Caixa(600, 18, 720), New TypedValue(1001, "DOMUS"), New TypedValue(1000, "PORTA;tpi")))
        espaco.AppendEntity(Solido(&H1B, "X", Caixa(1, 1, 1), New TypedValue(1001, "DOMUS"), New TypedValue(1000, "CADEIRA;a")))
        espaco.AppendEntity(Solido(&H1C, "X", Nothing, New TypedValue(1001, "DOMUS"), New TypedValue(1000, "lateral")))
        espaco.AppendEntity(Solido(&H1D, "FUNDOS", Caixa(400, 3, 500), New TypedValue(1000, "TAMPO;x"), New TypedValue(1001, "DOMUS"), New TypedValue(1000, "FUNDO")))
        espaco.AppendEntity(New Entity With {.Handle = New Handle(&H1E), .Layer = "0"})
        ' The block without CODIGO is skipped. A missing LARGURA is written as 0.00.
        Bloco(espaco, &H2A, "NOME=Balcao", "CODIGO=BAL800", "LARGURA=800", "ALTURA=850", "PROFUNDIDADE=550")
        Bloco(espaco, &H2B, "NOME=Sem codigo")
        Bloco(espaco, &H2C, "NOME=Aereo", "CODIGO=AER600", "ALTURA=700", "PROFUNDIDADE=350")
        Application.DocumentManager.MdiActiveDocument = New Document(db)

        Call New ListarEntidades().Entidades()

        Dim pasta As String = My.Application.Info.DirectoryPath
        ' Each line holds code, width, height, depth, name, layer and hex handle. Solid sizes are
        ' taken from the box as X, Z, Y, so 600×18×720 reads 600.00, 720.00, 18.00.
        Dim listados As String() = {"'IRREGtpi','600.00','720.00','18.00','PORTA','PORTAS','1A'",
                                    "'','400.00','500.00','3.00','FUNDO','FUNDOS','1D'",
                                    "'BAL800','800.00','850.00','550.00','Balcao','MODULOS','2A'",
                                    "'AER600','0.00','700.00','350.00','Aereo','MODULOS','2C'"}
        Assert.Equal(listados, IO.File.ReadAllLines(IO.Path.Combine(pasta, "listaelementos.txt")))
        ' The drawing's file name is written without its folder.
        Assert.Equal({"cozinha.dwg"}, IO.File.ReadAllLines(IO.Path.Combine(pasta, "projetoatual.txt")))

        ' A size that is not a number ends the command, and what was listed before it is kept.
        Bloco(espaco, &H2D, "CODIGO=X1", "LARGURA=oitenta")
        ' ThrowsAny also accepts exceptions derived from InvalidCastException.
        Assert.ThrowsAny(Of InvalidCastException)(Sub() Call New ListarEntidades().Entidades())
        Assert.Equal(listados, IO.File.ReadAllLines(IO.Path.Combine(pasta, "listaelementos.txt")))
    End Sub
End Class
