''' <summary>
''' The typed DataSets the table adapters fill and the form's grids bind to: each holds its one
''' table, with the columns of the adapter's mappings.
''' </summary>
Partial Public Class _C__Orcamento_Orcamento_mdfDataSet
    Inherits Global.System.Data.DataSet

    ''' <summary>
    ''' The Chapas property's initializer runs before the rest of this constructor, so the table
    ''' already exists when it is added here. Each instance gets its own table, since adding a table
    ''' that already belongs to another DataSet throws.
    ''' </summary>
    Public Sub New()
        Me.DataSetName = "_C__Orcamento_Orcamento_mdfDataSet"
        Me.Tables.Add(Me.Chapas)
    End Sub

    Public ReadOnly Property Chapas As New ChapasDataTable

    Public Class ChapasDataTable
        Inherits Global.System.Data.DataTable

        Public Sub New()
            ' "Chapas" is the name Prepara_EditaMaterial assigns as BindingSource1's DataMember,
            ' so renaming the table here breaks that binding.
            MyBase.New("Chapas")
            ' Columns get ordinals in the order they are added, so Codigo is column 0 and
            ' Desperdicio is column 6.
            Me.Columns.Add("Codigo", GetType(String))
            Me.Columns.Add("Descricao", GetType(String))
            Me.Columns.Add("Base", GetType(Decimal))
            Me.Columns.Add("Altura", GetType(Decimal))
            Me.Columns.Add("Espessura", GetType(Decimal))
            Me.Columns.Add("Preco", GetType(Decimal))
            Me.Columns.Add("Desperdicio", GetType(Decimal))
        End Sub
    End Class
End Class

Partial Public Class _C__Orcamento_Orcamento_mdfDataSet1
    Inherits Global.System.Data.DataSet

    Public Sub New()
        Me.DataSetName = "_C__Orcamento_Orcamento_mdfDataSet1"
        Me.Tables.Add(Me.Revestimento)
    End Sub

    Public ReadOnly Property Revestimento As New RevestimentoDataTable

    Public Class RevestimentoDataTable
        Inherits Global.System.Data.DataTable

        Public Sub New()
            ' BindingSource2 and BindingSource8 both name this table by the text "Revestimento".
            MyBase.New("Revestimento")
            Me.Columns.Add("Codigo", GetType(String))
            Me.Columns.Add("Descricao", GetType(String))
            Me.Columns.Add("Base", GetType(Decimal))
            Me.Columns.Add("Altura", GetType(Decimal))
            Me.Columns.Add("Preco", GetType(Decimal))
            Me.Columns.Add("Sobremedida", GetType(Decimal))
            Me.Columns.Add("Veio", GetType(String))
        End Sub
    End Class
End Class

Partial Public Class _C__Orcamento_Orcamento_mdfDataSet2
    Inherits Global.System.Data.DataSet

    Public Sub New()
        Me.DataSetName = "_C__Orcamento_Orcamento_mdfDataSet2"
        Me.Tables.Add(Me.Fitas)
    End Sub

    Public ReadOnly Property Fitas As New FitasDataTable

    Public Class FitasDataTable
        Inherits Global.System.Data.DataTable

        Public Sub New()
            ' BindingSource4, BindingSource5 and BindingSource6 all name this table by the text
            ' "Fitas".
            MyBase.New("Fitas")
            Me.Columns.Add("Codigo", GetType(String))
            Me.Columns.Add("Descricao", GetType(String))
            Me.Columns.Add("Largura", GetType(Decimal))
            Me.Columns.Add("Espessura", GetType(Decimal))
            Me.Columns.Add("Preco", GetType(Decimal))
            Me.Columns.Add("Sobras", GetType(Decimal))
        End Sub
    End Class
End Class

Partial Public Class _C__Orcamento_Orcamento_mdfDataSet4
    Inherits Global.System.Data.DataSet

    ''' <summary>
    ''' Filled by PecasTableAdapter in btnAltera_Click, which turns EnforceConstraints off on the
    ''' whole DataSet before the Fill.
    ''' </summary>
    Public Sub New()
        Me.DataSetName = "_C__Orcamento_Orcamento_mdfDataSet4"
        Me.Tables.Add(Me.Pecas)
    End Sub

    Public ReadOnly Property Pecas As New PecasDataTable

    Public Class PecasDataTable
        Inherits Global.System.Data.DataTable

        Public Sub New()
            MyBase.New("Pecas")
            ' These five text columns take ordinals 0 to 4. "Peça" keeps its cedilla to match the
            ' dbo.Pecas.Peça column that the per-piece UPDATE filters on. Adding any name twice
            ' throws DuplicateNameException.
            For Each texto As String In New String() {"NomeTabela", "tipo", "Peça", "NomePeca", "Movel"}
                Me.Columns.Add(texto, GetType(String))
            Next
            Me.Columns.Add("EnderecoEspessura", GetType(Integer))
            Me.Columns.Add("Material", GetType(String))
            Me.Columns.Add("Textura", GetType(String))
            ' Each loop adds its names in array order, so ordinals continue without gaps: Valor is
            ' 8 and Dimz is 12.
            For Each numero As String In New String() {"Valor", "ValorCliente", "Dimx", "Dimy", "Dimz"}
                Me.Columns.Add(numero, GetType(Decimal))
            Next
            ' These are ordinals 13 to 18, the covering and edge-tape columns that btnAltera_Click
            ' sets through its UPDATE statements.
            For Each texto As String In New String() {"RevestimentoExt", "RevestimentoInt", "FitaEsq", "FitaAcima", "FitaDir", "FitaAbaixo"}
                Me.Columns.Add(texto, GetType(String))
            Next
            For Each numero As String In New String() {"Espessura", "Base", "Altura"}
                Me.Columns.Add(numero, GetType(Decimal))
            Next
            ' Outros is the last of the 23 columns, at ordinal 22. btnAltera_Click writes it as
            ' the text "0" or "1".
            Me.Columns.Add("Outros", GetType(Integer))
        End Sub
    End Class
End Class

Partial Public Class _C__Orcamento_Orcamento_mdfDataSet5
    Inherits Global.System.Data.DataSet

    Public Sub New()
        Me.DataSetName = "_C__Orcamento_Orcamento_mdfDataSet5"
        Me.Tables.Add(Me.Outros)
    End Sub

    Public ReadOnly Property Outros As New OutrosDataTable

    Public Class OutrosDataTable
        Inherits Global.System.Data.DataTable

        Public Sub New()
            ' "Outros" is the table name this DataSet exposes for OutrosTableAdapter.Fill.
            MyBase.New("Outros")
            Me.Columns.Add("Codigo", GetType(String))
            Me.Columns.Add("Descricao", GetType(String))
            Me.Columns.Add("Preco", GetType(Decimal))
        End Sub
    End Class
End Class
