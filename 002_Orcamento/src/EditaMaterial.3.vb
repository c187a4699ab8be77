Imports System.Data.SqlClient
Imports Autodesk.AutoCAD.Runtime
Imports System.Data.OleDb
Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.Geometry


Partial Public Class EditaMaterial
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' This registers the AutoCAD command EditaTabela.
    ''' </summary>
    <CommandMethod("EditaTabela")>
    Shared Sub Editat()
        Dim ed1 As EditaMaterial = New EditaMaterial()
        ed1.Prepara_EditaMaterial()

    End Sub

    Public Shared ConnString As String = "Data Source=(local); Initial Catalog=C:\ORCAMENTO\Orcamento.mdf;Integrated Security=True"
    ''' <summary>
    ''' A single connection is shared by every instance of the form; each method opens and closes
    ''' this same object.
    ''' </summary>
    Public Shared conexão As New SqlConnection(ConnString)
    Public Shared Espessura As Double = 0

    ''' <summary>
    ''' ExecuteReader needs conexão to be open already. The function returns True once the query on
    ''' Pecas runs and reads.
    ''' </summary>
    Public Function testaTabela(nome As String) As Boolean
        Dim reader As System.Data.Common.DbDataReader = Nothing
        'procura tabela
        Dim cmdverifica As System.Data.Common.DbCommand = conexão.CreateCommand()
        Dim strverifica As String
        strverifica = "SELECT * FROM Pecas"
        cmdverifica.CommandText = (strverifica)
        Try
            reader = cmdverifica.ExecuteReader()
            reader.Read()
            testaTabela = True
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show(ex.Message)
            testaTabela = False
            MsgBox("Tabela não existe")
        End Try
    End Function

    'SUB DA CONEXAO DE BASE DADOS
    Public Sub AbreConexao()

        ' Call this only while the connection is closed, because Open throws otherwise.
        Try
            conexão.Open()
            If conexão.State = ConnectionState.Open Then
            End If
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            MessageBox.Show(ex.Message)
        End Try


    End Sub

    Private Sub btnAltera_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAltera.Click

        'TRAZ TODOS OS CODIGOS DE MATERIAL PARA PECAS
        Dim TableAdapter2 As New Orcamento._C__Orcamento_Orcamento_mdfDataSet1TableAdapters.RevestimentoTableAdapter
        Dim _C__Orcamento_Orcamento_mdfDataSet4 As New Orcamento._C__Orcamento_Orcamento_mdfDataSet4
        Dim PecasTableAdapter As New Orcamento._C__Orcamento_Orcamento_mdfDataSet4TableAdapters.PecasTableAdapter
        Dim _C__Orcamento_Orcamento_mdfDataSet As New Orcamento._C__Orcamento_Orcamento_mdfDataSet
        Dim ChapasTableAdapter As New Orcamento._C__Orcamento_Orcamento_mdfDataSetTableAdapters.ChapasTableAdapter

        Dim TableAdapter5Ext As New Orcamento._C__Orcamento_Orcamento_mdfDataSet1TableAdapters.RevestimentoTableAdapter
        Dim TableAdapter5Int As New Orcamento._C__Orcamento_Orcamento_mdfDataSet1TableAdapters.RevestimentoTableAdapter
        Dim TableAdapter5 As New Orcamento._C__Orcamento_Orcamento_mdfDataSet1TableAdapters.RevestimentoTableAdapter


        Dim FitasDataTable5 As New Orcamento._C__Orcamento_Orcamento_mdfDataSet2.FitasDataTable
        Dim FitasTableAdapter5 As New Orcamento._C__Orcamento_Orcamento_mdfDataSet2TableAdapters.FitasTableAdapter
        Dim FitasDataTable4 As New Orcamento._C__Orcamento_Orcamento_mdfDataSet2.FitasDataTable
        Dim FitasTableAdapter4 As New Orcamento._C__Orcamento_Orcamento_mdfDataSet2TableAdapters.FitasTableAdapter
        Dim FitasDataTable3 As New Orcamento._C__Orcamento_Orcamento_mdfDataSet2.FitasDataTable
        Dim FitasTableAdapter3 As New Orcamento._C__Orcamento_Orcamento_mdfDataSet2TableAdapters.FitasTableAdapter
        Dim FitasDataTable2 As New Orcamento._C__Orcamento_Orcamento_mdfDataSet2.FitasDataTable
        Dim FitasTableAdapter2 As New Orcamento._C__Orcamento_Orcamento_mdfDataSet2TableAdapters.FitasTableAdapter
        Dim FitasDataTable As New Orcamento._C__Orcamento_Orcamento_mdfDataSet2.FitasDataTable
        Dim FitasTableAdapter As New Orcamento._C__Orcamento_Orcamento_mdfDataSet2TableAdapters.FitasTableAdapter

        Dim _C__Orcamento_Orcamento_mdfDataSet5 As New Orcamento._C__Orcamento_Orcamento_mdfDataSet5
        Dim OutrosTableAdapter As New Orcamento._C__Orcamento_Orcamento_mdfDataSet5TableAdapters.OutrosTableAdapter

        Dim strInsert As String = Nothing
        Dim strAcima As String = Nothing
        Dim strInsertR As String = Nothing
        Dim strInsertRI As String = Nothing
        Dim strInsertO As String = Nothing
        Dim Espessura3material As Double = 0
        Dim strabaixo As String = Nothing
        Dim Espessura3dir As Double = 0
        Dim strdir As String = Nothing
        Dim Espessura3esq As Double = 0
        Dim stresq As String = Nothing
        Dim strinsertprincipal As String = Nothing
        Dim Nomepeça As String = Nothing

        Dim val As String = Nothing
        Dim strupdate As String = Nothing

        'Controle para Sub de Conexao do Banco de Dados 

        If conexão.State <> ConnectionState.Closed Then
            conexão.Close()
        End If
        conexão.Open()


        'Seleciona o Nome do Material 
        _C__Orcamento_Orcamento_mdfDataSet4.EnforceConstraints = False
        ' With constraints off, rows that break the dataset's keys or nullability load without
        ' throwing.
        PecasTableAdapter.Fill(_C__Orcamento_Orcamento_mdfDataSet4.Pecas)
        _C__Orcamento_Orcamento_mdfDataSet4.EnforceConstraints = False
        PecasTableAdapter.Fill(_C__Orcamento_Orcamento_mdfDataSet4.Pecas)

        txtTabela.Text = NomeTabela
        txtPeca.Text = NomePeca1
        ' Tipo must be set before the click, or ToString throws.
        txtTipo.Text = Tipo.ToString

        ' The last grid row is treated as the new-row placeholder, so a count of 1 means no
        ' records.
        If (DataGridView2.Rows.Count - 1 <= 0) Or (DataGridView1.RowCount - 1 <= 0) Then
            MsgBox("Não existe material ou fita cadastrada com a espesura da peça , volte e Cadastre material ou fita")
            Me.Close()

        Else

            'se não exite registro de material então o usuário deve cadastrar o material
            If ((DataGridView2.Rows.Count - 1) <= 0) Then
                MsgBox("Não existe material cadastrado com a espesura da peça, volte e cadastre material")
                Me.Close()

            Else
                'Capturar o código dos materiais
                ltcCodigo = DataGridView2.CurrentRow.Cells(0).Value() ' traz o Codigo da linha selecionado.


                'traz selecao de revestimento e fita de borda
                'Captura codigo revestimento
                Dim IndexDGEx As Integer ' definir variável linha atual

                Dim strrevext As String = Nothing
                Dim strrevint As String = Nothing
                Dim stresqmat As String = Nothing
                Dim strdirmat As String = Nothing
                Dim straccimamat As String = Nothing
                Dim stracinamat As String = Nothing
                Dim strinsertout As String = Nothing


                'revestimento Externo
                If chkExterno.Checked Then
                    IndexDGEx = DataGridView1.CurrentRow.Index 'traz o número da linha do Datagrid
                    If (DataGridView1.Rows.Count - 1 <= 0) Then
                        MsgBox("Não existe material de revestimento cadastrado")

                    End If
                    strrevext = DataGridView1.Rows(IndexDGEx).Cells(0).Value()
                    ' The box is cleared after its code is read, so the next save ignores this
                    ' side unless it is ticked again.
                    chkExterno.Checked = False

                End If
                'revestimento Interno
                If chkInterno.Checked Then
                    Dim IndexDGIn As Integer ' definir variável linha atual
                    IndexDGIn = DataGridView3.CurrentRow.Index
                    If (DataGridView3.Rows.Count - 1 <= 0) Then
                        MsgBox("Não existe material de revestimento cadastrado")

                    End If

                    strrevint = DataGridView3.Rows(IndexDGIn).Cells(0).Value()
                    chkInterno.Checked = False

                End If


                'fita esquerda
                If chkEsquerda.Checked Then
                    If (DataGridView4.Rows.Count - 1 <= 0) Then
                        MsgBox("Não existem Fitas de borda cadastradas com a espesura igual ou maior à paça, volte e Cadastre material")
                        Me.Close()
                        Exit Sub

                    End If

                    Dim IndexDG As Integer
                    IndexDG = DataGridView4.CurrentRow.Index

                    ' The left tape is held in strabaixo, and that variable is what goes to
                    ' FitaEsq.
                    strabaixo = DataGridView4.Rows(IndexDG).Cells(0).Value()


                    'se os dois lados marcado
                    If chkIguais.Checked Then
                        ' With chkIguais ticked, the next side's grid is rebound to the tape list:
                        ' left feeds the top grid, top feeds the right grid, and right feeds the
                        ' bottom grid.
                        Me.DataGridView5.DataSource = Me.FitasBindingSource

                    End If
                    chkEsquerda.Checked = False

                End If

                '2-fita Cima
                If chkAcima.Checked Then
                    If (DataGridView5.Rows.Count - 1 <= 0) Then
                        MsgBox("Não existem Fitas de borda cadastradas com a espesura igual ou maior à paça, volte e Cadastre material")
                        Me.Close()
                        Exit Sub

                    End If
                    Dim IndexDG As Integer
                    IndexDG = DataGridView5.CurrentRow.Index

                    strAcima = DataGridView5.Rows(IndexDG).Cells(0).Value()

                    'se os dois lados marcado
                    If chkIguais.Checked Then
                        Me.DataGridView6.DataSource = Me.FitasBindingSource

                    End If
                    chkEsquerda.Checked = False

                End If
                chkAcima.Checked = False


                '3-fita Direita
                If chkDireita.Checked Then
                    If (DataGridView6.Rows.Count - 1 <= 0) Then
                        MsgBox("Não existem Fitas de borda cadastradas com a espesura igual ou maior à paça, volte e Cadastre material")
                        Me.Close()
                        Exit Sub

                    End If

                    Dim IndexDG As Integer
                    IndexDG = DataGridView6.CurrentRow.Index

                    strdir = DataGridView6.Rows(IndexDG).Cells(0).Value()

                    'se os dois lados marcado
                    If chkIguais.Checked Then
                        Me.DataGridView7.DataSource = Me.FitasBindingSource

                    End If
                End If
                chkDireita.Checked = False

                '4 Fita Abaixo
                If chkAbaixo.Checked Then
                    If (DataGridView7.Rows.Count - 1 <= 0) Then
                        MsgBox("Não existem Fitas de borda cadastradas com a espesura igual ou maior à paça, volte e Cadastre material")
                        Me.Close()
                        Exit Sub

                    End If

                    Dim IndexDG As Integer
                    IndexDG = DataGridView7.CurrentRow.Index

                    ' The bottom tape is held in straccimamat and is written to FitaAbaixo.
                    straccimamat = DataGridView7.Rows(IndexDG).Cells(0).Value()

                    chkAbaixo.Checked = False

                End If


                'transfere serviço para tabela de Outros(Serviços)
                Dim valchk As Integer = 0


                ' One insert runs for each selected row of DataGridView8, and the connection is
                ' reset after each one.
                If (chkOutros.Checked) Then

                    'pesquisar o Grid do Serviço
                    For Each selectedRows_DataGridView As DataGridViewRow In DataGridView8.SelectedRows


                        Dim serv_Codigo As String = selectedRows_DataGridView.Cells(0).Value
                        Dim serv_Des As String = selectedRows_DataGridView.Cells(1).Value
                        ' Cells 2 and 3 are converted implicitly; a value that does not convert
                        ' throws before this row is inserted, and rows already inserted stay.
                        Dim serv_Valor As Double = selectedRows_DataGridView.Cells(2).Value
                        Dim serv_Quantidade As Integer = selectedRows_DataGridView.Cells(3).Value

                        ' The total is price times quantity, for example 12.5 * 4 = 50.
                        Dim serv_valortotal As Double = serv_Valor * serv_Quantidade

                        Dim strnate As String
                        ' Only the first 20 characters of the part name are stored; shorter names
                        ' pass unchanged.
                        strnate = Mid(txtPeca.Text, 1, 20)
                        If conexão.State <> ConnectionState.Closed Then
                            conexão.Close()
                        End If
                        conexão.Open()

                        MsgBox("Estou deletando")
                        Dim queryBorrar As String = "DELETE FROM dbo.OutrosEscolhidosTabelas"
                        Dim queryString As String = _
                                "Insert Into dbo.OutrosEscolhidosTabelas  (NomeTabela,Codigo, Descricao,NomePeca,Valor,Quantidade, ValorTotal )  " _
                                & " VALUES (@NomeTabela, @Codigo, @Descricao, @NomePeca, @Valor, @Quantidade, @ValorTotal)"
                        Dim command1 As SqlCommand = New SqlCommand(queryString, conexão)
                        command1.Parameters.AddWithValue("@NomeTabela", txtTabela.Text)
                        ' The code is stored with a leading space and ValorTotal with a trailing
                        ' one, so comparisons against these columns need trimming.
                        command1.Parameters.AddWithValue("@Codigo", " " & serv_Codigo)
                        command1.Parameters.AddWithValue("@Descricao", If(serv_Des, String.Empty))
                        command1.Parameters.AddWithValue("@NomePeca", If(strnate, String.Empty))
                        ' CStr formats with the current culture, so the column receives text such
                        ' as "12,5" under a comma-decimal culture, not a number.
                        command1.Parameters.AddWithValue("@Valor", CStr(serv_Valor))
                        command1.Parameters.AddWithValue("@Quantidade", CStr(serv_Quantidade))
                        command1.Parameters.AddWithValue("@ValorTotal", CStr(serv_valortotal) & " ")
                        Dim inseridos As Integer = command1.ExecuteNonQuery()


                        If conexão.State <> ConnectionState.Closed Then
                            conexão.Close()
                        End If
                        conexão.Open()
                        ' valchk becomes 1 only when at least one service row was selected, and it
                        ' is saved into Outros as "1" or "0".
                        valchk = 1
                    Next


                    'tirar as quantidades do grid

                    For n As Integer = 0 To DataGridView8.RowCount - 2 Step +1

                        DataGridView8.Rows(n).Cells(3).Value = 0

                    Next

                    chkOutros.Checked = False
                End If

                'Retirar o nome do banco de Dados OS _mdf
                txtTabela.Text = Mid(txtTabela.Text, 1, (Len(txtTabela.Text) - 2))

                ' The WHERE trims the stored columns, so rows saved with padding still match the
                ' trimmed parameters. Every row sharing the name, table and type is updated.
                strInsert = "UPDATE dbo.Pecas SET   Material= @Material, " & _
                    "RevestimentoExt = @RevestimentoExt ,RevestimentoInt =@RevestimentoInt ,FitaEsq = @FitaEsq,FitaDir=@FitaDir," & _
                    "FitaAcima= @FitaAcima,FitaAbaixo=@FitaAbaixo, Outros = @Outros " & _
                    "WHERE ((lTRIM(RTRIM(Pecas.NomePeca)) = @NomePeca) and (RTRIM(LTRIM(Pecas.NomeTabela)) = @NomeTabela ) and (Ltrim(Rtrim(Pecas.tipo)) = @Tipo )) "

                Dim cmd As New SqlCommand(strInsert, conexão)
                ' The code is stored with a space on each side, so any comparison against Material
                ' must trim it.
                cmd.Parameters.AddWithValue("@Material", " " & ltcCodigo & " ")
                ' Concatenating Nothing gives an empty string, so an unticked covering is stored
                ' as a single space.
                cmd.Parameters.AddWithValue("@RevestimentoExt", strrevext & " ")
                cmd.Parameters.AddWithValue("@RevestimentoInt", strrevint & " ")
                ' If() turns Nothing into an empty string, because AddWithValue given Nothing
                ' leaves the parameter without a value and the command fails.
                cmd.Parameters.AddWithValue("@FitaEsq", If(strabaixo, String.Empty))
                cmd.Parameters.AddWithValue("@FitaDir", If(strdir, String.Empty))
                cmd.Parameters.AddWithValue("@FitaAcima", If(strAcima, String.Empty))
                cmd.Parameters.AddWithValue("@FitaAbaixo", If(straccimamat, String.Empty))
                cmd.Parameters.AddWithValue("@Outros", CStr(valchk))
                cmd.Parameters.AddWithValue("@NomePeca", Trim(txtPeca.Text))
                cmd.Parameters.AddWithValue("@NomeTabela", Trim(txtTabela.Text))
                cmd.Parameters.AddWithValue("@Tipo", Trim(txtTipo.Text))
                Dim i As Integer = cmd.ExecuteNonQuery()


                ' i is the number of rows affected, and 0 means no Pecas row matched the name,
                ' table and type.
                If i <= 0 Then
                    ' Saving still goes on after this message: the selections are cleared and the
                    ' connection is closed.
                    MsgBox("Nada foi atualizado")

                End If

                DataGridView1.ClearSelection()
                DataGridView2.ClearSelection()
                DataGridView3.ClearSelection()
                DataGridView4.ClearSelection()
                DataGridView5.ClearSelection()
                DataGridView6.ClearSelection()
                DataGridView7.ClearSelection()
                DataGridView8.ClearSelection()
                ' The Exit Sub paths return before this line and leave the connection open; the
                ' next click closes it before reopening.
                conexão.Close()
            End If
        End If

    End Sub

    Private Sub btnSair_Click(sender As System.Object, e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub
End Class
