' Saves the material, coverings, edge bands and extra items chosen for one piece of a table, then
' resets the selection controls. The piece, table and furniture type come from shared values set
' outside this form (NomeTabela, NomePeca1, Tipo, CodigoPeca), and each choice comes from the
' current or selected rows of the form's grids. A lookup in ListaGeralPecas decides the scope:
' when the piece is flagged with 1 in that row, the choices are written to every piece of its
' assembly; otherwise only the piece itself changes. All commands run on the shared connection
' conexão, which the save handler opens at its start and closes at its end. The exit button only
' closes the form.
Imports System.Data
Imports System.Data.Common
Imports System.Data.SqlClient
Imports System.Data.SqlTypes

Partial Public Class EditaMaterial
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the choices into locals and checks that the required grids have rows. It runs the
    ''' lookup, then rewrites the extras rows in OutrosEscolhidosTabelas when chkOutros is checked,
    ''' and finally updates dbo.Pecas. Every check box it reads is unchecked along the way, and the
    ''' grids are reset at the end so the next click starts from a blank choice.
    ''' </summary>
    Private Sub btnAltera_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAltera.Click
        Dim Row As DataGridViewRow = Nothing
        Dim ComandoChapas As DbCommand
        Dim DsPecas As New Orcamento._C__Orcamento_Orcamento_mdfDataSet4
        Dim TaPecas As New Orcamento._C__Orcamento_Orcamento_mdfDataSet4TableAdapters.PecasTableAdapter
        Dim RevestimentoInt As String = Nothing
        Dim CodPeca As String = Nothing
        Dim RevestimentoExt As String = Nothing
        Dim FitaEsq As String = Nothing
        Dim FitaAba As String = Nothing
        Dim FitaAci As String = Nothing
        Dim FitaDir As String = Nothing
        Dim Descri As String = Nothing
        Dim UniOutro As String = Nothing
        Dim QuantFita As Integer
        Dim Fita As Double = 0
        Dim TotalFita As Double = 0
        ' The form is hidden at once. On success it stays hidden, and only the early-exit paths
        ' close it.
        Me.Hide()
        ' Closing first guarantees Open is called on a closed connection, whatever state an
        ' earlier handler left it in.
        If conexão.State <> ConnectionState.Closed Then
            conexão.Close()
        End If
        conexão.Open()
        ' Constraint checks are switched off so that Fill does not throw on rows that break the
        ' dataset's keys or relations.
        DsPecas.EnforceConstraints = False
        TaPecas.Fill(DsPecas.Pecas)
        ' txtTipo is the text used as the furniture type in every query below, so it must be set
        ' before them.
        txtTabela.Text = NomeTabela
        txtPeca.Text = NomePeca1
        txtTipo.Text = Tipo.ToString
        ' A grid with one row or fewer counts as empty; the external covering's only when its box is
        ' checked. Or evaluates both sides before testing.
        If DataGridView2.Rows.Count - 1 <= 0 Or (chkExterno.Checked And DataGridView1.RowCount - 1 <= 0) Then
            MsgBox("Não existe material ou fita cadastrada com a espesura da peça , volte e Cadastre material ou fita")
            Me.Close()
            Exit Sub
        End If
        If DataGridView2.Rows.Count - 1 <= 0 Then
            MsgBox("Não existe material cadastrado com a espesura da peça, volte e cadastre material")
            Me.Close()
            Exit Sub
        End If
        ' The material code is the first cell of the current row of DataGridView2. It is kept in
        ' the form field ltcCodigo and later written with a space on each side.
        ltcCodigo = DataGridView2.CurrentRow.Cells(0).Value
        If chkExterno.Checked = True Then
            Dim j As Integer = Me.DataGridView1.CurrentRow.Index
            If Me.DataGridView1.Rows.Count - 1 <= 0 Then
                MsgBox("Não existe material de revestimento cadastrado")
            End If
            ' j is the current row's index, so this reads the first cell of the highlighted row.
            RevestimentoExt = Me.DataGridView1.Rows.Item(j).Cells(0).Value
            chkExterno.Checked = False
        End If

        If chkInterno.Checked = True Then
            Dim j As Integer = Me.DataGridView3.CurrentRow.Index
            If Me.DataGridView3.Rows.Count - 1 <= 0 Then
                MsgBox("Não existe material de revestimento cadastrado")
            End If
            RevestimentoInt = Me.DataGridView3.Rows.Item(j).Cells(0).Value
            chkInterno.Checked = False
        End If
        ' Each side's band is read only when that side's box is checked. A side whose grid has one
        ' row or fewer aborts the whole save and closes the form before anything is written.
        If chkEsquerda.Checked = True Then
            If Me.DataGridView4.Rows.Count - 1 <= 0 Then
                MsgBox("Não existem Fitas de borda cadastradas com a espesura igual ou maior à paça, volte e Cadastre material")
                Me.Close()
                Exit Sub
            End If
            Dim j As Integer = Me.DataGridView4.CurrentRow.Index
            FitaEsq = Me.DataGridView4.Rows.Item(j).Cells(0).Value
            ' With chkIguais checked, the next side's grid is rebound to FitasBindingSource, so
            ' top, right and bottom choose from the same list as left.
            If Me.chkIguais.Checked = True Then
                Me.DataGridView5.DataSource = Me.FitasBindingSource
            End If
            chkEsquerda.Checked = False
        End If

        If chkAcima.Checked = True Then
            If Me.DataGridView5.Rows.Count - 1 <= 0 Then
                MsgBox("Não existem Fitas de borda cadastradas com a espesura igual ou maior à paça, volte e Cadastre material")
                Me.Close()
                Exit Sub
            End If
            Dim j As Integer = Me.DataGridView5.CurrentRow.Index
            FitaAci = Me.DataGridView5.Rows.Item(j).Cells(0).Value
            If Me.chkIguais.Checked = True Then
                Me.DataGridView6.DataSource = Me.FitasBindingSource
            End If
            chkEsquerda.Checked = False
        End If
        ' chkAcima is cleared whether or not it was checked, as chkDireita is below.
        chkAcima.Checked = False
        If chkDireita.Checked = True Then
            If Me.DataGridView6.Rows.Count - 1 <= 0 Then
                MsgBox("Não existem Fitas de borda cadastradas com a espesura igual ou maior à paça, volte e Cadastre material")
                Me.Close()
                Exit Sub
            End If
            Dim j As Integer = Me.DataGridView6.CurrentRow.Index
            FitaDir = Me.DataGridView6.Rows.Item(j).Cells(0).Value
            If Me.chkIguais.Checked = True Then
                Me.DataGridView7.DataSource = Me.FitasBindingSource
            End If
        End If
        chkDireita.Checked = False
        If chkAbaixo.Checked = True Then
            If Me.DataGridView7.Rows.Count - 1 <= 0 Then
                MsgBox("Não existem Fitas de borda cadastradas com a espesura igual ou maior à paça, volte e Cadastre material")
                Me.Close()
                Exit Sub
            End If
            Dim j As Integer = Me.DataGridView7.CurrentRow.Index
            FitaAba = Me.DataGridView7.Rows.Item(j).Cells(0).Value
            chkAbaixo.Checked = False
        End If
        ' CodPeca keeps at most the first 20 characters of CodigoPeca. For example, a 25-character
        ' code keeps its first 20, and a 12-character code stays whole. It is only used when
        ' extras are saved.
        If chkOutros.Checked Then
            CodPeca = Mid(CodigoPeca, 1, 20)
        End If

        Dim Outros As Integer = 0
        Dim dataReader As DbDataReader = Nothing
        Dim Conjunto As String = Nothing
        Dim Visivel As Integer
        ComandoChapas = conexão.CreateCommand
        ' Trimming both sides of each column lets stored values with surrounding spaces still
        ' match the trimmed parameters.
        Dim CommandText As String = "SELECT * from ListaGeralPecas WHERE ((lTRIM(RTRIM(peca)) = " &
        "@Peca) " &
        " and (Ltrim(Rtrim(tipo)) = " & "@Tipo )) "
        ComandoChapas.CommandText = CommandText
        ComandoChapas.Parameters.Add(New SqlParameter("@Peca", RTrim(LTrim(CodigoPeca))))
        ComandoChapas.Parameters.Add(New SqlParameter("@Tipo", RTrim(LTrim(txtTipo.Text))))
        dataReader = ComandoChapas.ExecuteReader
        ' Only the first matching row is read. Column 1 gives the assembly name and column 5 the
        ' flag that chooses between the assembly and single-piece updates.
        dataReader.Read()
        Conjunto = dataReader(1)
        Visivel = dataReader(5)
        dataReader.Close()
        ' Drops the last two characters of the table name before it is used as a key. For example,
        ' "Cozinha01" becomes "Cozinha". The text must hold at least two characters, or Mid
        ' receives a negative length.
        txtTabela.Text = Mid(txtTabela.Text, 1, Len(txtTabela.Text) - 2)
        If Visivel = 1 Then
            If chkOutros.Checked Then
                ' Outros becomes 1 only when extras are saved with this click, and it is written
                ' to the Outros column of every updated piece.
                Outros = 1
                Dim sql4 As String
                ' Removes the assembly's extras rows for this table and furniture type, as the
                ' per-piece delete in the other branch does.
                sql4 = "DELETE FROM dbo.OutrosEscolhidosTabelas WHERE " & _
