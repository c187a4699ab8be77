<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class tipoaplique
   Inherits System.Windows.Forms.Form

   'Form overrides dispose to clean up the component list.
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

   'Required by the Windows Form Designer
   Private components As System.ComponentModel.IContainer

   'NOTE: The following procedure is required by the Windows Form Designer
   'It can be modified using the Windows Form Designer.  
   'Do not modify it using the code editor.
   <System.Diagnostics.DebuggerStepThrough()> _
   Private Sub InitializeComponent()
       Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(tipoaplique))
       Me.Button1 = New System.Windows.Forms.Button()
       Me.Label4 = New System.Windows.Forms.Label()
       Me.Button2 = New System.Windows.Forms.Button()
       Me.ListBox1 = New System.Windows.Forms.ListBox()
       Me.trocaimagem = New System.Windows.Forms.PictureBox()
       CType(Me.trocaimagem, System.ComponentModel.ISupportInitialize).BeginInit()
       Me.SuspendLayout()
       '
       'Button1
       '
       Me.Button1.BackColor = System.Drawing.Color.LightGray
       Me.Button1.Location = New System.Drawing.Point(133, 230)
       Me.Button1.Name = "Button1"
       Me.Button1.Size = New System.Drawing.Size(114, 37)
       Me.Button1.TabIndex = 3
       Me.Button1.Text = "Cancelar"
       Me.Button1.UseVisualStyleBackColor = False
       '
       'Label4
       '
       Me.Label4.AutoSize = True
       Me.Label4.Location = New System.Drawing.Point(436, 254)
       Me.Label4.Name = "Label4"
       Me.Label4.Size = New System.Drawing.Size(62, 13)
       Me.Label4.TabIndex = 20
       Me.Label4.Text = "CyneVex"
       '
       'Button2
       '
       Me.Button2.BackColor = System.Drawing.Color.LightGray
       Me.Button2.Location = New System.Drawing.Point(13, 230)
       Me.Button2.Name = "Button2"
       Me.Button2.Size = New System.Drawing.Size(114, 37)
       Me.Button2.TabIndex = 2
       Me.Button2.Text = "Inserir"
       Me.Button2.UseVisualStyleBackColor = False
       '
       'ListBox1
       '
       Me.ListBox1.FormattingEnabled = True
       Me.ListBox1.Location = New System.Drawing.Point(13, 12)
       Me.ListBox1.Name = "ListBox1"
       Me.ListBox1.Size = New System.Drawing.Size(232, 212)
       Me.ListBox1.TabIndex = 1
       '
       'trocaimagem
       '
       Me.trocaimagem.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
       Me.trocaimagem.Location = New System.Drawing.Point(256, 10)
       Me.trocaimagem.Name = "trocaimagem"
       Me.trocaimagem.Size = New System.Drawing.Size(242, 214)
       Me.trocaimagem.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
       Me.trocaimagem.TabIndex = 22
       Me.trocaimagem.TabStop = False
       '
       'tipoaplique
       '
       Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
       Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
       Me.BackColor = System.Drawing.Color.WhiteSmoke
       Me.ClientSize = New System.Drawing.Size(511, 276)
       Me.Controls.Add(Me.ListBox1)
       Me.Controls.Add(Me.trocaimagem)
       Me.Controls.Add(Me.Button2)
       Me.Controls.Add(Me.Label4)
       Me.Controls.Add(Me.Button1)
       Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
       Me.Name = "tipoaplique"
       Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
       Me.Text = "  Tipo do Aplique"
       CType(Me.trocaimagem, System.ComponentModel.ISupportInitialize).EndInit()
       Me.ResumeLayout(False)
       Me.PerformLayout()

   End Sub
   Friend WithEvents Button1 As System.Windows.Forms.Button
   Friend WithEvents Label4 As System.Windows.Forms.Label
   Friend WithEvents Button2 As System.Windows.Forms.Button
   Friend WithEvents trocaimagem As System.Windows.Forms.PictureBox
   Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
End Class
