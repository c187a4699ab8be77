Partial Class EditaMaterial
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle9 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle10 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        DataGridViewCellStyle7 = New System.Windows.Forms.DataGridViewCellStyle()
        Me.txtTipo = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtPeca = New System.Windows.Forms.TextBox()
        Me.txtTabela = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtEspessura = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DataGridView2 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn1 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn2 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn3 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn4 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn5 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn6 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn7 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.COrcamentoOrcamentomdfDataSetBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me._C__Orcamento_Orcamento_mdfDataSet = New Orcamento._C__Orcamento_Orcamento_mdfDataSet()
        Me._C__Orcamento_Orcamento_mdfDataSet1 = New Orcamento._C__Orcamento_Orcamento_mdfDataSet1()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.chkAbaixo = New System.Windows.Forms.CheckBox()
        Me.chkDireita = New System.Windows.Forms.CheckBox()
        Me.chkAcima = New System.Windows.Forms.CheckBox()
        Me.DataGridView6 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn34 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn35 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn36 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn37 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn38 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn39 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BindingSource5 = New System.Windows.Forms.BindingSource(Me.components)
        Me.COrcamentoOrcamentomdfDataSet2BindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me._C__Orcamento_Orcamento_mdfDataSet2 = New Orcamento._C__Orcamento_Orcamento_mdfDataSet2()
        Me.DataGridView5 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn28 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn29 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn30 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn31 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn32 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn33 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BindingSource4 = New System.Windows.Forms.BindingSource(Me.components)
        Me.COrcamentoOrcamentomdfDataSet2BindingSource1 = New System.Windows.Forms.BindingSource(Me.components)
        Me.DataGridView4 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn22 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn23 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn24 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn25 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn26 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn27 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BindingSource3 = New System.Windows.Forms.BindingSource(Me.components)
        Me.chkIguais = New System.Windows.Forms.CheckBox()
        Me.chkEsquerda = New System.Windows.Forms.CheckBox()
        Me.DataGridView1 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn8 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn9 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn10 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn11 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn12 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn13 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn14 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BindingSource2 = New System.Windows.Forms.BindingSource(Me.components)
        Me.COrcamentoOrcamentomdfDataSet1BindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.chkInterno = New System.Windows.Forms.CheckBox()
        Me.chkExterno = New System.Windows.Forms.CheckBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.BindingSource8 = New System.Windows.Forms.BindingSource(Me.components)
        Me.Label9 = New System.Windows.Forms.Label()
        Me.chkOutros = New System.Windows.Forms.CheckBox()
        Me.COrcamentoOrcamentomdfDataSet3BindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.RevestimentoTableAdapter = New Orcamento._C__Orcamento_Orcamento_mdfDataSet1TableAdapters.RevestimentoTableAdapter()
        Me.ChapasTableAdapter = New Orcamento._C__Orcamento_Orcamento_mdfDataSetTableAdapters.ChapasTableAdapter()
        Me.RevestimentoTableAdapter1 = New Orcamento._C__Orcamento_Orcamento_mdfDataSet1TableAdapters.RevestimentoTableAdapter()
        Me.DataGridView7 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn40 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn41 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn42 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn43 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn44 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn45 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BindingSource6 = New System.Windows.Forms.BindingSource(Me.components)
        Me._C__Orcamento_Orcamento_mdfDataSet4 = New Orcamento._C__Orcamento_Orcamento_mdfDataSet4()
        Me.FitasTableAdapter = New Orcamento._C__Orcamento_Orcamento_mdfDataSet2TableAdapters.FitasTableAdapter()
        Me.btnSair = New System.Windows.Forms.Button()
        Me.btnAltera = New System.Windows.Forms.Button()
        Me.DataGridView8 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn46 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn47 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn48 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Quantidade = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.BindingSource7 = New System.Windows.Forms.BindingSource(Me.components)
        Me._C__Orcamento_Orcamento_mdfDataSet5 = New Orcamento._C__Orcamento_Orcamento_mdfDataSet5()
        Me.COrcamentoOrcamentomdfDataSet5BindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.OutrosTableAdapter = New Orcamento._C__Orcamento_Orcamento_mdfDataSet5TableAdapters.OutrosTableAdapter()
        Me.DataGridView3 = New System.Windows.Forms.DataGridView()
        Me.DataGridViewTextBoxColumn15 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn16 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn17 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn18 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn19 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn20 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.DataGridViewTextBoxColumn21 = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.COrcamentoOrcamentomdfDataSetBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._C__Orcamento_Orcamento_mdfDataSet, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._C__Orcamento_Orcamento_mdfDataSet1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSource5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.COrcamentoOrcamentomdfDataSet2BindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._C__Orcamento_Orcamento_mdfDataSet2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSource4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.COrcamentoOrcamentomdfDataSet2BindingSource1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSource3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSource2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.COrcamentoOrcamentomdfDataSet1BindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSource8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.COrcamentoOrcamentomdfDataSet3BindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSource6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._C__Orcamento_Orcamento_mdfDataSet4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BindingSource7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me._C__Orcamento_Orcamento_mdfDataSet5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.COrcamentoOrcamentomdfDataSet5BindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtTipo
        '
        Me.txtTipo.Location = New System.Drawing.Point(128, 66)
        Me.txtTipo.Name = "txtTipo"
        Me.txtTipo.ReadOnly = True
        Me.txtTipo.Size = New System.Drawing.Size(56, 20)
        Me.txtTipo.TabIndex = 56
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(5, 68)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(98, 16)
        Me.Label6.TabIndex = 55
        Me.Label6.Text = "Tipo de Móvel"
        '
        'txtPeca
        '
        Me.txtPeca.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtPeca.Location = New System.Drawing.Point(128, 91)
        Me.txtPeca.Margin = New System.Windows.Forms.Padding(2)
        Me.txtPeca.Name = "txtPeca"
        Me.txtPeca.ReadOnly = True
        Me.txtPeca.Size = New System.Drawing.Size(229, 22)
        Me.txtPeca.TabIndex = 52
        '
        'txtTabela
        '
        Me.txtTabela.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTabela.Location = New System.Drawing.Point(128, 40)
        Me.txtTabela.Margin = New System.Windows.Forms.Padding(2)
        Me.txtTabela.Name = "txtTabela"
        Me.txtTabela.ReadOnly = True
        Me.txtTabela.Size = New System.Drawing.Size(229, 22)
        Me.txtTabela.TabIndex = 51
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(5, 117)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(127, 16)
        Me.Label4.TabIndex = 50
        Me.Label4.Text = "Espessura da Peça"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(5, 93)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(101, 16)
        Me.Label3.TabIndex = 49
        Me.Label3.Text = "Nome da Peça"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(5, 42)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(112, 16)
        Me.Label2.TabIndex = 48
        Me.Label2.Text = "Nome da Tabela"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Arial", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(432, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(197, 22)
        Me.Label1.TabIndex = 47
        Me.Label1.Text = "Edição de Materiais "
        '
        'txtEspessura
        '
        Me.txtEspessura.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEspessura.Location = New System.Drawing.Point(128, 117)
        Me.txtEspessura.Margin = New System.Windows.Forms.Padding(2)
        Me.txtEspessura.Name = "txtEspessura"
        Me.txtEspessura.ReadOnly = True
        Me.txtEspessura.Size = New System.Drawing.Size(56, 22)
        Me.txtEspessura.TabIndex = 57
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(225, 123)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(55, 16)
        Me.Label5.TabIndex = 59
        Me.Label5.Text = "Chapas"
        '
        'DataGridView2
        '
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridView2.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView2.AutoGenerateColumns = False
        Me.DataGridView2.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView2.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn1, Me.DataGridViewTextBoxColumn2, Me.DataGridViewTextBoxColumn3, Me.DataGridViewTextBoxColumn4, Me.DataGridViewTextBoxColumn5, Me.DataGridViewTextBoxColumn6, Me.DataGridViewTextBoxColumn7})
        Me.DataGridView2.DataSource = Me.BindingSource1
        Me.DataGridView2.Location = New System.Drawing.Point(8, 149)
        Me.DataGridView2.Margin = New System.Windows.Forms.Padding(2)
        Me.DataGridView2.Name = "DataGridView2"
        Me.DataGridView2.RowHeadersWidth = 35
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.NullValue = Nothing
        Me.DataGridView2.RowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView2.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView2.Size = New System.Drawing.Size(657, 167)
        Me.DataGridView2.TabIndex = 58
        '
        'DataGridViewTextBoxColumn1
        '
        Me.DataGridViewTextBoxColumn1.DataPropertyName = "Codigo"
        Me.DataGridViewTextBoxColumn1.HeaderText = "Codigo"
        Me.DataGridViewTextBoxColumn1.Name = "DataGridViewTextBoxColumn1"
        '
        'DataGridViewTextBoxColumn2
        '
        Me.DataGridViewTextBoxColumn2.DataPropertyName = "Descricao"
        Me.DataGridViewTextBoxColumn2.HeaderText = "Descricao"
        Me.DataGridViewTextBoxColumn2.Name = "DataGridViewTextBoxColumn2"
        '
        'DataGridViewTextBoxColumn3
        '
        Me.DataGridViewTextBoxColumn3.DataPropertyName = "Base"
        Me.DataGridViewTextBoxColumn3.HeaderText = "Base"
        Me.DataGridViewTextBoxColumn3.Name = "DataGridViewTextBoxColumn3"
        '
        'DataGridViewTextBoxColumn4
        '
        Me.DataGridViewTextBoxColumn4.DataPropertyName = "Altura"
        Me.DataGridViewTextBoxColumn4.HeaderText = "Altura"
        Me.DataGridViewTextBoxColumn4.Name = "DataGridViewTextBoxColumn4"
        '
        'DataGridViewTextBoxColumn5
        '
        Me.DataGridViewTextBoxColumn5.DataPropertyName = "Espessura"
        Me.DataGridViewTextBoxColumn5.HeaderText = "Espessura"
        Me.DataGridViewTextBoxColumn5.Name = "DataGridViewTextBoxColumn5"
        '
        'DataGridViewTextBoxColumn6
        '
        Me.DataGridViewTextBoxColumn6.DataPropertyName = "Preco"
        Me.DataGridViewTextBoxColumn6.HeaderText = "Preco"
        Me.DataGridViewTextBoxColumn6.Name = "DataGridViewTextBoxColumn6"
        '
        'DataGridViewTextBoxColumn7
        '
        Me.DataGridViewTextBoxColumn7.DataPropertyName = "Desperdicio"
        Me.DataGridViewTextBoxColumn7.HeaderText = "Desperdicio"
        Me.DataGridViewTextBoxColumn7.Name = "DataGridViewTextBoxColumn7"
        '
        'BindingSource1
        '
        Me.BindingSource1.DataMember = "Chapas"
        Me.BindingSource1.DataSource = Me.COrcamentoOrcamentomdfDataSetBindingSource
        '
        'COrcamentoOrcamentomdfDataSetBindingSource
        '
        Me.COrcamentoOrcamentomdfDataSetBindingSource.DataSource = Me._C__Orcamento_Orcamento_mdfDataSet
        Me.COrcamentoOrcamentomdfDataSetBindingSource.Position = 0
        '
        '_C__Orcamento_Orcamento_mdfDataSet
        '
        Me._C__Orcamento_Orcamento_mdfDataSet.DataSetName = "_C__Orcamento_Orcamento_mdfDataSet"
        Me._C__Orcamento_Orcamento_mdfDataSet.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        '_C__Orcamento_Orcamento_mdfDataSet1
        '
        Me._C__Orcamento_Orcamento_mdfDataSet1.DataSetName = "_C__Orcamento_Orcamento_mdfDataSet1"
        Me._C__Orcamento_Orcamento_mdfDataSet1.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(219, 326)
        Me.Label11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(100, 16)
        Me.Label11.TabIndex = 68
        Me.Label11.Text = "Fitas de Borda"
        '
        'chkAbaixo
        '
        Me.chkAbaixo.AutoSize = True
        Me.chkAbaixo.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAbaixo.Location = New System.Drawing.Point(3, 525)
        Me.chkAbaixo.Margin = New System.Windows.Forms.Padding(2)
        Me.chkAbaixo.Name = "chkAbaixo"
        Me.chkAbaixo.Size = New System.Drawing.Size(63, 18)
        Me.chkAbaixo.TabIndex = 67
        Me.chkAbaixo.Text = "Abaixo"
        Me.chkAbaixo.UseVisualStyleBackColor = True
        '
        'chkDireita
        '
        Me.chkDireita.AutoSize = True
        Me.chkDireita.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkDireita.Location = New System.Drawing.Point(3, 472)
        Me.chkDireita.Margin = New System.Windows.Forms.Padding(2)
        Me.chkDireita.Name = "chkDireita"
        Me.chkDireita.Size = New System.Drawing.Size(61, 18)
        Me.chkDireita.TabIndex = 66
        Me.chkDireita.Text = "Direita"
        Me.chkDireita.UseVisualStyleBackColor = True
        '
        'chkAcima
        '
        Me.chkAcima.AutoSize = True
        Me.chkAcima.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkAcima.Location = New System.Drawing.Point(3, 419)
        Me.chkAcima.Margin = New System.Windows.Forms.Padding(2)
        Me.chkAcima.Name = "chkAcima"
        Me.chkAcima.Size = New System.Drawing.Size(60, 18)
        Me.chkAcima.TabIndex = 65
        Me.chkAcima.Text = "Acima"
        Me.chkAcima.UseVisualStyleBackColor = True
        '
        'DataGridView6
        '
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridView6.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView6.AutoGenerateColumns = False
        Me.DataGridView6.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView6.ColumnHeadersVisible = False
        Me.DataGridView6.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn34, Me.DataGridViewTextBoxColumn35, Me.DataGridViewTextBoxColumn36, Me.DataGridViewTextBoxColumn37, Me.DataGridViewTextBoxColumn38, Me.DataGridViewTextBoxColumn39})
        Me.DataGridView6.DataSource = Me.BindingSource5
        Me.DataGridView6.Location = New System.Drawing.Point(63, 472)
        Me.DataGridView6.Margin = New System.Windows.Forms.Padding(2)
        Me.DataGridView6.Name = "DataGridView6"
        DataGridViewCellStyle4.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridView6.RowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DataGridView6.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView6.Size = New System.Drawing.Size(602, 49)
        Me.DataGridView6.TabIndex = 64
        '
        'DataGridViewTextBoxColumn34
        '
        Me.DataGridViewTextBoxColumn34.DataPropertyName = "Codigo"
        Me.DataGridViewTextBoxColumn34.HeaderText = "Codigo"
        Me.DataGridViewTextBoxColumn34.Name = "DataGridViewTextBoxColumn34"
        '
        'DataGridViewTextBoxColumn35
        '
        Me.DataGridViewTextBoxColumn35.DataPropertyName = "Descricao"
        Me.DataGridViewTextBoxColumn35.HeaderText = "Descricao"
        Me.DataGridViewTextBoxColumn35.Name = "DataGridViewTextBoxColumn35"
        '
        'DataGridViewTextBoxColumn36
        '
        Me.DataGridViewTextBoxColumn36.DataPropertyName = "Largura"
        Me.DataGridViewTextBoxColumn36.HeaderText = "Largura"
        Me.DataGridViewTextBoxColumn36.Name = "DataGridViewTextBoxColumn36"
        '
        'DataGridViewTextBoxColumn37
        '
        Me.DataGridViewTextBoxColumn37.DataPropertyName = "Espessura"
        Me.DataGridViewTextBoxColumn37.HeaderText = "Espessura"
        Me.DataGridViewTextBoxColumn37.Name = "DataGridViewTextBoxColumn37"
        '
        'DataGridViewTextBoxColumn38
        '
        Me.DataGridViewTextBoxColumn38.DataPropertyName = "Preco"
        Me.DataGridViewTextBoxColumn38.HeaderText = "Preco"
        Me.DataGridViewTextBoxColumn38.Name = "DataGridViewTextBoxColumn38"
        '
        'DataGridViewTextBoxColumn39
        '
        Me.DataGridViewTextBoxColumn39.DataPropertyName = "Sobras"
        Me.DataGridViewTextBoxColumn39.HeaderText = "Sobras"
        Me.DataGridViewTextBoxColumn39.Name = "DataGridViewTextBoxColumn39"
        '
        'BindingSource5
        '
        Me.BindingSource5.DataMember = "Fitas"
        Me.BindingSource5.DataSource = Me.COrcamentoOrcamentomdfDataSet2BindingSource
        '
        'COrcamentoOrcamentomdfDataSet2BindingSource
        '
        Me.COrcamentoOrcamentomdfDataSet2BindingSource.DataSource = Me._C__Orcamento_Orcamento_mdfDataSet2
        Me.COrcamentoOrcamentomdfDataSet2BindingSource.Position = 0
        '
        '_C__Orcamento_Orcamento_mdfDataSet2
        '
        Me._C__Orcamento_Orcamento_mdfDataSet2.DataSetName = "_C__Orcamento_Orcamento_mdfDataSet2"
        Me._C__Orcamento_Orcamento_mdfDataSet2.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'DataGridView5
        '
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridView5.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DataGridView5.AutoGenerateColumns = False
        Me.DataGridView5.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.DataGridView5.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView5.ColumnHeadersVisible = False
        Me.DataGridView5.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn28, Me.DataGridViewTextBoxColumn29, Me.DataGridViewTextBoxColumn30, Me.DataGridViewTextBoxColumn31, Me.DataGridViewTextBoxColumn32, Me.DataGridViewTextBoxColumn33})
        Me.DataGridView5.DataSource = Me.BindingSource4
        Me.DataGridView5.Location = New System.Drawing.Point(63, 419)
        Me.DataGridView5.Margin = New System.Windows.Forms.Padding(2)
        Me.DataGridView5.Name = "DataGridView5"
        Me.DataGridView5.ReadOnly = True
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridView5.RowsDefaultCellStyle = DataGridViewCellStyle6
        Me.DataGridView5.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView5.Size = New System.Drawing.Size(602, 49)
        Me.DataGridView5.TabIndex = 63
        '
        'DataGridViewTextBoxColumn28
        '
        Me.DataGridViewTextBoxColumn28.DataPropertyName = "Codigo"
        Me.DataGridViewTextBoxColumn28.HeaderText = "Codigo"
        Me.DataGridViewTextBoxColumn28.Name = "DataGridViewTextBoxColumn28"
        Me.DataGridViewTextBoxColumn28.ReadOnly = True
        '
        'DataGridViewTextBoxColumn29
        '
        Me.DataGridViewTextBoxColumn29.DataPropertyName = "Descricao"
        Me.DataGridViewTextBoxColumn29.HeaderText = "Descricao"
        Me.DataGridViewTextBoxColumn29.Name = "DataGridViewTextBoxColumn29"
        Me.DataGridViewTextBoxColumn29.ReadOnly = True
        '
        'DataGridViewTextBoxColumn30
        '
        Me.DataGridViewTextBoxColumn30.DataPropertyName = "Largura"
        Me.DataGridViewTextBoxColumn30.HeaderText = "Largura"
        Me.DataGridViewTextBoxColumn30.Name = "DataGridViewTextBoxColumn30"
        Me.DataGridViewTextBoxColumn30.ReadOnly = True
        '
        'DataGridViewTextBoxColumn31
        '
        Me.DataGridViewTextBoxColumn31.DataPropertyName = "Espessura"
        Me.DataGridViewTextBoxColumn31.HeaderText = "Espessura"
        Me.DataGridViewTextBoxColumn31.Name = "DataGridViewTextBoxColumn31"
        Me.DataGridViewTextBoxColumn31.ReadOnly = True
        '
        'DataGridViewTextBoxColumn32
        '
        Me.DataGridViewTextBoxColumn32.DataPropertyName = "Preco"
        Me.DataGridViewTextBoxColumn32.HeaderText = "Preco"
        Me.DataGridViewTextBoxColumn32.Name = "DataGridViewTextBoxColumn32"
        Me.DataGridViewTextBoxColumn32.ReadOnly = True
        '
        'DataGridViewTextBoxColumn33
        '
        Me.DataGridViewTextBoxColumn33.DataPropertyName = "Sobras"
        Me.DataGridViewTextBoxColumn33.HeaderText = "Sobras"
        Me.DataGridViewTextBoxColumn33.Name = "DataGridViewTextBoxColumn33"
        Me.DataGridViewTextBoxColumn33.ReadOnly = True
        '
        'BindingSource4
        '
        Me.BindingSource4.DataMember = "Fitas"
        Me.BindingSource4.DataSource = Me.COrcamentoOrcamentomdfDataSet2BindingSource1
        '
        'COrcamentoOrcamentomdfDataSet2BindingSource1
        '
        Me.COrcamentoOrcamentomdfDataSet2BindingSource1.DataSource = Me._C__Orcamento_Orcamento_mdfDataSet2
        Me.COrcamentoOrcamentomdfDataSet2BindingSource1.Position = 0
        '
        'DataGridView4
        '
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridView4.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
        Me.DataGridView4.AutoGenerateColumns = False
        Me.DataGridView4.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView4.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn22, Me.DataGridViewTextBoxColumn23, Me.DataGridViewTextBoxColumn24, Me.DataGridViewTextBoxColumn25, Me.DataGridViewTextBoxColumn26, Me.DataGridViewTextBoxColumn27})
        Me.DataGridView4.DataSource = Me.BindingSource3
        Me.DataGridView4.Location = New System.Drawing.Point(63, 344)
        Me.DataGridView4.Margin = New System.Windows.Forms.Padding(2)
        Me.DataGridView4.Name = "DataGridView4"
        DataGridViewCellStyle9.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridView4.RowsDefaultCellStyle = DataGridViewCellStyle9
        Me.DataGridView4.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView4.Size = New System.Drawing.Size(602, 71)
        Me.DataGridView4.TabIndex = 62
        '
        'DataGridViewTextBoxColumn22
        '
        Me.DataGridViewTextBoxColumn22.DataPropertyName = "Codigo"
        Me.DataGridViewTextBoxColumn22.HeaderText = "Codigo"
        Me.DataGridViewTextBoxColumn22.Name = "DataGridViewTextBoxColumn22"
        '
        'DataGridViewTextBoxColumn23
        '
        Me.DataGridViewTextBoxColumn23.DataPropertyName = "Descricao"
        Me.DataGridViewTextBoxColumn23.HeaderText = "Descricao"
        Me.DataGridViewTextBoxColumn23.Name = "DataGridViewTextBoxColumn23"
        '
        'DataGridViewTextBoxColumn24
        '
        Me.DataGridViewTextBoxColumn24.DataPropertyName = "Largura"
        Me.DataGridViewTextBoxColumn24.HeaderText = "Largura"
        Me.DataGridViewTextBoxColumn24.Name = "DataGridViewTextBoxColumn24"
        '
        'DataGridViewTextBoxColumn25
        '
        Me.DataGridViewTextBoxColumn25.DataPropertyName = "Espessura"
        Me.DataGridViewTextBoxColumn25.HeaderText = "Espessura"
        Me.DataGridViewTextBoxColumn25.Name = "DataGridViewTextBoxColumn25"
        '
        'DataGridViewTextBoxColumn26
        '
        Me.DataGridViewTextBoxColumn26.DataPropertyName = "Preco"
        Me.DataGridViewTextBoxColumn26.HeaderText = "Preco"
        Me.DataGridViewTextBoxColumn26.Name = "DataGridViewTextBoxColumn26"
        '
        'DataGridViewTextBoxColumn27
        '
        Me.DataGridViewTextBoxColumn27.DataPropertyName = "Sobras"
        Me.DataGridViewTextBoxColumn27.HeaderText = "Sobras"
        Me.DataGridViewTextBoxColumn27.Name = "DataGridViewTextBoxColumn27"
        '
        'BindingSource3
        '
        Me.BindingSource3.DataMember = "Fitas"
        Me.BindingSource3.DataSource = Me._C__Orcamento_Orcamento_mdfDataSet2
        '
        'chkIguais
        '
        Me.chkIguais.AutoSize = True
        Me.chkIguais.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkIguais.Location = New System.Drawing.Point(6, 326)
        Me.chkIguais.Margin = New System.Windows.Forms.Padding(2)
        Me.chkIguais.Name = "chkIguais"
        Me.chkIguais.Size = New System.Drawing.Size(123, 18)
        Me.chkIguais.TabIndex = 61
        Me.chkIguais.Text = "São todas Iguais?" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.chkIguais.UseVisualStyleBackColor = True
        '
        'chkEsquerda
        '
        Me.chkEsquerda.AutoSize = True
        Me.chkEsquerda.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkEsquerda.Location = New System.Drawing.Point(6, 348)
        Me.chkEsquerda.Margin = New System.Windows.Forms.Padding(2)
        Me.chkEsquerda.Name = "chkEsquerda"
        Me.chkEsquerda.Size = New System.Drawing.Size(49, 18)
        Me.chkEsquerda.TabIndex = 60
        Me.chkEsquerda.Text = "Esq."
        Me.chkEsquerda.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AutoGenerateColumns = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn8, Me.DataGridViewTextBoxColumn9, Me.DataGridViewTextBoxColumn10, Me.DataGridViewTextBoxColumn11, Me.DataGridViewTextBoxColumn12, Me.DataGridViewTextBoxColumn13, Me.DataGridViewTextBoxColumn14})
        Me.DataGridView1.DataSource = Me.BindingSource2
        Me.DataGridView1.Location = New System.Drawing.Point(690, 142)
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.Size = New System.Drawing.Size(593, 68)
        Me.DataGridView1.TabIndex = 72
        '
        'DataGridViewTextBoxColumn8
        '
        Me.DataGridViewTextBoxColumn8.DataPropertyName = "Codigo"
        Me.DataGridViewTextBoxColumn8.HeaderText = "Codigo"
        Me.DataGridViewTextBoxColumn8.Name = "DataGridViewTextBoxColumn8"
        '
        'DataGridViewTextBoxColumn9
        '
        Me.DataGridViewTextBoxColumn9.DataPropertyName = "Descricao"
        Me.DataGridViewTextBoxColumn9.HeaderText = "Descricao"
        Me.DataGridViewTextBoxColumn9.Name = "DataGridViewTextBoxColumn9"
        '
        'DataGridViewTextBoxColumn10
        '
        Me.DataGridViewTextBoxColumn10.DataPropertyName = "Base"
        Me.DataGridViewTextBoxColumn10.HeaderText = "Base"
        Me.DataGridViewTextBoxColumn10.Name = "DataGridViewTextBoxColumn10"
        '
        'DataGridViewTextBoxColumn11
        '
        Me.DataGridViewTextBoxColumn11.DataPropertyName = "Altura"
        Me.DataGridViewTextBoxColumn11.HeaderText = "Altura"
        Me.DataGridViewTextBoxColumn11.Name = "DataGridViewTextBoxColumn11"
        '
        'DataGridViewTextBoxColumn12
        '
        Me.DataGridViewTextBoxColumn12.DataPropertyName = "Preco"
        Me.DataGridViewTextBoxColumn12.HeaderText = "Preco"
        Me.DataGridViewTextBoxColumn12.Name = "DataGridViewTextBoxColumn12"
        '
        'DataGridViewTextBoxColumn13
        '
        Me.DataGridViewTextBoxColumn13.DataPropertyName = "Sobremedida"
        Me.DataGridViewTextBoxColumn13.HeaderText = "Sobremedida"
        Me.DataGridViewTextBoxColumn13.Name = "DataGridViewTextBoxColumn13"
        '
        'DataGridViewTextBoxColumn14
        '
        Me.DataGridViewTextBoxColumn14.DataPropertyName = "Veio"
        Me.DataGridViewTextBoxColumn14.HeaderText = "Veio"
        Me.DataGridViewTextBoxColumn14.Name = "DataGridViewTextBoxColumn14"
        '
        'BindingSource2
        '
        Me.BindingSource2.DataMember = "Revestimento"
        Me.BindingSource2.DataSource = Me.COrcamentoOrcamentomdfDataSet1BindingSource
        '
        'COrcamentoOrcamentomdfDataSet1BindingSource
        '
        Me.COrcamentoOrcamentomdfDataSet1BindingSource.DataSource = Me._C__Orcamento_Orcamento_mdfDataSet1
        Me.COrcamentoOrcamentomdfDataSet1BindingSource.Position = 0
        '
        'chkInterno
        '
        Me.chkInterno.AutoSize = True
        Me.chkInterno.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkInterno.Location = New System.Drawing.Point(670, 215)
        Me.chkInterno.Margin = New System.Windows.Forms.Padding(2)
        Me.chkInterno.Name = "chkInterno"
        Me.chkInterno.Size = New System.Drawing.Size(66, 18)
        Me.chkInterno.TabIndex = 71
        Me.chkInterno.Text = "Interno"
        Me.chkInterno.UseVisualStyleBackColor = True
        '
        'chkExterno
        '
        Me.chkExterno.AutoSize = True
        Me.chkExterno.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkExterno.Location = New System.Drawing.Point(670, 125)
        Me.chkExterno.Margin = New System.Windows.Forms.Padding(2)
        Me.chkExterno.Name = "chkExterno"
        Me.chkExterno.Size = New System.Drawing.Size(68, 18)
        Me.chkExterno.TabIndex = 70
        Me.chkExterno.Text = "Externo"
        Me.chkExterno.UseVisualStyleBackColor = True
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(852, 123)
        Me.Label10.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(94, 16)
        Me.Label10.TabIndex = 69
        Me.Label10.Text = "Revestimento"
        '
        'BindingSource8
        '
        Me.BindingSource8.DataMember = "Revestimento"
        Me.BindingSource8.DataSource = Me.COrcamentoOrcamentomdfDataSet1BindingSource
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(845, 322)
        Me.Label9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(49, 16)
        Me.Label9.TabIndex = 75
        Me.Label9.Text = "Outros"
        '
        'chkOutros
        '
        Me.chkOutros.AutoSize = True
        Me.chkOutros.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkOutros.Location = New System.Drawing.Point(670, 324)
        Me.chkOutros.Margin = New System.Windows.Forms.Padding(2)
        Me.chkOutros.Name = "chkOutros"
        Me.chkOutros.Size = New System.Drawing.Size(121, 18)
        Me.chkOutros.TabIndex = 74
        Me.chkOutros.Text = "Selecione Outros"
        Me.chkOutros.UseVisualStyleBackColor = True
        '
        'RevestimentoTableAdapter
        '
        Me.RevestimentoTableAdapter.ClearBeforeFill = True
        '
        'ChapasTableAdapter
        '
        Me.ChapasTableAdapter.ClearBeforeFill = True
        '
        'RevestimentoTableAdapter1
        '
        Me.RevestimentoTableAdapter1.ClearBeforeFill = True
        '
        'DataGridView7
        '
        DataGridViewCellStyle10.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridView7.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle10
        Me.DataGridView7.AutoGenerateColumns = False
        Me.DataGridView7.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView7.ColumnHeadersVisible = False
        Me.DataGridView7.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn40, Me.DataGridViewTextBoxColumn41, Me.DataGridViewTextBoxColumn42, Me.DataGridViewTextBoxColumn43, Me.DataGridViewTextBoxColumn44, Me.DataGridViewTextBoxColumn45})
        Me.DataGridView7.DataSource = Me.BindingSource6
        Me.DataGridView7.Location = New System.Drawing.Point(63, 525)
        Me.DataGridView7.Margin = New System.Windows.Forms.Padding(2)
        Me.DataGridView7.Name = "DataGridView7"
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DataGridView7.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.DataGridView7.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView7.Size = New System.Drawing.Size(602, 49)
        Me.DataGridView7.TabIndex = 77
        '
        'DataGridViewTextBoxColumn40
        '
        Me.DataGridViewTextBoxColumn40.DataPropertyName = "Codigo"
        Me.DataGridViewTextBoxColumn40.HeaderText = "Codigo"
        Me.DataGridViewTextBoxColumn40.Name = "DataGridViewTextBoxColumn40"
        '
        'DataGridViewTextBoxColumn41
        '
        Me.DataGridViewTextBoxColumn41.DataPropertyName = "Descricao"
        Me.DataGridViewTextBoxColumn41.HeaderText = "Descricao"
        Me.DataGridViewTextBoxColumn41.Name = "DataGridViewTextBoxColumn41"
        '
        'DataGridViewTextBoxColumn42
        '
        Me.DataGridViewTextBoxColumn42.DataPropertyName = "Largura"
        Me.DataGridViewTextBoxColumn42.HeaderText = "Largura"
        Me.DataGridViewTextBoxColumn42.Name = "DataGridViewTextBoxColumn42"
        '
        'DataGridViewTextBoxColumn43
        '
        Me.DataGridViewTextBoxColumn43.DataPropertyName = "Espessura"
        Me.DataGridViewTextBoxColumn43.HeaderText = "Espessura"
        Me.DataGridViewTextBoxColumn43.Name = "DataGridViewTextBoxColumn43"
        '
        'DataGridViewTextBoxColumn44
        '
        Me.DataGridViewTextBoxColumn44.DataPropertyName = "Preco"
        Me.DataGridViewTextBoxColumn44.HeaderText = "Preco"
        Me.DataGridViewTextBoxColumn44.Name = "DataGridViewTextBoxColumn44"
        '
        'DataGridViewTextBoxColumn45
        '
        Me.DataGridViewTextBoxColumn45.DataPropertyName = "Sobras"
        Me.DataGridViewTextBoxColumn45.HeaderText = "Sobras"
        Me.DataGridViewTextBoxColumn45.Name = "DataGridViewTextBoxColumn45"
        '
        'BindingSource6
        '
        Me.BindingSource6.DataMember = "Fitas"
        Me.BindingSource6.DataSource = Me.COrcamentoOrcamentomdfDataSet2BindingSource
        '
        '_C__Orcamento_Orcamento_mdfDataSet4
        '
        Me._C__Orcamento_Orcamento_mdfDataSet4.DataSetName = "_C__Orcamento_Orcamento_mdfDataSet4"
        Me._C__Orcamento_Orcamento_mdfDataSet4.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'FitasTableAdapter
        '
        Me.FitasTableAdapter.ClearBeforeFill = True
        '
        'btnSair
        '
        Me.btnSair.Location = New System.Drawing.Point(1199, 7)
        Me.btnSair.Name = "btnSair"
        Me.btnSair.Size = New System.Drawing.Size(75, 23)
        Me.btnSair.TabIndex = 78
        Me.btnSair.Text = "Sair"
        Me.btnSair.UseVisualStyleBackColor = True
        '
        'btnAltera
        '
        Me.btnAltera.Location = New System.Drawing.Point(1053, 7)
        Me.btnAltera.Name = "btnAltera"
        Me.btnAltera.Size = New System.Drawing.Size(105, 23)
        Me.btnAltera.TabIndex = 79
        Me.btnAltera.Text = "Grave Alteração"
        Me.btnAltera.UseVisualStyleBackColor = True
        '
        'DataGridView8
        '
        Me.DataGridView8.AutoGenerateColumns = False
        Me.DataGridView8.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView8.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn46, Me.DataGridViewTextBoxColumn47, Me.DataGridViewTextBoxColumn48, Me.Quantidade})
        Me.DataGridView8.DataSource = Me.BindingSource7
        Me.DataGridView8.Location = New System.Drawing.Point(670, 344)
        Me.DataGridView8.Name = "DataGridView8"
        Me.DataGridView8.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView8.Size = New System.Drawing.Size(639, 177)
        Me.DataGridView8.TabIndex = 80
        '
        'DataGridViewTextBoxColumn46
        '
        Me.DataGridViewTextBoxColumn46.DataPropertyName = "Codigo"
        Me.DataGridViewTextBoxColumn46.HeaderText = "Codigo"
        Me.DataGridViewTextBoxColumn46.Name = "DataGridViewTextBoxColumn46"
        '
        'DataGridViewTextBoxColumn47
        '
        Me.DataGridViewTextBoxColumn47.DataPropertyName = "Descricao"
        Me.DataGridViewTextBoxColumn47.HeaderText = "Descricao"
        Me.DataGridViewTextBoxColumn47.MinimumWidth = 300
        Me.DataGridViewTextBoxColumn47.Name = "DataGridViewTextBoxColumn47"
        Me.DataGridViewTextBoxColumn47.Width = 300
        '
        'DataGridViewTextBoxColumn48
        '
        Me.DataGridViewTextBoxColumn48.DataPropertyName = "Preco"
        Me.DataGridViewTextBoxColumn48.HeaderText = "Preco"
        Me.DataGridViewTextBoxColumn48.Name = "DataGridViewTextBoxColumn48"
        '
        'Quantidade
        '
        Me.Quantidade.HeaderText = "Quant."
        Me.Quantidade.Name = "Quantidade"
        Me.Quantidade.Width = 50
        '
        'BindingSource7
        '
        Me.BindingSource7.DataMember = "Outros"
        Me.BindingSource7.DataSource = Me._C__Orcamento_Orcamento_mdfDataSet5
        '
        '_C__Orcamento_Orcamento_mdfDataSet5
        '
        Me._C__Orcamento_Orcamento_mdfDataSet5.DataSetName = "_C__Orcamento_Orcamento_mdfDataSet5"
        Me._C__Orcamento_Orcamento_mdfDataSet5.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'COrcamentoOrcamentomdfDataSet5BindingSource
        '
        Me.COrcamentoOrcamentomdfDataSet5BindingSource.DataSource = Me._C__Orcamento_Orcamento_mdfDataSet5
        Me.COrcamentoOrcamentomdfDataSet5BindingSource.Position = 0
        '
        'OutrosTableAdapter
        '
        Me.OutrosTableAdapter.ClearBeforeFill = True
        '
        'DataGridView3
        '
        Me.DataGridView3.AutoGenerateColumns = False
        Me.DataGridView3.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView3.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.DataGridViewTextBoxColumn15, Me.DataGridViewTextBoxColumn16, Me.DataGridViewTextBoxColumn17, Me.DataGridViewTextBoxColumn18, Me.DataGridViewTextBoxColumn19, Me.DataGridViewTextBoxColumn20, Me.DataGridViewTextBoxColumn21})
        Me.DataGridView3.DataSource = Me.BindingSource8
        Me.DataGridView3.Location = New System.Drawing.Point(690, 238)
        Me.DataGridView3.Name = "DataGridView3"
        Me.DataGridView3.Size = New System.Drawing.Size(593, 81)
        Me.DataGridView3.TabIndex = 81
        '
        'DataGridViewTextBoxColumn15
        '
        Me.DataGridViewTextBoxColumn15.DataPropertyName = "Codigo"
        Me.DataGridViewTextBoxColumn15.HeaderText = "Codigo"
        Me.DataGridViewTextBoxColumn15.Name = "DataGridViewTextBoxColumn15"
        '
        'DataGridViewTextBoxColumn16
        '
        Me.DataGridViewTextBoxColumn16.DataPropertyName = "Descricao"
        Me.DataGridViewTextBoxColumn16.HeaderText = "Descricao"
        Me.DataGridViewTextBoxColumn16.Name = "DataGridViewTextBoxColumn16"
        '
        'DataGridViewTextBoxColumn17
        '
        Me.DataGridViewTextBoxColumn17.DataPropertyName = "Base"
        Me.DataGridViewTextBoxColumn17.HeaderText = "Base"
        Me.DataGridViewTextBoxColumn17.Name = "DataGridViewTextBoxColumn17"
        '
        'DataGridViewTextBoxColumn18
        '
        Me.DataGridViewTextBoxColumn18.DataPropertyName = "Altura"
        Me.DataGridViewTextBoxColumn18.HeaderText = "Altura"
        Me.DataGridViewTextBoxColumn18.Name = "DataGridViewTextBoxColumn18"
        '
        'DataGridViewTextBoxColumn19
        '
        Me.DataGridViewTextBoxColumn19.DataPropertyName = "Preco"
        Me.DataGridViewTextBoxColumn19.HeaderText = "Preco"
        Me.DataGridViewTextBoxColumn19.Name = "DataGridViewTextBoxColumn19"
        '
        'DataGridViewTextBoxColumn20
        '
        Me.DataGridViewTextBoxColumn20.DataPropertyName = "Sobremedida"
        Me.DataGridViewTextBoxColumn20.HeaderText = "Sobremedida"
        Me.DataGridViewTextBoxColumn20.Name = "DataGridViewTextBoxColumn20"
        '
        'DataGridViewTextBoxColumn21
        '
        Me.DataGridViewTextBoxColumn21.DataPropertyName = "Veio"
        Me.DataGridViewTextBoxColumn21.HeaderText = "Veio"
        Me.DataGridViewTextBoxColumn21.Name = "DataGridViewTextBoxColumn21"
        '
        'EditaMaterial
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1299, 624)
        Me.Controls.Add(Me.DataGridView3)
        Me.Controls.Add(Me.DataGridView8)
        Me.Controls.Add(Me.btnAltera)
        Me.Controls.Add(Me.btnSair)
        Me.Controls.Add(Me.DataGridView7)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.chkOutros)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.chkInterno)
        Me.Controls.Add(Me.chkExterno)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.chkAbaixo)
        Me.Controls.Add(Me.chkDireita)
        Me.Controls.Add(Me.chkAcima)
        Me.Controls.Add(Me.DataGridView6)
        Me.Controls.Add(Me.DataGridView5)
        Me.Controls.Add(Me.DataGridView4)
        Me.Controls.Add(Me.chkIguais)
        Me.Controls.Add(Me.chkEsquerda)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.DataGridView2)
        Me.Controls.Add(Me.txtEspessura)
        Me.Controls.Add(Me.txtTipo)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtPeca)
        Me.Controls.Add(Me.txtTabela)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Name = "EditaMaterial"
        Me.Text = "EditaMaterial"
        CType(Me.DataGridView2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.COrcamentoOrcamentomdfDataSetBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._C__Orcamento_Orcamento_mdfDataSet, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._C__Orcamento_Orcamento_mdfDataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSource5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.COrcamentoOrcamentomdfDataSet2BindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._C__Orcamento_Orcamento_mdfDataSet2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSource4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.COrcamentoOrcamentomdfDataSet2BindingSource1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSource3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSource2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.COrcamentoOrcamentomdfDataSet1BindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSource8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.COrcamentoOrcamentomdfDataSet3BindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSource6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._C__Orcamento_Orcamento_mdfDataSet4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BindingSource7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me._C__Orcamento_Orcamento_mdfDataSet5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.COrcamentoOrcamentomdfDataSet5BindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
