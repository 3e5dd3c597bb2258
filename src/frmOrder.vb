''' <summary>
''' Builds the ordering text for lblOrder when the form loads, inserting the package price from
''' PackageCost and the support address from PG_Email, and closes the form when its Close button is
''' clicked.
''' </summary>
Public Class frmOrder

    Private Sub frmOrder_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim Txt As String
        Txt = "To register for multiple rain recording sites, buy a software license from Redgum Systems."
        Txt = Txt & " A license costs AUS $" & PackageCost & " inc GST."
        Txt = Txt & vbNewLine & vbNewLine & "E-mail " & PG_Email & " with your company name, or order from www.vendor.example."
        Txt = Txt & " You will be sent the registration code for that name, to enter in the registration form."
        lblOrder.Text = Txt
    End Sub

    Private Sub cmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClose.Click
        Me.Close()
    End Sub
End Class
