' Shows the given print document in a viewer titled with the trimmed caption; when the print flag
' is set, Load instead presses the viewer's Print toolbar button while hidden and closes.
Imports C1.C1Preview
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports System.IO
Public Class PreviewNew
    Inherits System.Windows.Forms.Form
    Dim cHeader As String
    Dim lPrint As Boolean
    Public Sub New(ByVal PrintDoc As C1.C1Preview.C1PrintDocument, ByVal cCap As String, ByVal lP As Boolean)
        MyBase.New
        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        C1PInv.Document = PrintDoc
        cHeader = cCap.ToString.Trim
        lPrint = lP
    End Sub
    Private Sub PreviewNew_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        C1PInv.Dispose()
        'Release memory
        GC.Collect()
    End Sub

    Private Sub PreviewNew_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim ScreenArea As Rectangle
        Me.Text = cHeader.ToString
        If lPrint Then
            Me.Hide()
            ' Lets the hide be processed before the print click runs.
            Application.DoEvents()
            C1PInv.ToolBars.File.Print.PerformClick()
            Me.Close()
        Else
            ScreenArea = Screen.PrimaryScreen.WorkingArea
            Me.Size = New Size(ScreenArea.Width - 20, ScreenArea.Height - 20)
            Me.Location = New Point(5, 5)
            ' The viewer starts 40 pixels below the exit button, and its height subtracts the same
            ' offset so it fills the rest of the form.
            C1PInv.Top = btnExit.Top + btnExit.Height + 40
            C1PInv.Height = Me.Height - (btnExit.Top + btnExit.Height + 40)
            C1PInv.Width = Me.Width - 25
            btnExit.Left = Me.Width - 150
        End If
        ScreenArea = Nothing
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' When the form is shown modally, setting DialogResult closes it and reports OK.
        Me.DialogResult = Windows.Forms.DialogResult.OK
    End Sub
End Class
