''' <summary>
''' Declares a public class whose body adds no fields, methods or behavior.
''' </summary>
Public Class Frm_Purchase_rEPORT

End Class
