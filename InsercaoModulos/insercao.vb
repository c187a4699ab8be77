Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.DatabaseServices
Imports Autodesk.AutoCAD.EditorInput
Imports Autodesk.AutoCAD.ApplicationServices
Imports System.Runtime.InteropServices
''' <summary>
''' Reads and writes script variables through acad.exe entry points.
''' </summary>
Public Class insercao

    'Funções API do AutoCAD direita para trabalhar com Sytem.Variables
    <DllImport("acad.exe", CharSet:=CharSet.Unicode, _
               CallingConvention:=CallingConvention.Cdecl, _
               EntryPoint:="acedGetSym")> _
    Private Shared Function acedGetSym(ByVal args As String, _
                                       ByRef result As IntPtr) As Integer
    End Function

    <DllImport("acad.exe", _
                CallingConvention:=CallingConvention.Cdecl, _
                EntryPoint:="acedInvoke")> _
    Private Shared Function acedInvoke(ByVal args As IntPtr, _
                                       ByRef result As IntPtr) As Integer
    End Function

    <DllImport("acad.exe", CharSet:=CharSet.Unicode, _
              CallingConvention:=CallingConvention.Cdecl, _
              EntryPoint:="acedPutSym")> _
    Private Shared Function acedPutSym(ByVal args As String, _
                                      ByVal result As IntPtr) As Integer
    End Function


    ''' <summary>
    ''' Command RACK: opens the rack dialog, which reads and writes the drawing's variables.
    ''' </summary>
    <CommandMethod("RACK")> Public Shared Sub Rack()
        Dim dialogo As New Inserir
        dialogo.ShowDialog()
    End Sub

    ''' <summary>
    ''' Command APLIQUE: takes the wall-light code from the variable "aplique" and opens its dialog.
    ''' </summary>
    <CommandMethod("APLIQUE")> Public Shared Sub Aplique()
        Inserir.aplique = LerVar("aplique")
        Dim dialogo As New tipoaplique
        dialogo.ShowDialog()
    End Sub

    'Define os argumentos
    Const RTSTR As Integer = 5005


    'Função para trabalhar com System.Variables Get
    Public Shared Function AcadGetSym(ByVal varname As String, _
                                ByRef stat As Integer) As ResultBuffer
        'Ptr to resbuf
        Dim result As IntPtr = IntPtr.Zero

        'Retorna System.Variable
        stat = acedGetSym(varname, result)

        'Verificação do retorno do system.variable
        If stat = 5100 AndAlso result <> IntPtr.Zero Then
            'Wrap resbuf
            Return DirectCast(DisposableWrapper.Create(GetType(ResultBuffer), result, True), ResultBuffer)
        End If

        'Retorna nulo ao falhar
        Return Nothing
    End Function


    'Função para trabalhar com System.Variables Put
    Public Shared Function AcadPutSym(ByVal varname As String, _
                                    ByVal rb As ResultBuffer) As Integer

        'Puts the resbuf
        Return acedPutSym(varname, _
          rb.UnmanagedObject)

    End Function

    Public Shared Sub EscreveVar(ByVal Variavel As String, ByVal Valor As String)
        'Escreve uma Variável (Tag = variável) que contém o diretório base 
        Dim rbVariavel As New ResultBuffer

        Try
            With rbVariavel
                ' The value is stored as text (RTSTR), so LerVar can read it back only if it
                ' parses as a number.
                .Add(New TypedValue(RTSTR, Valor))
            End With

            AcadPutSym(Variavel, rbVariavel)
        Catch ex As Autodesk.AutoCAD.Runtime.Exception
            ' Only AutoCAD runtime exceptions are caught here; any other exception reaches the
            ' caller.
            MsgBox("Erro 003 - " & Variavel, vbCritical)
        End Try
    End Sub

    ''' <summary>
    ''' Returns a Double boxed as Object, or Nothing after a message box when the symbol is missing,
    ''' empty or not numeric.
    ''' </summary>
    Public Shared Function LerVar(ByVal Variavel As String)
        'Lê uma Variável (Tag = variável) que contém o diretório base 
        Dim rbVariavel As ResultBuffer
        Dim stat As Integer = 0

        ' stat receives the acedGetSym status; the buffer comes back Nothing unless that status is
        ' 5100 and a pointer was returned.
        rbVariavel = AcadGetSym(Variavel, stat)

        If rbVariavel Is Nothing Then
            MsgBox("Retornei nada   resbuf")
            Return Nothing
        Else
            Dim tpVals() As TypedValue = rbVariavel.AsArray

            If tpVals.Length = 0 Then
                MsgBox("Retornei nada   tpVals")
                Return Nothing
            End If

            Try
                ' Only the first value is read, and Double.Parse uses the current culture: under a
                ' comma-decimal culture "2.5" parses as 25 and "2,5" as 2.5.
                Dim valor As Double = Double.Parse(tpVals(0).Value.ToString)
                Return valor
            Catch ex As System.Exception
                MsgBox("Erro = " & ex.ToString)
                Return Nothing
            End Try
        End If
    End Function

End Class
