Imports System.Windows
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD
Imports System.Windows.Forms
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.Geometry
Imports Autodesk.AutoCAD.EditorInput
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.Common

Partial Public Class EditaMaterial
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The same connection-string setting the table adapters use, so a config can point both at the
    ''' database server.
    ''' </summary>
    Public Shared ConnString As String = My.Settings.C__Orcamento_Orcamento_mdfConnectionString
    ''' <summary>
    ''' One connection shared by every form instance and command call; AbreConexao opens it, and
    ''' testaTabela needs it already open.
    ''' </summary>
    Public Shared conexão As New SqlConnection(EditaMaterial.ConnString)

    Public Shared Espessura As Double = 0.0


    <CommandMethodAttribute("EditaTabela")> Public Shared Sub Editat()

        Dim novo As New EditaMaterial()
        novo.Prepara_EditaMaterial()

    End Sub

    Public Function testaTabela(ByVal nome As String) As Boolean
        Dim dbReader As DbDataReader = Nothing
        Dim dbCommand As DbCommand = conexão.CreateCommand

        Dim sqlTestaTabela As String = "SELECT * FROM Pecas WHERE RTRIM(LTRIM(NomeTabela)) = @NomeTabela"
        dbCommand.CommandText = sqlTestaTabela
        dbCommand.Parameters.Add(New SqlParameter("@NomeTabela", nome))
        Try
            dbReader = dbCommand.ExecuteReader
            ' The table exists when Pecas holds a piece of it.
            testaTabela = dbReader.Read()
            If Not testaTabela Then MsgBox("Tabela não existe")

        Catch ex As System.Exception
            ' Both the exception text and the fixed message are shown, so one failure produces two
            ' dialogs.
            MessageBox.Show(ex.Message)
            testaTabela = False

            MsgBox("Tabela não existe")

        End Try
        ' Closed outside the Try so the shared connection is freed in both outcomes; it accepts
        ' only one open reader at a time.
        If dbReader IsNot Nothing Then dbReader.Close()

    End Function

    Public Sub AbreConexao()

        'conectando...'
        Try
            ' Calling Open on a connection that is already open throws. The error is only shown,
            ' so callers continue as if connected.
            conexão.Open()

        Catch ex As System.Exception
            MessageBox.Show(ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Reads the piece being edited from the drawing's variables (text in NomeTabela, NomePeca1,
    ''' Tipo and CodigoPeca, the number Espessura), fills the grids with the sheets of that
    ''' thickness, the coverings, the edge tapes wider than it and the services, and shows the form.
    ''' </summary>
    Public Sub Prepara_EditaMaterial()
        NomeTabela = LeVariavel("NomeTabela")
        NomePeca1 = LeVariavel("NomePeca1")
        Tipo = LeVariavel("Tipo")
        CodigoPeca = LeVariavel("CodigoPeca")
        Espessura = LeVariavel("Espessura")
        txtTabela.Text = NomeTabela
        txtPeca.Text = NomePeca1
        txtTipo.Text = Tipo
        txtEspessura.Text = Espessura

        ' A save that stopped early leaves the shared connection open, and Open throws then.
        If conexão.State <> ConnectionState.Closed Then conexão.Close()
        AbreConexao()
        ' Pecas holds the table's name without its last two characters, as btnAltera looks it up.
        If Not testaTabela(Mid(NomeTabela, 1, Len(NomeTabela) - 2)) Then Exit Sub
        conexão.Close()

        ' Mono drops the table of a BindingSource chained to another when the designer names it
        ' before the parent has its DataSet: name the tables again.
        BindingSource1.DataMember = "Chapas"
        BindingSource2.DataMember = "Revestimento"
        BindingSource8.DataMember = "Revestimento"
        BindingSource4.DataMember = "Fitas"
        BindingSource5.DataMember = "Fitas"
        BindingSource6.DataMember = "Fitas"
        ChapasTableAdapter.FillByEspessura(_C__Orcamento_Orcamento_mdfDataSet.Chapas, Espessura)
        RevestimentoTableAdapter.Fill(_C__Orcamento_Orcamento_mdfDataSet1.Revestimento)
        FitasTableAdapter.FillByLargura(_C__Orcamento_Orcamento_mdfDataSet2.Fitas, Espessura)
        OutrosTableAdapter.Fill(_C__Orcamento_Orcamento_mdfDataSet5.Outros)
        ' "São todas Iguais?" rebinds the next edges' grids to this source: the left edge's tapes,
        ' with its current row, so they show the same tape.
        FitasBindingSource = BindingSource3
        Me.ShowDialog()
    End Sub

    ''' <summary>
    ''' The first value of a drawing variable: text for an RTSTR, else the number; Nothing when the
    ''' variable is not set.
    ''' </summary>
    Private Function LeVariavel(ByVal nome As String) As Object
        Dim resultado As IntPtr = IntPtr.Zero
        If acedGetSym(nome, resultado) <> 5100 OrElse resultado = IntPtr.Zero Then Return Nothing
        Dim valores() As TypedValue = CType(DisposableWrapper.Create(GetType(ResultBuffer), resultado, True), ResultBuffer).AsArray
        If valores(0).TypeCode = RTSTR Then Return CStr(valores(0).Value)
        Return valores(0).Value
    End Function

End Class
