Imports System.Windows.Forms
Public Class tipoaplique
    ''' <summary>
    ''' localizacao holds the selected list index as text, and imagemtipo holds the current image
    ''' file name; both persist between events, so the confirm button reuses whatever was last
    ''' shown.
    ''' </summary>
    Dim localizacao, imagemtipo, pastadomus As String
    Dim imagem As String
    Private Sub tipoaplique_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        pastadomus = My.Application.Info.DirectoryPath
        ' A forward slash is appended so that file names can be concatenated directly; for
        ' example, folder "X" plus "modelo1.jpg" gives "X/modelo1.jpg".
        pastadomus &= "/"
        ' Modes 1 and 3 share the same six-model list; a value outside "1" to "5" leaves the list
        ' empty and no image loaded.
        If Inserir.aplique = "1" Then carregainicio1()
        If Inserir.aplique = "2" Then carregainicio2()
        If Inserir.aplique = "3" Then carregainicio1()
        If Inserir.aplique = "4" Then carregainicio4()
        If Inserir.aplique = "5" Then carregainicio5()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Cancels the choice by passing the fixed value "xx" under the key "xaplique" instead of
        ' an image path.
        insercao.EscreveVar("xaplique", "xx")
        Me.Close()
    End Sub
    ''' <summary>
    ''' Maps index text to a file for modes 1 and 3: "0" to "5" give modelo1 to modelo6. An index
    ''' with no matching line leaves imagemtipo unchanged, so the previous picture is shown again.
    ''' </summary>
    Sub imageminicio1()
        If localizacao = "0" Then imagemtipo = "modelo1.jpg"
        If localizacao = "1" Then imagemtipo = "modelo2.jpg"
        If localizacao = "2" Then imagemtipo = "modelo3.jpg"
        If localizacao = "3" Then imagemtipo = "modelo4.jpg"
        If localizacao = "4" Then imagemtipo = "modelo5.jpg"
        If localizacao = "5" Then imagemtipo = "modelo6.jpg"

    End Sub
    ''' <summary>
    ''' Mode 2 maps "0" to "9" to modelo7 to modelo16, matching the ten entries added by
    ''' carregainicio2.
    ''' </summary>
    Sub imageminicio2()

        If localizacao = "0" Then imagemtipo = "modelo7.jpg"
        If localizacao = "1" Then imagemtipo = "modelo8.jpg"
        If localizacao = "2" Then imagemtipo = "modelo9.jpg"
        If localizacao = "3" Then imagemtipo = "modelo10.jpg"
        If localizacao = "4" Then imagemtipo = "modelo11.jpg"
        If localizacao = "5" Then imagemtipo = "modelo12.jpg"
        If localizacao = "6" Then imagemtipo = "modelo13.jpg"
        If localizacao = "7" Then imagemtipo = "modelo14.jpg"
        If localizacao = "8" Then imagemtipo = "modelo15.jpg"
        If localizacao = "9" Then imagemtipo = "modelo16.jpg"

    End Sub
    ''' <summary>
    ''' Mode 4 uses the same offset as mode 2 but extends it to twelve entries; for example, "11"
    ''' gives modelo18.
    ''' </summary>
    Sub imageminicio4()
        If localizacao = "0" Then imagemtipo = "modelo7.jpg"
        If localizacao = "1" Then imagemtipo = "modelo8.jpg"
        If localizacao = "2" Then imagemtipo = "modelo9.jpg"
        If localizacao = "3" Then imagemtipo = "modelo10.jpg"
        If localizacao = "4" Then imagemtipo = "modelo11.jpg"
        If localizacao = "5" Then imagemtipo = "modelo12.jpg"
        If localizacao = "6" Then imagemtipo = "modelo13.jpg"
        If localizacao = "7" Then imagemtipo = "modelo14.jpg"
        If localizacao = "8" Then imagemtipo = "modelo15.jpg"
        If localizacao = "9" Then imagemtipo = "modelo16.jpg"
        If localizacao = "10" Then imagemtipo = "modelo17.jpg"
        If localizacao = "11" Then imagemtipo = "modelo18.jpg"
    End Sub
    ''' <summary>
    ''' Mode 5 maps "0" to "10" to modelo19 to modelo29, one file for each of the eleven entries.
    ''' </summary>
    Sub imageminicio5()
        If localizacao = "0" Then imagemtipo = "modelo19.jpg"
        If localizacao = "1" Then imagemtipo = "modelo20.jpg"
        If localizacao = "2" Then imagemtipo = "modelo21.jpg"
        If localizacao = "3" Then imagemtipo = "modelo22.jpg"
        If localizacao = "4" Then imagemtipo = "modelo23.jpg"
        If localizacao = "5" Then imagemtipo = "modelo24.jpg"
        If localizacao = "6" Then imagemtipo = "modelo25.jpg"
        If localizacao = "7" Then imagemtipo = "modelo26.jpg"
        If localizacao = "8" Then imagemtipo = "modelo27.jpg"
        If localizacao = "9" Then imagemtipo = "modelo28.jpg"
        If localizacao = "10" Then imagemtipo = "modelo29.jpg"

    End Sub
    Sub carregainicio1()
        ListBox1.Items.Clear()
        localizacao = "0"
        imagemtipo = "modelo1.jpg"

        ListBox1.Items.Add("Modelo 1")
        ListBox1.Items.Add("modelo 2")
        ListBox1.Items.Add("modelo 3")
        ListBox1.Items.Add("modelo 4")
        ListBox1.Items.Add("modelo 5")
        ListBox1.Items.Add("modelo 6")

        ' Moving the selection from none to index 0 raises SelectedIndexChanged, which maps the
        ' index and loads the picture through the handler below.
        ListBox1.SelectedIndex = CInt(localizacao)
        imagem = pastadomus & imagemtipo
        ' The old Image is disposed before replacing it, because Image.FromFile keeps its source
        ' file locked until the image is disposed.
        If trocaimagem.Image IsNot Nothing Then trocaimagem.Image.Dispose()
        trocaimagem.Image = System.Drawing.Image.FromFile(imagem)

    End Sub
    Sub carregainicio2()
        ListBox1.Items.Clear()
        localizacao = "0"
        imagemtipo = "modelo7.jpg"

        ListBox1.Items.Add("Modelo 1")
        ListBox1.Items.Add("modelo 2")
        ListBox1.Items.Add("modelo 3")
        ListBox1.Items.Add("modelo 4")
        ListBox1.Items.Add("modelo 5")
        ListBox1.Items.Add("modelo 6")
        ListBox1.Items.Add("modelo 7")
        ListBox1.Items.Add("modelo 8")
        ListBox1.Items.Add("modelo 9")
        ListBox1.Items.Add("modelo 10")

        ListBox1.SelectedIndex = CInt(localizacao)
        imagem = pastadomus & imagemtipo
        If trocaimagem.Image IsNot Nothing Then trocaimagem.Image.Dispose()
        trocaimagem.Image = System.Drawing.Image.FromFile(imagem)

    End Sub
    Sub carregainicio4()
        ListBox1.Items.Clear()
        localizacao = "0"
        imagemtipo = "modelo7.jpg"

        ListBox1.Items.Add("Modelo 1")
        ListBox1.Items.Add("modelo 2")
        ListBox1.Items.Add("modelo 3")
        ListBox1.Items.Add("modelo 4")
        ListBox1.Items.Add("modelo 5")
        ListBox1.Items.Add("modelo 6")
        ListBox1.Items.Add("modelo 7")
        ListBox1.Items.Add("modelo 8")
        ListBox1.Items.Add("modelo 9")
        ListBox1.Items.Add("modelo 10")
        ListBox1.Items.Add("modelo 11")
        ListBox1.Items.Add("modelo 12")

        ListBox1.SelectedIndex = CInt(localizacao)
        imagem = pastadomus & imagemtipo
        If trocaimagem.Image IsNot Nothing Then trocaimagem.Image.Dispose()
        trocaimagem.Image = System.Drawing.Image.FromFile(imagem)

    End Sub

    Sub carregainicio5()
        ListBox1.Items.Clear()
        localizacao = "0"
        imagemtipo = "modelo19.jpg"

        ListBox1.Items.Add("Modelo 1")
        ListBox1.Items.Add("modelo 2")
        ListBox1.Items.Add("modelo 3")
        ListBox1.Items.Add("modelo 4")
        ListBox1.Items.Add("modelo 5")
        ListBox1.Items.Add("modelo 6")
        ListBox1.Items.Add("modelo 7")
        ListBox1.Items.Add("modelo 8")
        ListBox1.Items.Add("modelo 9")
        ListBox1.Items.Add("modelo 10")
        ListBox1.Items.Add("modelo 11")

        ListBox1.SelectedIndex = CInt(localizacao)
        imagem = pastadomus & imagemtipo
        If trocaimagem.Image IsNot Nothing Then trocaimagem.Image.Dispose()
        trocaimagem.Image = System.Drawing.Image.FromFile(imagem)

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' The path is rebuilt from the last imagemtipo, so it always matches the picture currently
        ' displayed.
        imagem = pastadomus & imagemtipo
        insercao.EscreveVar("imagem", imagem)
        ' The mode string is returned alongside the image so that the caller knows which model set
        ' the file came from.
        insercao.EscreveVar("posicao", Inserir.aplique)
        Me.Close()
    End Sub

    Private Sub ListBox1_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ListBox1.SelectedIndexChanged
        ' The index is stored as text because every imageminicio routine compares strings; for
        ' example, index 3 becomes "3".
        localizacao = CStr(ListBox1.SelectedIndex)
        If Inserir.aplique = "1" Then imageminicio1()
        If Inserir.aplique = "2" Then imageminicio2()
        If Inserir.aplique = "3" Then imageminicio1()
        If Inserir.aplique = "4" Then imageminicio4()
        If Inserir.aplique = "5" Then imageminicio5()

        imagem = pastadomus & imagemtipo
        ' The old image must be disposed on every selection change; otherwise each previously
        ' shown file would stay locked and its memory would be held.
        If Me.trocaimagem.Image IsNot Nothing Then Me.trocaimagem.Image.Dispose()
        Me.trocaimagem.Image = System.Drawing.Image.FromFile(imagem)
    End Sub

End Class
