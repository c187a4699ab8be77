Imports System.Data.SqlClient
Imports System.Reflection

''' <summary>
''' The SQL Server stand-in on a new database for each test, and Orcamento's connection setting
''' pointed at it. Mono's settings provider reads only the entry program's config, which a test's
''' AppDomain lacks, so the test gives the setting the value the host's config gives it.
''' </summary>
Public Class Banco
    Implements IDisposable

    Public Const Conexao As String = "Data Source=127.0.0.1,14330;Initial Catalog=Orcamento;User ID=orcamento;Password=orcamento"
    Private ReadOnly servidor As Process
    Private ReadOnly arquivo As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N") & ".db")

    Public Sub New()
        Dim settings As Object = GetType(Orcamento.EditaMaterial).Assembly.GetType("Orcamento.My.MySettings").GetProperty("Default").GetValue(Nothing)
        CType(settings, Configuration.ApplicationSettingsBase)("C__Orcamento_Orcamento_mdfConnectionString") = Conexao
        Orcamento.EditaMaterial.conexão.Close()
        Orcamento.EditaMaterial.conexão.ConnectionString = Conexao
        Dim pasta As String = IO.Path.GetDirectoryName(GetType(Banco).Assembly.Location)
        servidor = Process.Start(New ProcessStartInfo("mono", """" & IO.Path.Combine(pasta, "SqlServerStandIn.exe") & """ """ & arquivo & """ 14330") With {
            .UseShellExecute = False, .RedirectStandardOutput = True})
        Assert.StartsWith("listening", servidor.StandardOutput.ReadLine())
    End Sub

    Public Sub Executa(ParamArray comandos() As String)
        Using c As New SqlConnection(Conexao)
            c.Open()
            For Each comando As String In comandos
                Call New SqlCommand(comando, c).ExecuteNonQuery()
            Next
        End Using
    End Sub

    ''' <summary>The rows of a query, each as its values joined by "|", trimmed.</summary>
    Public Function Linhas(ByVal consulta As String) As List(Of String)
        Dim resultado As New List(Of String)
        Using c As New SqlConnection(Conexao)
            c.Open()
            Using leitor As SqlDataReader = New SqlCommand(consulta, c).ExecuteReader()
                While leitor.Read()
                    resultado.Add(String.Join("|", Enumerable.Range(0, leitor.FieldCount).Select(Function(i) Trim(CStr(If(leitor.IsDBNull(i), "", leitor(i)))))))
                End While
            End Using
        End Using
        Return resultado
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        SqlConnection.ClearAllPools()
        servidor.Kill()
        servidor.WaitForExit()
        IO.File.Delete(arquivo)
    End Sub
End Class
