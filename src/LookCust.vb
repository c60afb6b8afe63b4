Imports VistaDB.Provider

''' <summary>
''' Customer look-up: lists the customers whose code (mode "CUSTID") or company name (mode "NAME")
''' begins with the text it is given, lets the user search again and pick a row, and returns the
''' code or the company name in SysVar.iStrData with DialogResult.OK. Exit returns No.
''' LookEmp and LookVend are this form on their own table: they set the fields below and the texts.
''' </summary>
Public Class LookCust

    Private cStart As String
    Private cMode As String
    Private lDClick As Boolean
    ' The table, the columns shown (code first, name second), the order of a name search, the tool tips.
    Protected cTable As String = "CUSTOMER"
    Protected cFields As String = "CUST_ID, COMPANY, ADDR1, CITY, CONTACT, PHONE, CELLNO, EMAIL, CONTPHONE"
    Protected cOrder As String = "COMPANY"
    Protected cTips() As String = {"Enter Customer ID you are looking for", "Enter Company Name you are looking for", "Select the Customer Highlighted", "Close without selecting a Customer"}

    Public Sub New(ByVal cSearch As String, ByVal cWhich As String)
        InitializeComponent()
        cStart = cSearch
        cMode = cWhich
    End Sub

    Private Sub OpenDatabases(ByVal cSearch As String, ByVal cWhich As String)
        FindRows(DbGLook, cTable, cFields, cOrder, cSearch, cWhich)
    End Sub

    ' Fills grid with the rows of cTable whose code (the first of cFields) or, in mode "NAME", whose
    ' upper-cased name (the second) begins with cSearch. FrmVendor fills its list here too.
    Friend Shared Sub FindRows(ByVal grid As C1.Win.C1TrueDBGrid.C1TrueDBGrid, ByVal cTable As String, ByVal cFields As String, ByVal cOrder As String, ByVal cSearch As String, ByVal cWhich As String)
        Dim cCols() As String = Split(cFields, ", ")
        FillGrid(grid, "SELECT " & cFields & " FROM " & cTable & If(cWhich = "NAME", " WHERE Upper(" & cCols(1) & ") LIKE @P ORDER BY " & cOrder, " WHERE " & cCols(0) & " LIKE @P ORDER BY " & cCols(0)),
                 cTable, StrConv(cTable, VbStrConv.ProperCase), cSearch.Trim.ToUpper & "%")
    End Sub

    ' Fills grid with the rows of cSql (@P is oParam, if given) as table cTable and returns their count.
    ' An SQL error is shown under cWhat and Retry runs the query again. Other forms fill their lists here too.
    Friend Shared Function FillGrid(ByVal grid As C1.Win.C1TrueDBGrid.C1TrueDBGrid, ByVal cSql As String, ByVal cTable As String, ByVal cWhat As String, Optional ByVal oParam As Object = Nothing) As Integer
        Dim lRetry As Boolean = True
        Do While lRetry
            Dim con As New VistaDBConnection()
            Try
                con.ConnectionString = DBFOpen.ConStr("R")
                con.Open()
                Dim da As New VistaDBDataAdapter()
                da.SelectCommand = New VistaDBCommand(cSql, con)
                If oParam IsNot Nothing Then da.SelectCommand.Parameters.AddWithValue("@P", oParam)
                Dim ds As New DataSet()
                da.Fill(ds, cTable)
                grid.SetDataBinding(ds, cTable, True)
                FillGrid = ds.Tables(cTable).Rows.Count
                lRetry = False
                da.Dispose()
                con.Close()
            Catch oExcept As Exception
                con.Close()
                If MsgBox(oExcept.Message, MsgBoxStyle.Critical Or MsgBoxStyle.RetryCancel, cWhat & " Database Connection - SQL Error") = MsgBoxResult.Cancel Then lRetry = False
            End Try
        Loop
    End Function

    ' Shows the look-up and puts the chosen code (or name) in txt. True when a row was chosen.
    Friend Function Pick(ByVal txt As TextBox) As Boolean
        SysVar.iStrData = " "
        Pick = ShowDialog() = DialogResult.OK
        If Pick Then txt.Text = SysVar.iStrData
        Dispose()
    End Function

    ' Column 0 of the grid is the code and column 1 the name.
    Private Sub SelectRec()
        If DbGLook.Bookmark < 0 Then Exit Sub
        SysVar.iStrData = DbGLook(DbGLook.Bookmark, If(cMode = "NAME", 1, 0)).ToString.Trim
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub LookCust_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(txtSchCode, cTips(0))
        ToolTip.SetToolTip(txtSchName, cTips(1))
        ToolTip.SetToolTip(btnOK, cTips(2))
        ToolTip.SetToolTip(BtnExit, cTips(3))
        If cMode = "NAME" Then txtSchName.Text = cStart.Trim Else txtSchCode.Text = cStart.Trim
        OpenDatabases(cStart, cMode)
        DbGLook.FilterBar = True
    End Sub

    Private Sub LookCust_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' KeyPreview lets the form turn Enter into Tab, so Enter in a search box runs the search.
        If e.KeyChar = CChar(ChrW(Keys.Return)) Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub txtSchCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchCode.Validating
        If txtSchCode.Text.Trim.Length > 0 Then
            txtSchName.Clear()
            OpenDatabases(txtSchCode.Text, "CUSTID")
        End If
    End Sub

    Private Sub txtSchName_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchName.Validating
        If txtSchName.Text.Trim.Length > 0 Then
            txtSchCode.Clear()
            OpenDatabases(txtSchName.Text, "NAME")
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        SelectRec()
    End Sub

    Private Sub BtnExit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        Me.DialogResult = DialogResult.No
    End Sub

    Private Sub DbGLook_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles DbGLook.DoubleClick
        If lDClick Then SelectRec()
        lDClick = False
    End Sub

    Private Sub DbGLook_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DbGLook.KeyDown
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            e.SuppressKeyPress = True           'No Tab from the form's KeyPress
            SelectRec()
        End If
    End Sub

    Private Sub DbGLook_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles DbGLook.MouseUp
        ' Only a click in the data area picks a row, so double-clicks on headers or the filter bar do not.
        lDClick = (DbGLook.PointAt(e.X, e.Y) = C1.Win.C1TrueDBGrid.PointAtEnum.AtDataArea)
    End Sub
End Class
