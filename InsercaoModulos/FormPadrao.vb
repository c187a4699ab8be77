''' <summary>
''' The plug-in's base form, which Inserir inherits; nothing else of it is called.
''' </summary>
Public Class FormPadrao
    Inherits System.Windows.Forms.Form
End Class
