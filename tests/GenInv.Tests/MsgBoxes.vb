Imports System.Reflection

''' <summary>
''' Closes the modal windows that open while a test drives a form, and records what the message
''' boxes said, so that no modal window hangs a run. Call Watch at the start of a test, on its thread.
''' </summary>
Public Module MsgBoxes
    ''' <summary>The texts of the message boxes shown since Watch, in order.</summary>
    Public ReadOnly Texts As New List(Of String)
    ''' <summary>The buttons to press on the next message boxes, in order; Yes (or OK) when empty.</summary>
    Public ReadOnly Answers As New Queue(Of DialogResult)
    ''' <summary>Drives any other modal form that opens; when Nothing, such a form is closed with No.</summary>
    Public OnDialog As Action(Of Form)
    Private WithEvents Ticker As Timer
    Private ReadOnly Seen As New HashSet(Of Form)
    Private ReadOnly Chosen As New Dictionary(Of Form, DialogResult)
    ' Mono sets this once a form's Load has run and Shown is raised.
    Private ReadOnly ShownRaised As FieldInfo = GetType(Form).GetField("shown_raised", BindingFlags.NonPublic Or BindingFlags.Instance)

    Public Sub Watch()
        ' What earlier tests left is finalized now, while nothing draws: the native drawing and X
        ' libraries are not safe to use from the finalizer thread and this one at the same time.
        GC.Collect()
        GC.WaitForPendingFinalizers()
        Texts.Clear() : Answers.Clear() : Seen.Clear() : Chosen.Clear()
        OnDialog = Nothing
        If Ticker IsNot Nothing Then Ticker.Dispose()
        Ticker = New Timer With {.Interval = 50}
        Ticker.Start()
    End Sub

    ''' <summary>All the recorded texts in one string, for Assert.Contains.</summary>
    Public Function AllText() As String
        Return String.Join(" | ", Texts)
    End Function

    Private Sub Ticker_Tick(sender As Object, e As EventArgs) Handles Ticker.Tick
        ' A result set while a dialog is still opening is cleared when its loop starts, so the
        ' chosen button is pressed again on every tick until the window is gone.
        For Each f As Form In Application.OpenForms.Cast(Of Form).ToList()
            If Not f.Modal Then Continue For
            If f.GetType.Name = "MessageBoxForm" Then
                If Not Chosen.ContainsKey(f) Then
                    Texts.Add(CStr(f.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)))
                    Dim offered = f.Controls.OfType(Of Button).Select(Function(b) CType([Enum].Parse(GetType(DialogResult), b.Text.Replace("&", "")), DialogResult)).ToList()
                    Dim want = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.Yes)
                    Chosen(f) = If(offered.Contains(want), want, offered(0))
                End If
                f.DialogResult = Chosen(f)
            ElseIf OnDialog Is Nothing Then
                f.DialogResult = DialogResult.No
            ElseIf CBool(ShownRaised.GetValue(f)) AndAlso Seen.Add(f) Then
                f.BeginInvoke(OnDialog, f)
            End If
        Next
    End Sub
End Module
