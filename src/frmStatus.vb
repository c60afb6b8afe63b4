''' <summary>
''' "Please wait" window: shown with a message before long work on the UI thread and disposed by
''' the caller when the work is done. It needs no input.
''' </summary>
Public Class frmStatus

    ' The window is painted at once, because the caller keeps the UI thread busy afterwards.
    Public Overloads Sub Show(ByVal cMessage As String)
        lblMessage.Text = cMessage
        MyBase.Show()
        Me.Refresh()
        Application.DoEvents()
        Cursor.Current = Cursors.WaitCursor
    End Sub
End Class
