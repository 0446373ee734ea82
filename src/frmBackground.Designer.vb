Option Compare Text

Partial Class frmBackground
    Inherits LoadOnceForm

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents rtbShow As System.Windows.Forms.RichTextBox
End Class
