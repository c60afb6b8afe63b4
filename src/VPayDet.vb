' Shows, in a grid, the Trans rows whose TRANSNO equals the number passed to the constructor.
' Loading the form sets the exit tooltip and calls OpenDatabases, which opens a connection from
' DBFOpen.ConStr("R"), fills a dataset with a parameterized query and binds the grid to it. It
' then closes the connection, while the grid keeps the filled rows. The exit button returns OK as
' the dialog result.
Imports VistaDB.Provider
Imports VB = Microsoft.VisualBasic
Imports System.ComponentModel

Public Class VPayDet

    ''' <summary>
    ''' Stays 0 when the parameterless constructor is used, so the query then asks for TRANSNO 0.
    ''' </summary>
    Dim nTransNo As Long

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Friend Sub New(ByVal nTrans As Long)
        ' Chaining to New runs InitializeComponent before the number is stored.
        Me.New()

        'Add any initialization after the InitializeComponent() call

        nTransNo = nTrans


    End Sub

    Private Sub OpenDatabases()

        Dim bTryAgain As Boolean = True
        Dim MyDsTrans As New DataSet()

        ' Repeats the open, fill and bind until one pass runs without an exception. After each
        ' error the message is shown and the attempt starts again if the user chooses Retry.
        Do While bTryAgain = True
            Dim VDbCon As VistaDBConnection = Nothing
            Dim daTrans As VistaDBDataAdapter = Nothing
            Try
                VDbCon = New VistaDBConnection()
                VDbCon.ConnectionString = DBFOpen.ConStr("R")
                VDbCon.Open()

                daTrans = New VistaDBDataAdapter With _
                        {.SelectCommand = New VistaDBCommand("SELECT * FROM Trans Where TRANSNO = @TransNo", VDbCon)}
                daTrans.SelectCommand.Parameters.AddWithValue("@TransNo", nTransNo)
                daTrans.Fill(MyDsTrans, "TRANS")

                DbGPayDet.SetDataBinding(MyDsTrans, "TRANS", True)

                bTryAgain = False
            Catch SQLex As Exception
                If MsgBox(SQLex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.RetryCancel, "Invoice Receipts Database Connection - SQL Error") = MsgBoxResult.Cancel Then
                    bTryAgain = False
                End If
            Finally
                If daTrans IsNot Nothing Then daTrans.Dispose()
                ' Finally runs after success or failure, so each attempt releases its adapter and
                ' connection before any retry.
                If VDbCon IsNot Nothing Then VDbCon.Close()
                VDbCon = Nothing
            End Try
        Loop
        bTryAgain = Nothing

    End Sub

    Private Sub VPayDet_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        nTransNo = Nothing

        GC.Collect()

    End Sub

    Private Sub VPayDet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(BtnExit, "Close and Exit View Payments Detail screen")

        Call OpenDatabases()

    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        ' Setting DialogResult closes a form shown modally.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
End Class
