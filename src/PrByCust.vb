''' <summary>
''' The outstanding invoice list of PrCustSales, fixed to the customer chosen in FrmCust.
''' </summary>
Public Class PrByCust
    Inherits PrCustSales
    Private cCustId As String

    Friend Sub New(ByVal cCode As String)
        MyBase.New()
        cCustId = cCode.ToString
    End Sub

    ' Runs after PrCustSales_Load, which clears the code box.
    Private Sub PrByCust_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        txtCust_Code.Text = cCustId.Trim.ToUpper
        txtCust_Code.ReadOnly = True
        lblCustName.Text = GetCustomerName(cCustId).Trim
        ChkPageBreak.Visible = False
    End Sub
End Class