" Rtrim(ltrim(dbo.OutrosEscolhidosTabelas.Peca)) = " & "@Conjunto" & " and " & _
" RTRIM(LTRIM( dbo.OutrosEscolhidosTabelas.NomeTabela)) = " & "@NomeTabela" & " And " & _
" Ltrim(Rtrim( dbo.OutrosEscolhidosTabelas.TipoMovel)) = " & "@TipoMovel"

                Dim passe4 As New SqlCommand(sql4, conexão)
                passe4.Parameters.AddWithValue("@Conjunto", LTrim(RTrim(Conjunto)))
                passe4.Parameters.AddWithValue("@NomeTabela", RTrim(LTrim(txtTabela.Text)))
                passe4.Parameters.AddWithValue("@TipoMovel", RTrim(LTrim(txtTipo.Text)))
                ' A delete that removes nothing only shows a message. The inserts still run, so a
                ' first save of extras works.
                Dim linhas4 As Integer = passe4.ExecuteNonQuery()
                If linhas4 <= 0 Then
                    MsgBox("Nada foi deletado nenhum  outros de conjunto")
                End If
                Dim Command3 As String = "Insert Into dbo.OutrosEscolhidosTabelas  (NomeTabela,Codigo,TipoMovel,Descricao,Peca,NomePeca,Valor,Quantidade, ValorTotal ) " & _
                " " & " VALUES (@NomeTabela, @Codigo, @TipoMovel, @Descricao, @Peca, @NomePeca, @Valor, @Quantidade, @ValorTotal)"
                ' One row for each extra item selected in DataGridView8, none when none is selected.
                For Each Row In Me.DataGridView8.SelectedRows
                    UniOutro = Row.Cells(0).Value
                    Descri = Row.Cells(1).Value
                    Fita = Row.Cells(2).Value
                    QuantFita = Row.Cells(3).Value
                    ' The row total is unit value times quantity. For example, 2.5 × 4 gives 10,
                    ' which is stored as "10 " with a trailing space.
                    TotalFita = Fita * QuantFita
                    Dim passe2 As New SqlCommand(Command3, conexão)
                    passe2.Parameters.AddWithValue("@NomeTabela", txtTabela.Text)
                    ' The code is stored with a leading space. The delete matches on the trimmed
                    ' Peca, NomeTabela and TipoMovel columns, not on Codigo.
                    passe2.Parameters.AddWithValue("@Codigo", " " & UniOutro)
                    passe2.Parameters.AddWithValue("@TipoMovel", txtTipo.Text)
                    passe2.Parameters.AddWithValue("@Descricao", If(Descri, ""))
                    ' In the assembly branch, the extras are keyed by the assembly name rather
                    ' than the piece code, which is why the delete above filters on @Conjunto.
                    passe2.Parameters.AddWithValue("@Peca", If(Conjunto, ""))
                    passe2.Parameters.AddWithValue("@NomePeca", If(CodPeca, ""))
                    passe2.Parameters.AddWithValue("@Valor", CStr(Fita))
                    passe2.Parameters.AddWithValue("@Quantidade", CStr(QuantFita))
                    passe2.Parameters.AddWithValue("@ValorTotal", TotalFita & " ")
                    Dim linhas2 As Integer = passe2.ExecuteNonQuery()
                    If linhas2 <= 0 Then
                        MsgBox("Nada foi Inserido nos  outros de conjunto")
                    End If
                Next

            End If
            Dim sql3 As String

            ' The join ties each piece to its ListaGeralPecas row by name. As a result, every
            ' piece whose assembly matches @Conjunto, in this table and type, gets the same
            ' material, coverings and bands.
            sql3 = "UPDATE dbo.Pecas SET  " & " " & "Material= @Material, " & _
