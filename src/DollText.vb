''' <summary>
''' Writes a cheque amount in words for the cheque face that APPay prints. For example 1234.56
''' gives "one thousand two hundred thirty-four dollars and 56/100".
''' </summary>
Public Module DollText

    Private ReadOnly aOnes() As String = {"", "one", "two", "three", "four", "five", "six", "seven", "eight", "nine", "ten", _
        "eleven", "twelve", "thirteen", "fourteen", "fifteen", "sixteen", "seventeen", "eighteen", "nineteen"}
    Private ReadOnly aTens() As String = {"", "", "twenty", "thirty", "forty", "fifty", "sixty", "seventy", "eighty", "ninety"}
    Private ReadOnly aScale() As String = {"", " thousand", " million", " billion"}

    Public Function Write_Num(ByVal nAmount As Double) As String
        ' Whole cents first, so 0.1 + 0.2 style drift cannot turn 56 cents into 55.
        Dim nCents As Long = CLng(Math.Round(nAmount * 100))
        Dim nDoll As Long = nCents \ 100
        Dim sWords As String = ""
        Dim i As Integer = 0

        If nDoll = 0 Then sWords = "zero"
        ' Each group of three digits is written with its scale word, lowest group first.
        Do While nDoll > 0
            If nDoll Mod 1000 > 0 Then sWords = (Hundreds(nDoll Mod 1000) & aScale(i) & " " & sWords).Trim
            nDoll = nDoll \ 1000
            i = i + 1
        Loop
        Return sWords & If(nCents \ 100 = 1, " dollar", " dollars") & " and " & Format(nCents Mod 100, "00") & "/100"
    End Function

    Private Function Hundreds(ByVal n As Long) As String
        Dim sRet As String = ""
        If n >= 100 Then sRet = aOnes(n \ 100) & " hundred "
        n = n Mod 100
        If n >= 20 Then
            sRet = sRet & aTens(n \ 10) & If(n Mod 10 > 0, "-" & aOnes(n Mod 10), "")
        Else
            sRet = sRet & aOnes(n)
        End If
        Return sRet.Trim
    End Function
End Module
