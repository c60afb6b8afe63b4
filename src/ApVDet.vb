' Shows the payment detail rows for the single payable transaction number given to the
' constructor. On load the form sets the exit button's tooltip, then queries PayDet for rows whose
' PAYTRANS matches and binds them to the grid. Database errors show a dialog that lets the user
' retry or give up. The exit button returns OK, and closing resets the stored number.
Imports VB = Microsoft.VisualBasic
Imports System
Imports System.IO
Imports System.Data
Imports VistaDB.Provider
Imports System.Windows.Forms

Public Class ApVDet
    Private nTransNo As Long
    Friend Sub New(ByVal nTrans As Long)
        InitializeComponent()
        nTransNo = nTrans
    End Sub

    Private Sub OpenDatabases()
        Dim bResult As Boolean = True
        Dim CMnt As String
        CMnt = "SELECT * FROM PayDet Where PAYTRANS = @PayTrans"
        'Open VistaDB database connection for Invoice Payment Detail file
        While bResult = True
            Dim CNSys As VistaDBConnection = Nothing
            Dim CmdSys As VistaDBDataAdapter = Nothing
            Try
                CNSys = New VistaDBConnection
                CNSys.ConnectionString = GenInv.DBFOpen.ConStr("R")
                CNSys.Open()
                CmdSys = New VistaDBDataAdapter
                CmdSys.SelectCommand = New VistaDBCommand(CMnt, CNSys)
                ' The transaction number is passed as a parameter instead of being built into the
                ' query text.
                CmdSys.SelectCommand.Parameters.AddWithValue("@PayTrans", nTransNo)
                Dim CAPays As New DataSet
                CmdSys.Fill(CAPays, "PAYDET")
                DbGPayDet.SetDataBinding(CAPays, "PAYDET", True)
                bResult = False
                'Close the connection when done
                CmdSys.Dispose()
                CNSys.Close()
                CNSys = Nothing
            Catch ex As Exception
                If MsgBox(ex.Message, MsgBoxStyle.Critical Or MsgBoxStyle.RetryCancel, "Payable Invoice payment Database Connection - SQL Error") <> MsgBoxResult.Retry Then
                    bResult = False
                End If
            Finally
                ' Finally runs after both success and error, releasing whatever objects are still
                ' held.
                If CmdSys IsNot Nothing Then CmdSys.Dispose()
                If CNSys IsNot Nothing Then CNSys.Dispose()
            End Try
        End While
        bResult = False
    End Sub

    Private Sub ApVDet_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        nTransNo = 0
    End Sub

    Private Sub ApVDet_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ToolTip.SetToolTip(BtnExit, "Close and Exit View Payable Payments Detail screen")
        OpenDatabases()
    End Sub

    Private Sub BtnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnExit.Click
        ' On a modally shown form, setting DialogResult closes it and returns OK to the caller.
        DialogResult = DialogResult.OK
    End Sub

End Class
