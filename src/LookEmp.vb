Imports VistaDB.Provider

''' <summary>
''' Employee look-up: lists the employees whose code begins with the text it is given, lets the user
''' search by code or name and pick a row, and returns the chosen code in SysVar.iStrData with
''' DialogResult.OK. Exit returns No.
''' </summary>
Public Class LookEmp

    Private cStart As String
    Private lDClick As Boolean

    Public Sub New(ByVal cSearch As String)
        InitializeComponent()
        cStart = cSearch
    End Sub

    ' Fills the grid with the employees whose code or upper-cased name begins with cSearch.
    Private Sub OpenDatabases(ByVal cSearch As String, ByVal cWhich As String)
        Dim lRetry As Boolean = True
        Dim cFields As String = "EMPCODE, LASTNAME, FIRSTNAME, ADDR1, CITY, PHONE, CELLNO, EMAIL"
        Do While lRetry
            Try
                Dim con As New VistaDBConnection()
                con.ConnectionString = DBFOpen.ConStr("R")
                con.Open()
                Dim da As New VistaDBDataAdapter()
                If cWhich = "NAME" Then
                    da.SelectCommand = New VistaDBCommand("SELECT " & cFields & " FROM EMPLOYEE WHERE Upper(LASTNAME) LIKE @Criteria ORDER BY LASTNAME, FIRSTNAME", con)
                Else
                    da.SelectCommand = New VistaDBCommand("SELECT " & cFields & " FROM EMPLOYEE WHERE EMPCODE LIKE @Criteria ORDER BY EMPCODE", con)
                End If
                da.SelectCommand.Parameters.AddWithValue("@Criteria", cSearch.Trim.ToUpper & "%")
                Dim ds As New DataSet()
                da.Fill(ds, "EMPLOYEE")
                DbGLook.SetDataBinding(ds, "EMPLOYEE", True)
                lRetry = False
                da.Dispose()
                con.Close()
            Catch oExcept As Exception
                MsgBox(oExcept.Message, MsgBoxStyle.Critical, "Employee Database Connection - SQL Error")
            End Try
        Loop
    End Sub

    ' Column 0 of the grid is the employee code.
    Private Sub SelectRec()
        If DbGLook.Bookmark < 0 Then Exit Sub
        SysVar.iStrData = DbGLook(DbGLook.Bookmark, 0).ToString.Trim
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Sub LookEmp_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(txtSchCode, "Enter Employee Code you are looking for")
        ToolTip.SetToolTip(txtSchName, "Enter Employee Last Name you are looking for")
        ToolTip.SetToolTip(btnOK, "Select the Employee Highlighted")
        ToolTip.SetToolTip(BtnExit, "Close without selecting an Employee")
        txtSchCode.Text = cStart.Trim
        OpenDatabases(cStart, "CODE")
        DbGLook.FilterBar = True
    End Sub

    Private Sub LookEmp_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' KeyPreview lets the form turn Enter into Tab, so Enter in a search box runs the search.
        If e.KeyChar = CChar(ChrW(Keys.Return)) Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub txtSchCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSchCode.Validating
        If txtSchCode.Text.Trim.Length > 0 Then
            txtSchName.Clear()
            OpenDatabases(txtSchCode.Text, "CODE")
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
