Namespace _C__Orcamento_Orcamento_mdfDataSet1TableAdapters
    
    '''<summary>
    '''Represents the connection and command used to retrieve the coverings (Revestimento).
    '''</summary>
    <Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
     Global.System.ComponentModel.ToolboxItem(true)>  _
    Public Class RevestimentoTableAdapter
        Inherits Global.System.ComponentModel.Component
        
        ''' <summary>
        ''' Stays Nothing until the Adapter property first needs it, so no connection object or
        ''' query exists before the first Fill.
        ''' </summary>
        Private _adapter As Global.System.Data.SqlClient.SqlDataAdapter
        
        Private _clearBeforeFill As Boolean
        
        Public Sub New()
            MyBase.New
            ' Each Fill empties the target table first unless a caller sets this to False, in
            ' which case the fetched rows are added to the rows the table already holds.
            Me.ClearBeforeFill = true
        End Sub
        
        Private ReadOnly Property Adapter() As Global.System.Data.SqlClient.SqlDataAdapter
            Get
                ' The first read builds the adapter, and every later read returns that same
                ' adapter with its connection.
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
        
        Public Property ClearBeforeFill() As Boolean
            Get
                Return Me._clearBeforeFill
            End Get
            Set
                Me._clearBeforeFill = value
            End Set
        End Property
        
        Private Sub InitAdapter()
            Dim connection As Global.System.Data.SqlClient.SqlConnection = New Global.System.Data.SqlClient.SqlConnection()
            ' The connection string is read from the application settings only when the adapter is
            ' built, so a change to that setting reaches an adapter only before its first Fill.
            connection.ConnectionString = Global.Orcamento.My.MySettings.Default.C__Orcamento_Orcamento_mdfConnectionString
            Me._adapter = New Global.System.Data.SqlClient.SqlDataAdapter("SELECT Codigo, Descricao, Base, Altura, Preco, Sobremedida, Veio FROM dbo.Revestimento", connection)
            Dim tableMapping As Global.System.Data.Common.DataTableMapping = New Global.System.Data.Common.DataTableMapping()
            ' The adapter names a SELECT's result set "Table". This mapping sends it into the
            ' Revestimento DataTable, with each of the seven columns kept under its own name.
            tableMapping.SourceTable = "Table"
            tableMapping.DataSetTable = "Revestimento"
            tableMapping.ColumnMappings.Add("Codigo", "Codigo")
            tableMapping.ColumnMappings.Add("Descricao", "Descricao")
            tableMapping.ColumnMappings.Add("Base", "Base")
            tableMapping.ColumnMappings.Add("Altura", "Altura")
            tableMapping.ColumnMappings.Add("Preco", "Preco")
            tableMapping.ColumnMappings.Add("Sobremedida", "Sobremedida")
            tableMapping.ColumnMappings.Add("Veio", "Veio")
            Me._adapter.TableMappings.Add(tableMapping)
        End Sub
        
        ''' <summary>
        ''' Returns the row count reported by SqlDataAdapter.Fill, which opens the connection for
        ''' the query and closes it again if it was closed.
        ''' </summary>
        Public Overloads Overridable Function Fill(ByVal dataTable As _C__Orcamento_Orcamento_mdfDataSet1.RevestimentoDataTable) As Integer
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
    End Class
End Namespace
