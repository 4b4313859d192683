''' <summary>Masters > Customer: the vendor form over the sale side, the groups under Sales A/c (Under 11).</summary>
Public Class Frm_Customer
    Inherits Frm_Vendorr

    Public Sub New()
        Party = "Customer" : Party_Under = "11"
        Text = "Customer Creation" : Label1.Text = Text : Label2.Text = "Customer Name :"
        GroupBox3.Text = "Customer Details" : GroupBox5.Text = "List of Customers"
    End Sub
End Class
