Imports Autodesk.AutoCAD.DatabaseServices
Imports InsercaoModulos

''' <summary>The drawing's variables, set and read through the native table as the host does.</summary>
Public Module Variaveis
    ''' <summary>
    ''' Stores a real number: type code 5001 is the LispDataType value for Double.
    ''' </summary>
    Public Sub Numero(ByVal nome As String, ByVal valor As Double)
        insercao.AcadPutSym(nome, New ResultBuffer(New TypedValue(5001, valor)))
    End Sub

    ''' <summary>
    ''' Type code 5005 is the LispDataType value for Text, so the value is stored as a string.
    ''' </summary>
    Public Sub Texto(ByVal nome As String, ByVal valor As String)
        insercao.AcadPutSym(nome, New ResultBuffer(New TypedValue(5005, valor)))
    End Sub

    Public Sub Apaga(ByVal nome As String)
        ' Passes an empty buffer, with no typed value at all.
        insercao.AcadPutSym(nome, New ResultBuffer())
    End Sub

    Public Function Valor(ByVal nome As String) As Object
        Dim estado As Integer
        Dim rb As ResultBuffer = insercao.AcadGetSym(nome, estado)
        ' Gives Nothing when no buffer comes back, otherwise the boxed Value of the first typed
        ' value only; the status in estado is not checked.
        Return If(rb Is Nothing, Nothing, rb.AsArray()(0).Value)
    End Function
End Module
