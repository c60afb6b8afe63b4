''' <summary>
''' Employee look-up: lists the employees whose code begins with the text it is given, lets the user
''' search by code or name and pick a row, and returns the chosen code in SysVar.iStrData with
''' DialogResult.OK. Exit returns No. It is LookCust on the EMPLOYEE table.
''' </summary>
Public Class LookEmp
    Inherits LookCust

    Public Sub New(ByVal cSearch As String)
        MyBase.New(cSearch, "CODE")
        cTable = "EMPLOYEE"
        cFields = "EMPCODE, LASTNAME, FIRSTNAME, ADDR1, CITY, PHONE, CELLNO, EMAIL"
        cOrder = "LASTNAME, FIRSTNAME"
        cTips = {"Enter Employee Code you are looking for", "Enter Employee Last Name you are looking for", "Select the Employee Highlighted", "Close without selecting an Employee"}
        Label1.Text = "Search by Employee ID:"
        Label2.Text = "Search by Last Name:"
        txtSchName.MaxLength = 40
        DbGLook.Caption = "Employee List"
        DbGLook.Text = "Employee List"
        Name = "LookEmp"
        Text = "Look Up Employee"
    End Sub
End Class