"RevestimentoExt = @RevestimentoExt," & _
"RevestimentoInt =@RevestimentoInt," & _
"FitaEsq = @FitaEsq," & _
"FitaDir=@FitaDir," & _
"FitaAcima= @FitaAcima," & _
"FitaAbaixo=@FitaAbaixo, Outros = @Outros " & _
"From  dbo.Pecas INNER JOIN dbo.ListaGeralPecas ON lTRIM(RTRIM(Pecas.NomePeca)) =lTRIM(RTRIM(ListaGeralPecas.NomePeca)) " & _
"and Rtrim(ltrim(dbo.ListaGeralPecas.Conjunto)) = @Conjunto and " & " RTRIM(LTRIM(Pecas.NomeTabela)) = @NomeTabela And " & " Ltrim(Rtrim(dbo.Pecas.tipo)) = @Tipo "

            Dim passe3 As New SqlCommand(sql3, conexão)
            ' Concatenation treats a Nothing covering as empty. An unchosen covering is therefore
            ' saved as a single space, while the Fita parameters below save "" through If().
            passe3.Parameters.AddWithValue("@Material", " " & ltcCodigo & " ")
            passe3.Parameters.AddWithValue("@RevestimentoExt", RevestimentoExt & " ")
            passe3.Parameters.AddWithValue("@RevestimentoInt", RevestimentoInt & " ")
            ' If() replaces Nothing with "", because AddWithValue cannot send a Nothing string as
            ' a parameter value.
            passe3.Parameters.AddWithValue("@FitaEsq", If(FitaEsq, ""))
            passe3.Parameters.AddWithValue("@FitaDir", If(FitaDir, ""))
            passe3.Parameters.AddWithValue("@FitaAcima", If(FitaAci, ""))
            passe3.Parameters.AddWithValue("@FitaAbaixo", If(FitaAba, ""))
            ' "1" marks that extras were chosen with this click. Otherwise "0" is written,
            ' even though extras rows from earlier clicks are left in place.
            passe3.Parameters.AddWithValue("@Outros", CStr(Outros))
            passe3.Parameters.AddWithValue("@Conjunto", LTrim(RTrim(Conjunto)))
            passe3.Parameters.AddWithValue("@NomeTabela", RTrim(LTrim(txtTabela.Text)))
            passe3.Parameters.AddWithValue("@Tipo", RTrim(LTrim(txtTipo.Text)))
            Dim linhas3 As Integer = passe3.ExecuteNonQuery()
            If linhas3 <= 0 Then
                MsgBox("Nada foi atualizado no conjunto")
            End If
        Else
            ' Single-piece branch: the same delete, insert and update steps as above, but keyed by
            ' the trimmed CodigoPeca instead of the assembly name.
            If chkOutros.Checked Then
                Outros = 1
                Dim Sql1 As String
                Sql1 = "DELETE FROM dbo.OutrosEscolhidosTabelas Where lTRIM(RTRIM( dbo.OutrosEscolhidosTabelas.Peca)) =" & "@Peca" & " and " & _
