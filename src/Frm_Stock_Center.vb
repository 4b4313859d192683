''' <summary>
''' Declares the Frm_Stock_Center class; its body here adds no members.
''' </summary>
Public Class Frm_Stock_Center

End Class
