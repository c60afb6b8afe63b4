''' <summary>
''' Vendor look-up: lists the vendors whose code begins with the text it is given, lets the user
''' search by code or name and pick a row, and returns the chosen code in SysVar.iStrData with
''' DialogResult.OK. Exit returns No. It is LookCust on the VENDOR table.
''' </summary>
Public Class LookVend
    Inherits LookCust

    Public Sub New(ByVal cSearch As String)
        MyBase.New(cSearch, "CODE")
        cTable = "VENDOR"
        cFields = "VENDOR, NAME, CONTACT, PHONE, CELLNO, FAX, CITY"
        cOrder = "NAME"
        cTips = {"Enter Vendor Code you are looking for", "Enter Vendor Name you are looking for", "Select the Vendor Highlighted", "Close without selecting a Vendor"}
        Label1.Text = "Search by Vendor Code:"
        Label2.Text = "Search by Vendor Name:"
        DbGLook.Caption = "Vendor List"
        DbGLook.Text = "Vendor List"
        Name = "LookVend"
        Text = "Look Up Vendor"
    End Sub
End Class
