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

    Public Shared ConnString As String = "Data Source=(local); Initial Catalog=C:\ORCAMENTO\Orcamento.mdf;Integrated Security=True"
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

        Dim sqlTestaTabela As String = "SELECT * FROM Pecas"
        dbCommand.CommandText = sqlTestaTabela
        Try
            dbReader = dbCommand.ExecuteReader
            ' The result of Read is ignored, so an empty Pecas table still counts as existing;
            ' only an exception gives False.
            dbReader.Read()
            testaTabela = True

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
            If conexão.State = ConnectionState.Open Then
            End If

        Catch ex As System.Exception
            MessageBox.Show(ex.Message)

        End Try

    End Sub

End Class
