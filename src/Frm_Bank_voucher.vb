' Partial form class that forwards key presses from a sale-type combo box to sendKeyss and
' receives the Click event of the Cmd_Print button.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic.Compatibility
Imports System.Data.OleDb
Partial Public Class Frm_Bank_voucher
    Inherits System.Windows.Forms.Form


#Region "ComoBox Events"
    ''' <summary>
    ''' With no Handles clause, this runs only if attached to a KeyDown event with AddHandler; the
    ''' whole KeyEventArgs goes to sendKeyss, which can read or change it.
    ''' </summary>
    Private Sub cmb_Sale_Type_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        sendKeyss(e)
    End Sub
    Private Sub cmb_Sale_Type_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
#End Region


    Private Sub Cmd_Print_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Cmd_Print.Click
    End Sub


End Class
