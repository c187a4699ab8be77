<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Descartar substituições de formulário substituem o método dispose para limpar a lista de componentes.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Exigido pelo Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'OBSERVAÇÃO: o código a seguir é exigido pelo Windows Form Designer
    'Pode ser modificado usando o Windows Form Designer.  
    'Não o modifique usando o editor de códigos.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Form1))
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.CDCT = New System.Windows.Forms.MaskedTextBox()
        Me.ApplyUpdateCPCKey = New System.Windows.Forms.LinkLabel()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.CPCT = New System.Windows.Forms.MaskedTextBox()
        Me.CreateCDC = New System.Windows.Forms.LinkLabel()
        Me.OpenFileCPC = New System.Windows.Forms.OpenFileDialog()
        Me.GroupBox5.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.White
        Me.GroupBox5.Controls.Add(Me.LinkLabel2)
        Me.GroupBox5.Controls.Add(Me.Label13)
        Me.GroupBox5.Controls.Add(Me.CDCT)
        Me.GroupBox5.Controls.Add(Me.ApplyUpdateCPCKey)
        Me.GroupBox5.Controls.Add(Me.Label10)
        Me.GroupBox5.Controls.Add(Me.CPCT)
        Me.GroupBox5.Controls.Add(Me.CreateCDC)
        Me.GroupBox5.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(424, 151)
        Me.GroupBox5.TabIndex = 41
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "NeoKey Update"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Location = New System.Drawing.Point(7, 122)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(173, 13)
        Me.LinkLabel2.TabIndex = 45
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Aplicar Update via um arquivo CPC"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(7, 14)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(29, 13)
        Me.Label13.TabIndex = 43
        Me.Label13.Text = "CDC"
        '
        'CDCT
        '
        Me.CDCT.BackColor = System.Drawing.SystemColors.Control
        Me.CDCT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CDCT.ForeColor = System.Drawing.Color.Black
        Me.CDCT.Location = New System.Drawing.Point(7, 30)
        Me.CDCT.Mask = ">AAAA-AAAA-AAAA-AAAA-AAAA-AAAA-AAAA-AAAA"
        Me.CDCT.Name = "CDCT"
        Me.CDCT.Size = New System.Drawing.Size(262, 20)
        Me.CDCT.TabIndex = 44
        Me.CDCT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CDCT.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'ApplyUpdateCPCKey
        '
        Me.ApplyUpdateCPCKey.AutoSize = True
        Me.ApplyUpdateCPCKey.Location = New System.Drawing.Point(7, 100)
        Me.ApplyUpdateCPCKey.Name = "ApplyUpdateCPCKey"
        Me.ApplyUpdateCPCKey.Size = New System.Drawing.Size(202, 13)
        Me.ApplyUpdateCPCKey.TabIndex = 42
        Me.ApplyUpdateCPCKey.TabStop = True
        Me.ApplyUpdateCPCKey.Text = "Aplicar Update via o código CPC digitado"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(7, 53)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(28, 13)
        Me.Label10.TabIndex = 40
        Me.Label10.Text = "CPC"
        '
        'CPCT
        '
        Me.CPCT.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.CPCT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CPCT.ForeColor = System.Drawing.Color.Black
        Me.CPCT.Location = New System.Drawing.Point(7, 69)
        Me.CPCT.Mask = ">AAAA-AAAA-AAAA-AAAA-AAAA-AAAA-AAAA-AAAA"
        Me.CPCT.Name = "CPCT"
        Me.CPCT.Size = New System.Drawing.Size(262, 20)
        Me.CPCT.TabIndex = 41
        Me.CPCT.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.CPCT.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'CreateCDC
        '
        Me.CreateCDC.AutoSize = True
        Me.CreateCDC.Location = New System.Drawing.Point(295, 33)
        Me.CreateCDC.Name = "CreateCDC"
        Me.CreateCDC.Size = New System.Drawing.Size(88, 13)
        Me.CreateCDC.TabIndex = 14
        Me.CreateCDC.TabStop = True
        Me.CreateCDC.Text = "Criar código CDC"
        '
        'OpenFileCPC
        '
        Me.OpenFileCPC.FileName = "OpenFileDialog1"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(451, 175)
        Me.Controls.Add(Me.GroupBox5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Form1"
        Me.Text = "NeoKey Update"
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents CDCT As System.Windows.Forms.MaskedTextBox
    Friend WithEvents ApplyUpdateCPCKey As System.Windows.Forms.LinkLabel
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents CPCT As System.Windows.Forms.MaskedTextBox
    Friend WithEvents CreateCDC As System.Windows.Forms.LinkLabel
    Friend WithEvents OpenFileCPC As System.Windows.Forms.OpenFileDialog

End Class