" RTRIM(LTRIM( dbo.OutrosEscolhidosTabelas.NomeTabela)) = " & "@NomeTabela" & " And " & _
" Ltrim(Rtrim( dbo.OutrosEscolhidosTabelas.TipoMovel)) = " & "@TipoMovel"

                Dim passe1 As New SqlCommand(Sql1, conexão)
                passe1.Parameters.AddWithValue("@Peca", RTrim(LTrim(CodigoPeca)))
                passe1.Parameters.AddWithValue("@NomeTabela", RTrim(LTrim(txtTabela.Text)))
                passe1.Parameters.AddWithValue("@TipoMovel", RTrim(LTrim(txtTipo.Text)))
                Dim linhas1 As Integer = passe1.ExecuteNonQuery()
                If linhas1 <= 0 Then
                    MsgBox("Nada foi deletado em outros")
                End If
                Dim Command3 As String = "Insert Into dbo.OutrosEscolhidosTabelas  (NomeTabela,Codigo,TipoMovel,Descricao,Peca,NomePeca,Valor,Quantidade, ValorTotal ) " & _
    " " & " VALUES (@NomeTabela, @Codigo, @TipoMovel, @Descricao, @Peca, @NomePeca, @Valor, @Quantidade, @ValorTotal)"
                ' One row for each extra item selected in DataGridView8, none when none is selected.
                For Each Row In Me.DataGridView8.SelectedRows
                    UniOutro = Row.Cells(0).Value
                    Descri = Row.Cells(1).Value
                    Fita = Row.Cells(2).Value
                    QuantFita = Row.Cells(3).Value
                    TotalFita = Fita * QuantFita
                    Dim passe2 As New SqlCommand(Command3, conexão)
                    passe2.Parameters.AddWithValue("@NomeTabela", txtTabela.Text)
                    passe2.Parameters.AddWithValue("@Codigo", " " & UniOutro)
                    passe2.Parameters.AddWithValue("@TipoMovel", txtTipo.Text)
                    passe2.Parameters.AddWithValue("@Descricao", If(Descri, ""))
                    ' Here Peca holds the piece code, matching the delete just above, so a later
                    ' save finds and replaces these rows.
                    passe2.Parameters.AddWithValue("@Peca", If(CodigoPeca, ""))
                    passe2.Parameters.AddWithValue("@NomePeca", If(CodPeca, ""))
                    passe2.Parameters.AddWithValue("@Valor", CStr(Fita))
                    passe2.Parameters.AddWithValue("@Quantidade", CStr(QuantFita))
                    passe2.Parameters.AddWithValue("@ValorTotal", TotalFita & " ")
                    Dim linhas2 As Integer = passe2.ExecuteNonQuery()
                    If linhas2 <= 0 Then
                        MsgBox("Nada foi Inserido  em outros")
                    End If
                Next
            End If


                Dim sql3 As String

                ' Only rows whose Peça column, table and type match are updated, so other pieces
                ' of the same assembly keep their values.
                sql3 = "UPDATE dbo.Pecas SET  " & " " & "Material= @Material, " & _
