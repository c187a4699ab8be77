' Declares the controls and data components of a Windows Forms editing form that runs inside
' AutoCAD: text boxes, check boxes, labels, eight grids, two buttons, and the typed DataSets,
' TableAdapters and BindingSources that supply rows to the grids. A TableAdapter fills a table in
' its typed DataSet, a BindingSource exposes that table and tracks a current row, and a grid shows
' the table's fields through the text-box columns declared here. Public fields carry per-instance
' values that any code holding the form can set before showing it or read afterwards. A native
' call into the AutoCAD core reads AutoLISP symbol values, and a constant gives the type code of a
' string result.
Imports acdb = Autodesk.AutoCAD.DatabaseServices
Imports acap = Autodesk.AutoCAD.ApplicationServices
Imports acge = Autodesk.AutoCAD.EditorInput
Imports System.Data.SqlClient

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class EditaMaterial
    Inherits System.Windows.Forms.Form

    'O Windows Form Designer requer o componente a seguir
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend makes these controls reachable from any code in the assembly, and WithEvents lets
    ''' event handlers attach with Handles clauses instead of AddHandler calls.
    ''' </summary>
    Friend WithEvents txtTipo As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtPeca As System.Windows.Forms.TextBox
    Friend WithEvents txtTabela As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtEspessura As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    ''' <summary>
    ''' Grid controls are declared one at a time because the designer interleaves them with their
    ''' data sources. The numeric suffix only reflects the order of creation and says nothing about
    ''' which table a grid shows.
    ''' </summary>
    Friend WithEvents DataGridView2 As System.Windows.Forms.DataGridView
    Friend WithEvents Label11 As System.Windows.Forms.Label
    ''' <summary>
    ''' WinForms does not make check boxes mutually exclusive the way it does radio buttons. Any
    ''' either-or rule between these options has to be enforced in event code, or every combination
    ''' can be ticked at once.
    ''' </summary>
    Friend WithEvents chkAbaixo As System.Windows.Forms.CheckBox
    Friend WithEvents chkDireita As System.Windows.Forms.CheckBox
    Friend WithEvents chkAcima As System.Windows.Forms.CheckBox
    Friend WithEvents DataGridView6 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView5 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridView4 As System.Windows.Forms.DataGridView
    Friend WithEvents chkIguais As System.Windows.Forms.CheckBox
    Friend WithEvents chkEsquerda As System.Windows.Forms.CheckBox
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents chkInterno As System.Windows.Forms.CheckBox
    Friend WithEvents chkExterno As System.Windows.Forms.CheckBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents chkOutros As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' A typed DataSet that holds the Revestimento table. RevestimentoTableAdapter.Fill writes rows
    ''' into that table, and RevestimentoBindingSource sits between the table and a grid, so the
    ''' grid follows the source's current row.
    ''' </summary>
    Friend WithEvents _C__Orcamento_Orcamento_mdfDataSet1 As Orcamento._C__Orcamento_Orcamento_mdfDataSet1
    Friend WithEvents RevestimentoBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents RevestimentoTableAdapter As Orcamento._C__Orcamento_Orcamento_mdfDataSet1TableAdapters.RevestimentoTableAdapter
    ''' <summary>
    ''' One grid's columns for Revestimento rows. Each DataGridViewTextBoxColumn shows a single
    ''' table field through its DataPropertyName, so renaming a table field breaks that link even
    ''' though this declaration still compiles.
    ''' </summary>
    Friend WithEvents CodigoDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DescricaoDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BaseDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AlturaDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrecoDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SobremedidaDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VeioDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' ChapasTableAdapter's type lives in the TableAdapters namespace generated for the _mdfDataSet
    ''' typed set, so its Fill method takes that set's Chapas table type, whichever DataSet field
    ''' the rows end up in.
    ''' </summary>
    Friend WithEvents _C__Orcamento_Orcamento_mdfDataSet2 As Orcamento._C__Orcamento_Orcamento_mdfDataSet2
    Friend WithEvents ChapasBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ChapasTableAdapter As Orcamento._C__Orcamento_Orcamento_mdfDataSetTableAdapters.ChapasTableAdapter
    ''' <summary>
    ''' Columns for Chapas rows. Unlike the Revestimento set, these add Espessura and Desperdicio
    ''' and have no Sobremedida or Veio.
    ''' </summary>
    Friend WithEvents CodigoDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DescricaoDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BaseDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AlturaDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EspessuraDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrecoDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DesperdicioDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A second BindingSource and adapter pair of the same Revestimento types. They are separate
    ''' instances, so Position, Filter and Sort on this source do not move or narrow the rows shown
    ''' through RevestimentoBindingSource.
    ''' </summary>
    Friend WithEvents RevestimentoBindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents RevestimentoTableAdapter1 As Orcamento._C__Orcamento_Orcamento_mdfDataSet1TableAdapters.RevestimentoTableAdapter
    Friend WithEvents CodigoDataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DescricaoDataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BaseDataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AlturaDataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrecoDataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SobremedidaDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents VeioDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridView7 As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' FitasTableAdapter comes from the TableAdapters namespace generated for _mdfDataSet2, so the
    ''' table its Fill call populates has that typed set's Fitas schema.
    ''' </summary>
    Friend WithEvents _C__Orcamento_Orcamento_mdfDataSet4 As Orcamento._C__Orcamento_Orcamento_mdfDataSet4
    Friend WithEvents FitasBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents FitasTableAdapter As Orcamento._C__Orcamento_Orcamento_mdfDataSet2TableAdapters.FitasTableAdapter
    ''' <summary>
    ''' Four column sets here and below share the same Fitas layout: Codigo, Descricao, Largura,
    ''' Espessura, Preco, Sobras. The designer tells them apart only by numeric suffix, so each set
    ''' belongs to a different grid or to a leftover binding.
    ''' </summary>
    Friend WithEvents CodigoDataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DescricaoDataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LarguraDataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EspessuraDataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrecoDataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SobrasDataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodigoDataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DescricaoDataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LarguraDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EspessuraDataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrecoDataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SobrasDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodigoDataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DescricaoDataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LarguraDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EspessuraDataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrecoDataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SobrasDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CodigoDataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DescricaoDataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LarguraDataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EspessuraDataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PrecoDataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SobrasDataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A BindingSource whose DataSource is a whole DataSet needs a DataMember naming a table before
    ''' it exposes rows. One bound directly to a table or another BindingSource does not.
    ''' </summary>
    Friend WithEvents OutrosBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents PrecoDataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' A BindingSource built over the _mdfDataSet object itself. With no DataMember it lists no
    ''' rows, so the sources chained to it pick the table.
    ''' </summary>
    Friend WithEvents COrcamentoOrcamentomdfDataSetBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents _C__Orcamento_Orcamento_mdfDataSet As Orcamento._C__Orcamento_Orcamento_mdfDataSet
    ''' <summary>
    ''' Generic columns numbered 1 to 48 carry no field name in their identifiers. What each one
    ''' shows is decided only by its DataPropertyName and HeaderText, so check those before reusing
    ''' a column.
    ''' </summary>
    Friend WithEvents DataGridViewTextBoxColumn1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn2 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn4 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn5 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn6 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn7 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' BindingSource1 through BindingSource8 are numbered in creation order. Each keeps its own
    ''' current-row position, so moving one does not move a grid bound to another.
    ''' </summary>
    Friend WithEvents BindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents DataGridViewTextBoxColumn34 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn35 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn36 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn37 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn38 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn39 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BindingSource5 As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' Two BindingSources are declared over the _mdfDataSet2 object (this one and the "1" variant
    ''' below). As separate instances they can point at different tables or filters of the same set.
    ''' </summary>
    Friend WithEvents COrcamentoOrcamentomdfDataSet2BindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DataGridViewTextBoxColumn28 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn29 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn30 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn31 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn32 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn33 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BindingSource4 As System.Windows.Forms.BindingSource
    Friend WithEvents COrcamentoOrcamentomdfDataSet2BindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents DataGridViewTextBoxColumn22 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn23 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn24 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn25 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn26 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn27 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BindingSource3 As System.Windows.Forms.BindingSource
    Friend WithEvents DataGridViewTextBoxColumn8 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn9 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn10 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn11 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn12 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn13 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn14 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BindingSource2 As System.Windows.Forms.BindingSource
    Friend WithEvents COrcamentoOrcamentomdfDataSet1BindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DataGridViewTextBoxColumn40 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn41 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn42 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn43 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn44 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn45 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BindingSource6 As System.Windows.Forms.BindingSource
    Friend WithEvents COrcamentoOrcamentomdfDataSet3BindingSource As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' The two command buttons. Their Click handlers attach through WithEvents, so the handler
    ''' signatures must match the standard EventHandler shape.
    ''' </summary>
    Friend WithEvents btnSair As System.Windows.Forms.Button
    Friend WithEvents btnAltera As System.Windows.Forms.Button
    ''' <summary>
    ''' DataGridView8 pairs with _mdfDataSet5 and OutrosTableAdapter, whose type comes from the
    ''' DataSet5 TableAdapters namespace, matching the set declared just below.
    ''' </summary>
    Friend WithEvents DataGridView8 As System.Windows.Forms.DataGridView
    Friend WithEvents COrcamentoOrcamentomdfDataSet5BindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents _C__Orcamento_Orcamento_mdfDataSet5 As Orcamento._C__Orcamento_Orcamento_mdfDataSet5
    Friend WithEvents BindingSource7 As System.Windows.Forms.BindingSource
    Friend WithEvents OutrosTableAdapter As Orcamento._C__Orcamento_Orcamento_mdfDataSet5TableAdapters.OutrosTableAdapter
    Friend WithEvents DataGridViewTextBoxColumn46 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn47 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn48 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Quantidade is the one hand-named column in this group. Code that reads cell values by column
    ''' name will use "Quantidade" rather than a generated DataGridViewTextBoxColumn name.
    ''' </summary>
    Friend WithEvents Quantidade As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BindingSource8 As System.Windows.Forms.BindingSource
    ''' <summary>
    ''' DataGridView3 and the seven generic columns 15 to 21 that follow it. Seven columns matches
    ''' the width of the Revestimento and Chapas layouts, but their fields are set only through
    ''' DataPropertyName.
    ''' </summary>
    Friend WithEvents DataGridView3 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn21 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' In a VB.NET declaration list, every name takes the trailing As type, so all three are
    ''' Integer and start at 0. KK and jjj are used as they stand.
    ''' </summary>
    Public KK, jjj, numLinhas As Integer
    ''' <summary>
    ''' All five names are String and start as Nothing, not an empty string. Code that calls string
    ''' methods on them before assignment will throw NullReferenceException.
    ''' </summary>
    Public Rota, Dimensao, NomePeca1, Peca, NomeTabela As String
    ''' <summary>
    ''' DimensaoPeca1 is an Integer and starts at 0. Dimensao on the line above is a String, so
    ''' converting between them must handle text that is not numeric.
    ''' </summary>
    Public DimensaoPeca1 As Integer
    Public Tipo, rota2 As String
    ''' <summary>
    ''' band starts False for each new form instance, since fields are not shared across instances.
    ''' </summary>
    Public band As Boolean
    Public tabela As String
    ''' <summary>
    ''' ltcCodigo and CodigoPeca are Strings starting as Nothing, like the other public text fields.
    ''' </summary>
    Public ltcCodigo, CodigoPeca As String
    ''' <summary>
    ''' acedGetSym looks up an AutoLISP symbol by name and, on success, stores a pointer to a newly
    ''' allocated result buffer in result. The caller owns that buffer and must free it with
    ''' acutRelRb. The return value is an AutoCAD status code, not a Boolean, so success must be
    ''' compared against the normal-status code. CharSet.Unicode marshals the name as UTF-16,
    ''' matching the wide-character API of accore.dll, and Cdecl matches its calling convention.
    ''' </summary>
    <System.Runtime.InteropServices.DllImport("accore.dll", EntryPoint:="acedGetSym", CharSet:=System.Runtime.InteropServices.CharSet.Unicode, CallingConvention:=System.Runtime.InteropServices.CallingConvention.Cdecl)> _
    Private Shared Function acedGetSym(ByVal args As String, ByRef result As IntPtr) As Integer
    End Function
    ''' <summary>
    ''' RTSTR names the AutoCAD result-buffer type code for a string value. Code walking a buffer
    ''' returned by acedGetSym compares its type field with this before reading the value as text.
    ''' </summary>
    Private Const RTSTR As Integer = 5005

End Class
