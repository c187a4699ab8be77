Imports System.Math
Imports System.Runtime.InteropServices
Imports acadApp = Autodesk.AutoCAD.ApplicationServices.Application
Imports Autodesk.AutoCAD.ApplicationServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class EditaMaterial
    Inherits System.Windows.Forms.Form

    'Necessário pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btnAltera As System.Windows.Forms.Button
    Friend WithEvents DataGridView8 As System.Windows.Forms.DataGridView
    Friend WithEvents COrcamentoOrcamentomdfDataSet5BindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents _C__Orcamento_Orcamento_mdfDataSet5 As Orcamento._C__Orcamento_Orcamento_mdfDataSet5
    Friend WithEvents BindingSource7 As System.Windows.Forms.BindingSource
    Friend WithEvents OutrosTableAdapter As Orcamento._C__Orcamento_Orcamento_mdfDataSet5TableAdapters.OutrosTableAdapter
    Friend WithEvents DataGridViewTextBoxColumn46 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn47 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn48 As System.Windows.Forms.DataGridViewTextBoxColumn
    ''' <summary>
    ''' Quantidade does not follow the generated naming pattern of the other columns. Any code that
    ''' reaches this column by name depends on the name staying as it is.
    ''' </summary>
    Friend WithEvents Quantidade As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BindingSource8 As System.Windows.Forms.BindingSource
    Friend WithEvents DataGridView3 As System.Windows.Forms.DataGridView
    Friend WithEvents DataGridViewTextBoxColumn15 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn16 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn18 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn19 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn20 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DataGridViewTextBoxColumn21 As System.Windows.Forms.DataGridViewTextBoxColumn

    ''' <summary>
    ''' These are public fields so the code that creates the dialog can set them before showing it
    ''' and read them after it closes. Nothing here gives them initial values, so the strings start
    ''' as Nothing, the integers as 0 and band as False.
    ''' </summary>
    Public KK As Int32
    Public jjj As Int32
    Public Dimensao As String
    Public NomePeca1 As String
    Public NomeTabela As String
    Public DimensaoPeca1 As Int32
    Public Tipo As String
    Public rota2 As String
    Public tabela As String
    Public ltcCodigo As String

    ''' <summary>
    ''' Bound from acad.exe, so this works only when the add-in runs inside the AutoCAD process.
    ''' Outside it, the first call throws DllNotFoundException or EntryPointNotFoundException. The
    ''' Cdecl convention must match the native export, and CharSet.Unicode sends the symbol name as
    ''' a wide string. The Integer returned is an AutoCAD status code, not a Boolean, so compare it
    ''' with the success code rather than testing for nonzero. On success, result holds a pointer to
    ''' native memory the garbage collector does not track.
    ''' </summary>
    <DllImport("acad.exe", EntryPoint:="acedGetSym", CharSet:=CharSet.Unicode, CallingConvention:=CallingConvention.Cdecl)> _
    Private Shared Function acedGetSym(ByVal args As String, ByRef result As IntPtr) As Integer
    End Function
    ''' <summary>
    ''' This is the type code AutoCAD uses to mark a string value in a result buffer. It must stay
    ''' equal to AutoCAD's own code, or string values will not be recognised when read or written.
    ''' </summary>
    Private Const RTSTR = 5005
    ''' <summary>
    ''' This one has no CharSet because no String crosses the boundary. The function to call travels
    ''' inside the native args chain. As with acedGetSym, the result comes back by reference as a
    ''' native pointer.
    ''' </summary>
    <DllImport("acad.exe", EntryPoint:="acedInvoke", CallingConvention:=CallingConvention.Cdecl)> _
    Private Shared Function acedInvoke(ByVal args As IntPtr, ByRef result As IntPtr) As Integer
    End Function
    ''' <summary>
    ''' Here result is passed by value because AutoCAD only reads the value chain. The caller still
    ''' owns that native memory after the call. The symbol name is marshalled as Unicode, the same
    ''' as in acedGetSym.
    ''' </summary>
    <DllImport("acad.exe", EntryPoint:="acedPutSym", CharSet:=CharSet.Unicode, CallingConvention:=CallingConvention.Cdecl)> _
    Private Shared Function acedPutSym(ByVal args As String, ByVal result As IntPtr) As Integer
    End Function

End Class
