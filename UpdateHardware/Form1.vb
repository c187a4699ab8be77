Imports System.Runtime.InteropServices
Public Class Form1

    ''' <summary>
    ''' Passed by reference to NeoKeyCall, so field order and array sizes must stay as declared:
    ''' 1+1+1+8+2+1+2 = 16 characters.
    ''' </summary>
    <StructLayoutAttribute(LayoutKind.Sequential)> _
    <Serializable()> _
    Public Structure LicenseParameters
        Public Enable As Char          'C((1))'
        Public SingleInstance As Char  'C((1))'
        Public Netusers As Char        'C((1))'
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=8)> _
       Public ExpireDate() As Char         'C((8))'
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=2)> _
       Public Counter() As Char            'C((2))'
        Public ID As Char              'C((1))'
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=2)> _
        Public Reserved() As Char           'C((2))'
    End Structure

    ' Declaracao e estrutura LicenseParameters obrigatorios
    ' param2 and param3 are passed as plain strings so that Nothing reaches the driver as a null
    ' pointer (Mono's marshaller fails on Nothing in VB's default by-reference string form).
    Public Declare Function NeoKeyCall Lib "ClientAPI32.dll" _
    (ByVal cmd As Integer, ByVal param1 As String, ByVal size1 As Int32, <MarshalAs(UnmanagedType.LPStr)> ByVal param2 As String, ByVal size2 As Int32, <MarshalAs(UnmanagedType.LPStr)> ByVal param3 As String, ByVal size3 As Integer, ByRef param As LicenseParameters) As Short


    Private Sub CreateCDC_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles CreateCDC.LinkClicked
        Dim param1 As String
        Dim retorno As Integer

        Dim L As LicenseParameters
        L.ID = Chr(0)

        ' Must stay 32 characters to match the size argument; the CDC is read back from this same
        ' string afterwards.
        param1 = New String(Chr(65), 32)   'criação da CDC => Chaves do hw

        'cmd = 31  => GEN_CDC               => Criar um CDC para envio ao desenvolvedor

        retorno = NeoKeyCall(31, param1, 32, Nothing, 0, Nothing, 0, L)


        ' Any nonzero return is an error code, shown as three digits, e.g. 7 becomes "007".
        If (retorno <> 0) Then
            MsgBox("Erro durante a leitura do CDC = " & retorno.ToString("d3"))
        Else
            CDCT.Text = param1

        End If

    End Sub

    Private Sub ApplyUpdateCPCKey_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles ApplyUpdateCPCKey.LinkClicked
        Dim retorno As Integer
        Dim CPC As String


        CPC = New String(Chr(65), 32)
        ' With prompts and literals included, a full code keeps its dashes: 32 characters plus 7
        ' dashes = 39.
        CPCT.TextMaskFormat = MaskFormat.IncludePrompt
        CPC = CPCT.Text

        ' Gravar uma CPC na NeoKey
        ' Cmd = 32     NeoKey Update
        retorno = NeoKeyCall(32, CPC, 32, Nothing, 0, Nothing, 0, Nothing)
        If (retorno <> 0) Then
            MsgBox("Erro durante o UpDate = " & retorno.ToString("d3"))
        Else
            MsgBox("Update ocorreu com sucesso!")
        End If

    End Sub

    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        Dim retorno As Integer
        Dim CPC As String
        Dim FileName As String

        CPC = New String(Chr(65), 32)

        ' Cancelling the dialog or an empty name leaves the key untouched.
        If OpenFileCPC.ShowDialog() <> DialogResult.OK Then
            Exit Sub
        End If
        FileName = OpenFileCPC.FileName

        If (FileName = "") Then
            Exit Sub
        End If

        ' Command 33 takes the file path and its length instead of the code itself.
        retorno = NeoKeyCall(33, FileName, FileName.Length, Nothing, 0, Nothing, 0, Nothing)

        If (retorno <> 0) Then
            MsgBox("Erro durante o UpDate = " & retorno.ToString("d3"))
        Else
            MsgBox("Update ocorreu com sucesso!")
        End If
    End Sub
End Class
