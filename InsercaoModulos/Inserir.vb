''' <summary>
''' A Windows form that edits the dimensions and options of a rack, using the same keys to read them
''' with insercao.LerVar and write them with insercao.EscreveVar. On Load, CarregaVariaveis builds
''' the application folder path, shows rack.jpg and fills the text boxes, radio buttons and check
''' boxes from the stored values. While the user works, focus and CheckedChanged handlers replace
''' PictureBox1's image with a file from that folder, so the picture follows the field being edited.
''' Button1 calls finaliza, which writes every field back and closes. Button2 writes only the xlar
''' key and closes.
''' </summary>
Public Class Inserir
    ''' <summary>
    ''' Each of these fields holds one control's value between reading and writing. They are
    ''' Strings, so the integers 1 and 0 that finaliza assigns are stored as "1" and "0".
    ''' </summary>
    Dim Largura As String
    Private profundidade As String
    Private altura As String
    Private esplat As String
    Private espbase As String
    Private encaixe As String
    Private recuobase As String
    Private espchapa As String
    Private rack1 As String
    Private rack2 As String
    Private rack3 As String
    Private baserack As String
    Private rack4 As String
    ''' <summary>
    ''' Application folder with a trailing "/". Every image path is built from it, so the picture
    ''' handlers depend on CarregaVariaveis having run first.
    ''' </summary>
    Private pastadomus As String
    Private imagem As String
    ''' <summary>
    ''' The wall-light code that tipoaplique lists models for; the APLIQUE command sets it.
    ''' </summary>
    Public Shared aplique As String

    ''' <summary>
    ''' Runs before the form is first shown, so the controls open with the stored values and not
    ''' with their designer defaults.
    ''' </summary>
    Private Sub Inserir_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        CarregaVariaveis()
    End Sub

    ''' <summary>
    ''' Only the key xlar is written, with the literal "xx", and no other key changes. The text
    ''' copied into Largura is not passed on.
    ''' </summary>
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        Largura = TextLargura.Text
        insercao.EscreveVar("xlar", "xx")
        Me.Close()
    End Sub

    Private Sub Button2_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.GotFocus
        imagem = pastadomus + "rack.jpg"
        ' Image.FromFile keeps its file open until the image is disposed. Disposing the previous
        ' image first releases that file and the bitmap memory, instead of leaving them until
        ' garbage collection on every focus change.
        If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose()
        ' FromFile throws if the named file is not in the application folder.
        PictureBox1.Image = System.Drawing.Image.FromFile(imagem)
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        finaliza()
    End Sub

    Private Sub Button1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.GotFocus
        imagem = pastadomus + "rack.jpg"
        If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose()
        PictureBox1.Image = System.Drawing.Image.FromFile(imagem)

    End Sub
    ''' <summary>
    ''' Text boxes are written exactly as typed, with no parsing or range checks. The keys match the
    ''' ones CarregaVariaveis reads, so values saved here appear again the next time the form opens.
    ''' </summary>
    Sub finaliza()
        Largura = TextLargura.Text
        insercao.EscreveVar("xlar", Largura)
        profundidade = Textprofundidade.Text
        insercao.EscreveVar("xprof", profundidade)
        altura = Textaltura.Text
        insercao.EscreveVar("xalt", altura)
        esplat = Textlaterais.Text
        insercao.EscreveVar("ltrdupla", esplat)
        espbase = Textbase.Text
        insercao.EscreveVar("basedupla", espbase)
        recuobase = TextBox2.Text
        insercao.EscreveVar("recuobase", recuobase)
        espchapa = TextBox3.Text
        insercao.EscreveVar("espchapa", espchapa)
        baserack = TextBox1.Text
        insercao.EscreveVar("baserack", baserack)

        ' When neither radio button is checked, encaixe keeps the value read at load and that
        ' value is written back.
        If Radio45.Checked = True Then
            encaixe = 1
        End If
        If Radiotampototal.Checked = True Then
            encaixe = 0
        End If
        insercao.EscreveVar("xencaixe", encaixe)

        ' Each check box maps to 1 when checked and 0 otherwise, so all four rack keys are always
        ' written as "1" or "0".
        If CheckBox1.Checked = True Then
            rack1 = 1
        Else
            rack1 = 0
        End If
        If CheckBox2.Checked = True Then
            rack2 = 1
        Else
            rack2 = 0
        End If
        If CheckBox3.Checked = True Then
            rack3 = 1
        Else
            rack3 = 0
        End If
        If CheckBox4.Checked = True Then
            rack4 = 1
        Else
            rack4 = 0
        End If

        insercao.EscreveVar("rack1", rack1)
        insercao.EscreveVar("rack2", rack2)
        insercao.EscreveVar("rack3", rack3)
        insercao.EscreveVar("rack4", rack4)
        ' Closes only after every key has been written.
        Me.Close()
    End Sub

    ''' <summary>
    ''' Loads the start-up picture before the stored values. Setting the radio buttons and check
    ''' boxes below raises their CheckedChanged handlers, and those can replace this picture before
    ''' the form appears.
    ''' </summary>
    Sub CarregaVariaveis()

        pastadomus = My.Application.Info.DirectoryPath
        ' DirectoryPath has no trailing separator, so one is added before file names are appended;
        ' "/" serves on every system, as in tipoaplique.
        pastadomus = pastadomus + "/"
        imagem = pastadomus + "rack.jpg"
        If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose()
        PictureBox1.Image = System.Drawing.Image.FromFile(imagem)

        TextLargura.Text = insercao.LerVar("xlar")
        Textprofundidade.Text = insercao.LerVar("xprof")
        Textaltura.Text = insercao.LerVar("xalt")
        Textlaterais.Text = insercao.LerVar("ltrdupla")
        Textbase.Text = insercao.LerVar("basedupla")
        TextBox1.Text = insercao.LerVar("baserack")
        TextBox2.Text = insercao.LerVar("recuobase")
        TextBox3.Text = insercao.LerVar("espchapa")

        ' The stored string is compared with the number 1 or 0 through Visual Basic's numeric
        ' conversion. A value of "1" selects Radio45 and "0" selects Radiotampototal. Any other
        ' number leaves both buttons as the designer set them.
        encaixe = insercao.LerVar("xencaixe")
        If encaixe = 1 Then Radio45.Checked = True
        If encaixe = 0 Then Radio45.Checked = False
        If encaixe = 1 Then Radiotampototal.Checked = False
        If encaixe = 0 Then Radiotampototal.Checked = True

        rack1 = insercao.LerVar("rack1")
        rack2 = insercao.LerVar("rack2")
        rack3 = insercao.LerVar("rack3")
        rack4 = insercao.LerVar("rack4")
        ' These lines only check boxes and never clear them. A box checked by default in the
        ' designer therefore stays checked even when its stored value is 0.
        If rack1 = 1 Then CheckBox1.Checked = True
        If rack2 = 1 Then CheckBox2.Checked = True
        If rack3 = 1 Then CheckBox3.Checked = True
        If rack4 = 1 Then CheckBox4.Checked = True

    End Sub

    ''' <summary>
    ''' Setting Radiotampototal raises its handler, which loads radiototal.jpg and sets Radio45 to
    ''' the value it already has, so the calls stop there. Example: the user checks Radio45 while
    ''' Radiotampototal is checked. Radiotampototal's handler runs first and loads radiototal.jpg.
    ''' Control then returns here, where radio45.jpg replaces it, so the picture matches the button
    ''' the user clicked.
    ''' </summary>
    Private Sub Radio45_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Radio45.CheckedChanged
        If Radio45.Checked = True Then Radiotampototal.Checked = False
        If Radio45.Checked = False Then Radiotampototal.Checked = True
        imagem = pastadomus + "radio45.jpg"
        If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose()
        PictureBox1.Image = System.Drawing.Image.FromFile(imagem)
    End Sub

    ''' <summary>
    ''' This mirrors Radio45's handler, so the two buttons always hold opposite values. Whichever
    ''' handler the user's click raised loads its image last.
    ''' </summary>
    Private Sub Radiotampototal_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Radiotampototal.CheckedChanged
        If Radiotampototal.Checked = True Then Radio45.Checked = False
        If Radiotampototal.Checked = False Then Radio45.Checked = True
        imagem = pastadomus + "radiototal.jpg"
        If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose()
        PictureBox1.Image = System.Drawing.Image.FromFile(imagem)
    End Sub

    ''' <summary>
    ''' The picture follows the field the user enters.
    ''' </summary>
    Private Sub TextLargura_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextLargura.GotFocus
        imagem = pastadomus + "largurarack.jpg"
        If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose()
        PictureBox1.Image = System.Drawing.Image.FromFile(imagem)
    End Sub

    Private Sub Textprofundidade_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Textprofundidade.GotFocus
        imagem = pastadomus + "profrack.jpg"
        If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose()
        PictureBox1.Image = System.Drawing.Image.FromFile(imagem)
    End Sub

    Private Sub Textaltura_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Textaltura.GotFocus
        imagem = pastadomus + "alturarack.jpg"
        If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose()
        PictureBox1.Image = System.Drawing.Image.FromFile(imagem)
    End Sub

    Private Sub Textlaterais_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Textlaterais.GotFocus
        imagem = pastadomus + "lateraisrack.jpg"
        If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose()
        PictureBox1.Image = System.Drawing.Image.FromFile(imagem)
    End Sub

    Private Sub Textbase_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Textbase.GotFocus
        imagem = pastadomus + "baserack.jpg"
        If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose()
        PictureBox1.Image = System.Drawing.Image.FromFile(imagem)
    End Sub

    ''' <summary>
    ''' Clicking the picture brings back the general rack.jpg view after a field-specific image.
    ''' </summary>
    Private Sub PictureBox1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PictureBox1.Click
        imagem = pastadomus + "rack.jpg"
        If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose()
        PictureBox1.Image = System.Drawing.Image.FromFile(imagem)
    End Sub

    ''' <summary>
    ''' Process.Start hands the address to the shell, which opens it with the system's default
    ''' handler.
    ''' </summary>
    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        System.Diagnostics.Process.Start("http://www.domuscad.com.br")
    End Sub

    Private Sub TextBox2_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox2.GotFocus
        imagem = pastadomus + "recuobase.jpg"
        If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose()
        PictureBox1.Image = System.Drawing.Image.FromFile(imagem)
    End Sub

    ''' <summary>
    ''' TextBox1 holds the value saved as baserack, and the image it shows is altbase.jpg.
    ''' </summary>
    Private Sub TextBox1_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox1.GotFocus
        imagem = pastadomus + "altbase.jpg"
        If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose()
        PictureBox1.Image = System.Drawing.Image.FromFile(imagem)
    End Sub

    Private Sub TextBox3_GotFocus(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TextBox3.GotFocus
        imagem = pastadomus + "espchapa.jpg"
        If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose()
        PictureBox1.Image = System.Drawing.Image.FromFile(imagem)
    End Sub

    ''' <summary>
    ''' The handler runs on both checking and unchecking. CheckBox1 and CheckBox4 both show
    ''' rack.jpg, while CheckBox2 and CheckBox3 each show their own image.
    ''' </summary>
    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        imagem = pastadomus + "rack.jpg"
        If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose()
        PictureBox1.Image = System.Drawing.Image.FromFile(imagem)
    End Sub

    Private Sub CheckBox2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox2.CheckedChanged
        imagem = pastadomus + "rack2.jpg"
        If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose()
        PictureBox1.Image = System.Drawing.Image.FromFile(imagem)
    End Sub

    Private Sub CheckBox3_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox3.CheckedChanged
        imagem = pastadomus + "rack3.jpg"
        If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose()
        PictureBox1.Image = System.Drawing.Image.FromFile(imagem)
    End Sub

    Private Sub CheckBox4_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox4.CheckedChanged
        imagem = pastadomus + "rack.jpg"
        If PictureBox1.Image IsNot Nothing Then PictureBox1.Image.Dispose()
        PictureBox1.Image = System.Drawing.Image.FromFile(imagem)
    End Sub

    Private Sub GroupBox2_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GroupBox2.Enter

    End Sub
End Class
