Option Compare Text

Partial Class frmBackground
    Inherits System.Windows.Forms.Form

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    Friend WithEvents rtbShow As System.Windows.Forms.RichTextBox
End Class
