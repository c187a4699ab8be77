Imports System.Reflection
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Runs a command or program on an STA thread as a user would meet it: each window it opens is
''' handed once to the test's actions, and each message box is read and closed.
''' </summary>
Public Module Ui
    Public ReadOnly Mensagens As New List(Of String)

    Public Sub Executa(ByVal comando As Action, ByVal acao As Action(Of Form))
        Mensagens.Clear()
        Dim vistos As New HashSet(Of Form)
        Dim erro As Exception = Nothing
        Dim ocioso As EventHandler =
            Sub(s, e)
                Dim abertas As List(Of Form) = Application.OpenForms.Cast(Of Form)().ToList()
                Dim caixa As Form = abertas.FirstOrDefault(Function(f) f.GetType().Name = "MessageBoxForm")
                If caixa IsNot Nothing Then
                    ' A message box first: the window behind it may still be loading.
                    If vistos.Add(caixa) Then
                        Mensagens.Add(CStr(caixa.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(caixa)))
                        caixa.Close()
                    End If
                    Return
                End If
                For Each janela As Form In abertas
                    If janela.Visible AndAlso vistos.Add(janela) Then
                        Try
                            acao(janela)
                        Catch ex As Exception
                            erro = ex
                            janela.Close()
                        End Try
                    End If
                Next
            End Sub
        Dim tarefa As New Thread(
            Sub()
                AddHandler Application.Idle, ocioso
                Try
                    comando()
                Catch ex As Exception
                    erro = ex
                Finally
                    RemoveHandler Application.Idle, ocioso
                End Try
            End Sub)
        tarefa.SetApartmentState(ApartmentState.STA)
        tarefa.Start()
        Assert.True(tarefa.Join(TimeSpan.FromSeconds(90)), "the window did not close")
        If erro IsNot Nothing Then Throw New Exception("failed inside the window", erro)
    End Sub

    ''' <summary>Clicks a link label as the user does.</summary>
    Public Sub ClicaLink(ByVal link As LinkLabel)
        GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(link, {New LinkLabelLinkClickedEventArgs(link.Links(0))})
    End Sub

    ''' <summary>A control of the form by its name.</summary>
    Public Function Controle(Of T As Control)(ByVal janela As Form, ByVal nome As String) As T
        Return CType(janela.Controls.Find(nome, True).Single(), T)
    End Function
End Module