"RevestimentoExt = @RevestimentoExt," & _
    "RevestimentoInt =@RevestimentoInt," & _
    "FitaEsq = @FitaEsq," & _
    "FitaDir=@FitaDir," & _
    "FitaAcima= @FitaAcima," & _
    "FitaAbaixo=@FitaAbaixo, Outros = @Outros " & _
    "WHERE ((lTRIM(RTRIM(dbo.Pecas.Peça)) = " & "@Peca)" & " and (RTRIM(LTRIM(Pecas.NomeTabela)) = " & "@NomeTabela" & " ) and " & _
    "(Ltrim(Rtrim(Pecas.tipo)) = " & "@Tipo )) "
                Dim passe3 As New SqlCommand(sql3, conexão)
                passe3.Parameters.AddWithValue("@Material", " " & ltcCodigo & " ")
                passe3.Parameters.AddWithValue("@RevestimentoExt", RevestimentoExt & " ")
                passe3.Parameters.AddWithValue("@RevestimentoInt", RevestimentoInt & " ")
                passe3.Parameters.AddWithValue("@FitaEsq", If(FitaEsq, ""))
                passe3.Parameters.AddWithValue("@FitaDir", If(FitaDir, ""))
                passe3.Parameters.AddWithValue("@FitaAcima", If(FitaAci, ""))
                passe3.Parameters.AddWithValue("@FitaAbaixo", If(FitaAba, ""))
                passe3.Parameters.AddWithValue("@Outros", CStr(Outros))
                passe3.Parameters.AddWithValue("@Peca", RTrim(LTrim(CodigoPeca)))
                passe3.Parameters.AddWithValue("@NomeTabela", RTrim(LTrim(txtTabela.Text)))
                passe3.Parameters.AddWithValue("@Tipo", RTrim(LTrim(txtTipo.Text)))
                Dim linhas3 As Integer = passe3.ExecuteNonQuery()
                If linhas3 <= 0 Then
                    MsgBox("Nada foi atualizado na peça")
                End If
        End If
        Dim i As Integer
        ' Zeroes the quantity column of every row but the last. For example, with 5 rows, rows 0
        ' to 3 are set to 0 and row 4 is left as it is.
        Dim rowCount As Integer = Me.DataGridView8.RowCount
        Do Until i = rowCount - 1
            Me.DataGridView8.Rows.Item(i).Cells(3).Value = 0
            i = i + 1
        Loop
        ' Clearing selections and chkOutros means the next click saves no extras and no grid
        ' choice unless the user picks again.
        chkOutros.Checked = False
        DataGridView1.ClearSelection()
        DataGridView2.ClearSelection()
        DataGridView3.ClearSelection()
        DataGridView4.ClearSelection()
        DataGridView5.ClearSelection()
        DataGridView6.ClearSelection()
        DataGridView7.ClearSelection()
        DataGridView8.ClearSelection()
        ' The connection is closed here only on the success path. The early exits above return
        ' with it still open, and the next click's check closes it first.
        conexão.Close()

    End Sub

    ''' <summary>
    ''' Closes the form without saving anything.
    ''' </summary>
    Private Sub btnSair_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSair.Click
        Me.Close()
    End Sub
End Class
