''' <summary>
''' Options of the legacy OLE import. Nothing in the add-in opens this form.
''' </summary>
Partial Class frmImportOle
    Inherits System.Windows.Forms.Form
End Class
