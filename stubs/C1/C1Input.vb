' Stands in for ComponentOne C1Input (C1.Win.C1Input): a text box with an edit mask (C1TextBox), a
' date box with a drop-down calendar (C1DateEdit) and a number box (C1NumericEdit), on TextBox.
Imports System.ComponentModel
Imports System.Globalization

Namespace C1.Win.C1Input
    Public Enum FormatTypeEnum
        CustomFormat = 2
        Currency = 4
        FixedPoint = 5
        StandardNumber = 6
        [Integer] = 10
        LongDate = 14
        ShortDate = 18
        LongDateMonth = 30
    End Enum

    Public Enum FormatInfoInheritFlags
        None = 0
    End Enum

    Public Class C1TextBox
        Inherits TextBox
        Implements ISupportInitialize

        Public Class FormatInfo
            Public Property CustomFormat As String
            Public Property FormatType As FormatTypeEnum
            Public Property Inherit As FormatInfoInheritFlags
        End Class

        Public Class MaskInfoClass
            Public Property SaveLiterals As Boolean = True
        End Class

        Public ReadOnly Property DisplayFormat As New FormatInfo
        Public ReadOnly Property MaskInfo As New MaskInfoClass
        Public Property EmptyAsNull As Boolean
        Public Property Label As Control
        Public Property FormatType As FormatTypeEnum
        ' "9", "0" and "#" take a digit, the letters below any character; everything else is a literal.
        Public Property EditMask As String = ""

        ' With SaveLiterals off the value holds only what was typed into the mask's places.
        Public Overridable Property Value As Object
            Get
                If EditMask = "" OrElse MaskInfo.SaveLiterals Then Return Text
                Return Typed(Text)
            End Get
            Set(v As Object)
                Text = Masked(If(v Is Nothing OrElse IsDBNull(v), "", v.ToString()))
            End Set
        End Property

        Private Function Typed(s As String) As String
            Return New String(s.Where(Function(ch) Char.IsLetterOrDigit(ch)).ToArray())
        End Function

        Private Function Masked(s As String) As String
            If EditMask = "" Then Return s
            Dim raw = Typed(s), i = 0, sb As New System.Text.StringBuilder
            If raw = "" Then Return ""
            ' Each mask place takes the next letter or digit whatever its kind, so mask 999-999
            ' with 12A456 gives 12A-456 here; the real C1TextBox rejects a letter at a digit
            ' place.
            For Each m In EditMask
                If "90#LA&aC?".IndexOf(m) < 0 Then
                    sb.Append(m)
                ElseIf i < raw.Length Then
                    sb.Append(raw(i)) : i += 1
                Else
                    Exit For
                End If
            Next
            ' Input beyond the mask's places is appended after it here, while the real C1TextBox
            ' takes no more characters than the mask has places.
            Return sb.ToString() & raw.Substring(i)
        End Function

        Protected Overrides Sub OnLeave(e As EventArgs)
            Value = Value
            MyBase.OnLeave(e)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class C1DropDownControl
        Inherits C1TextBox

        Public Property ImagePadding As Padding
        Public Property AutoOpen As Boolean
    End Class

    Public Class C1DateEdit
        Inherits C1DropDownControl

        Public Class CalendarControl
            Inherits MonthCalendar
            Public Property DayNameLength As Integer
        End Class

        Public ReadOnly Property Calendar As New CalendarControl
        Public Property AllowSpinLoop As Boolean

        Private ReadOnly dropDown As New ToolStripDropDown

        Public Sub New()
            dropDown.Items.Add(New ToolStripControlHost(Calendar))
            AddHandler Calendar.DateSelected, Sub(s, e)
                                                  Value = e.Start
                                                  dropDown.Close()
                                              End Sub
        End Sub

        ' F4 or Alt+Down opens the calendar under the box.
        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            If e.KeyCode = Keys.F4 OrElse (e.Alt AndAlso e.KeyCode = Keys.Down) Then
                If Not IsDBNull(Value) AndAlso CDate(Value) >= Calendar.MinDate Then Calendar.SetDate(CDate(Value))
                dropDown.Show(Me, 0, Height)
                e.Handled = True
            End If
            MyBase.OnKeyDown(e)
        End Sub

        ' A Date, or DBNull when the box is empty or holds no date.
        Public Overrides Property Value As Object
            Get
                Dim d As Date
                If Date.TryParse(Text, d) Then Return d
                Return DBNull.Value
            End Get
            Set(v As Object)
                If v Is Nothing OrElse IsDBNull(v) Then
                    Text = ""
                Else
                    Select Case FormatType
                        Case FormatTypeEnum.LongDate : Text = CDate(v).ToString("D")
                        Case FormatTypeEnum.LongDateMonth : Text = CDate(v).ToString("MMMM dd, yyyy")
                        Case Else : Text = CDate(v).ToString("d")
                    End Select
                End If
            End Set
        End Property

        Public Property ValueIsDbNull As Boolean
            Get
                Return IsDBNull(Value)
            End Get
            Set(v As Boolean)
                If v Then Text = ""
            End Set
        End Property
    End Class

    Public Class C1NumericEdit
        Inherits C1DropDownControl

        Public Property DataType As Type = GetType(Decimal)

        ' A number of DataType; an empty or unreadable box counts as 0.
        Public Overrides Property Value As Object
            Get
                Dim d As Decimal
                Decimal.TryParse(Text, NumberStyles.Any, CultureInfo.CurrentCulture, d)
                ' The division drops the trailing zeros of the shown format: 300.00 is 300.
                Return Convert.ChangeType(d / 1.0000000000000000000000000000D, DataType)
            End Get
            Set(v As Object)
                Dim d = If(v Is Nothing OrElse IsDBNull(v), 0D, Convert.ToDecimal(v))
                Select Case FormatType
                    Case FormatTypeEnum.Currency : Text = d.ToString("N2")
                    Case FormatTypeEnum.FixedPoint : Text = d.ToString("F2")
                    Case FormatTypeEnum.Integer : Text = d.ToString("0")
                    Case Else : Text = d.ToString()
                End Select
            End Set
        End Property
    End Class
End Namespace
