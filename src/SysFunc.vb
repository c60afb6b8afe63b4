' Shared helper functions for an invoicing program built on VistaDB tables. Most settings come
' from the first row of TSysValueTable, which is why nearly every reader first calls
' TSysValueTable.First(). Those settings include tax rates with effective dates, tax labels, the
' currency, the logo and several running counters that are incremented under a record lock. Record
' lookups follow one pattern: FillInSpace trims, uppercases and pads an id to 20 characters, and
' PrepareStr quotes it into a Find key expression for the customer, vendor, employee, transaction
' or grid layout tables. Access checks read the position-coded rights string iUserRight, and grid
' layouts pass between the table and text files in the folder that ReturnUserDataPath returns.
Option Explicit On

Imports System.IO
Imports System.Text
Imports VistaDB
Imports VistaDB.DDA

Module SysFunc

    ''' <summary>
    ''' Reads DueDays from the settings row as a Double. The return converts it to Integer with
    ''' Visual Basic's implicit rounding, which rounds halves to even, so 30.5 gives 30.
    ''' </summary>
    Public Function ReturnDueDays() As Integer
        TSysValueTable.First()
        Return DBFOpen.GetDoubleData(TSysValueTable, "DueDays")
    End Function

    ''' <summary>
    ''' The result always ends in a folder separator (a backslash on Windows). On Windows versions with a major version above 5, it
    ''' is a shared application-data folder named after the company and product, created if missing.
    ''' Otherwise it is the program folder.
    ''' </summary>
    Public Function ReturnUserDataPath() As String
        ' Starts as the program folder with a trailing backslash and is kept as the result unless
        ' the version test below replaces it.
        Dim cRet As String = Application.StartupPath.ToString.Trim & "\"
        If System.Environment.OSVersion.Version.Major > 5 Then  ' Vista / Windows 7 or up
            Dim cMachineData As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
            ' Builds CommonApplicationData\CompanyName\ProductName, with both names taken from the
            ' application's assembly attributes.
            Dim cPath As String = String.Format("{0}\{1}\{2}", cMachineData, Application.CompanyName, Application.ProductName)
            If Not Directory.Exists(cPath.ToString) Then
                ' Directory.CreateDirectory also creates the company-level folder if it is
                ' missing.
                Directory.CreateDirectory(cPath.ToString)
            End If
            ' The trailing separator lets callers append a file name directly, as LoadSysLogoFile
            ' does with "Logo.Bmp". On Windows the Replace leaves the backslashes unchanged.
            cRet = (cPath.ToString.Trim & "\").Replace("\"c, Path.DirectorySeparatorChar)
            cPath = Nothing
            cMachineData = Nothing
        End If
        ReturnUserDataPath = cRet.ToString()
        cRet = Nothing
    End Function

    ''' <summary>
    ''' Returns the stored Currency text from the settings row without trimming it.
    ''' </summary>
    Public Function GetDefaultCurrency() As String
        TSysValueTable.First()
        Dim cRet As String = DBFOpen.GetStrData(TSysValueTable, "Currency").ToString()
        Return cRet
    End Function

    ''' <summary>
    ''' Writes into the customer's Balance field a balance recomputed from the transaction table. It
    ''' returns True on every path, including an empty id, a customer that is not found and a lock
    ''' that fails, so callers cannot tell whether anything was saved.
    ''' </summary>
    Public Function UpdateCreditLimit(ByVal cCust As String) As Boolean
        If cCust.ToString.Trim.Length > 0 Then
            If cCust.ToString.Length < 20 Then
                ' Lookups pad ids to 20 characters, and FillInSpace also uppercases them, so the
                ' key matches the form used by every other customer lookup in this module.
                cCust = FillInSpace(cCust.ToString, 20)
            End If
            If TCustomerTable.Find("CUST_ID:" & PrepareStr(cCust.ToString), "CUSTOMER_CUSTID", False, False) Then
                If DBFOpen.LockRecord(TCustomerTable, "Customer Record") Then
                    ' GetCustomerBalance changes TTransTable's active index and cursor position,
                    ' so code that is iterating TTransTable should not call this in the middle of
                    ' its loop.
                    TCustomerTable.PutDouble("Balance", CDec(GetCustomerBalance(cCust.ToString)))
                    TCustomerTable.Post()
                    ' Releases the lock that LockRecord took, using the row id after Post so the
                    ' same row is unlocked.
                    TCustomerTable.Unlock(TCustomerTable.CurrentRow.RowId)
                End If
            End If
        End If
        Return True
    End Function

    ''' <summary>
    ''' Sums the Total of every transaction for the customer, subtracting rows whose TransType is
    ''' "D" and adding all others. For example, totals of 100.00 and 50.25 plus a "D" row of 30.00
    ''' give 120.25. An unknown customer gives 0.
    ''' </summary>
    Public Function GetCustomerBalance(ByVal cCust As String) As Double
        Dim cRet As Double = 0.0
        If cCust.ToString.Length < 20 Then
            cCust = FillInSpace(cCust.ToString, 20)
        End If
        TTransTable.ActiveIndex = "TRANS_CUSTID"
        ' Find positions the cursor on the first row for this customer in the TRANS_CUSTID order.
        ' The loop then walks forward through the rows that follow.
        If TTransTable.Find("CUST_ID:" & PrepareStr(cCust.ToString), "TRANS_CUSTID", True, False) Then
            ' Stops at the first row whose trimmed Cust_Id differs, or at the end of the table.
            ' This relies on the index keeping one customer's rows together. Both sides are
            ' trimmed because the key was padded.
            Do While DBFOpen.GetStrData(TTransTable, "Cust_Id").ToString.Trim = cCust.ToString.Trim And Not TTransTable.EndOfTable
                If DBFOpen.GetStrData(TTransTable, "TransType").ToString = "D" Then
                    cRet = cRet - DBFOpen.GetDoubleData(TTransTable, "Total")
                Else
                    cRet = cRet + DBFOpen.GetDoubleData(TTransTable, "Total")
                End If
                ' Rounding to cents after every row keeps binary floating-point error from
                ' building up over many transactions.
                cRet = Math.Round(cRet, 2)
                TTransTable.Next()
            Loop
        End If
        GetCustomerBalance = cRet
        cRet = 0.0
    End Function

    ''' <summary>
    ''' Drops the time part and formats the date as the full month name, a two-digit day and a
    ''' four-digit year, separated by spaces. The month name follows the current culture.
    ''' </summary>
    Public Function RetDBDateFormat(ByVal dRetDate As Date) As String
        Dim cTmp As String = Format(dRetDate.Date, "MMMM dd yyyy")
        Return cTmp
    End Function

    ''' <summary>
    ''' Same date text with the last second of the day appended, so a comparison against it includes
    ''' the whole of that day.
    ''' </summary>
    Public Function RetDBDateFormatTime(ByVal dRetDate As Date) As String
        Dim cTmp As String = Format(dRetDate.Date, "MMMM dd yyyy")
        Return cTmp & " 11:59:59 PM"
    End Function

    ''' <summary>
    ''' Start-of-day counterpart to RetDBDateFormatTime, meant for the lower end of a date range.
    ''' </summary>
    Public Function RetDBFromDateFormatTime(ByVal dRetDate As Date) As String
        Dim cTmp As String = Format(dRetDate.Date, "MMMM dd yyyy")
        Return cTmp & " 00:00:00 AM"
    End Function

    ''' <summary>
    ''' Returns the configured label for the tax code passed in. The codes are matched exactly and
    ''' are case-sensitive, and an unknown code yields an empty string.
    ''' </summary>
    Public Function GetTaxText(ByVal cWhich As String, ByVal dFDate As Date) As String
        Dim cRet As String = ""
        TSysValueTable.First()
        If cWhich = "GST" Then
            cRet = DBFOpen.GetStrData(TSysValueTable, "FedGSTText").ToString.Trim
            ' For documents dated before the fixed cutover date in this line, the configured GST
            ' label is replaced by the plain text "GST".
            If dFDate.Date < CDate("July 1, 2010") Then
                cRet = "GST"
            End If
        End If
        If cWhich = "PST" Then
            cRet = DBFOpen.GetStrData(TSysValueTable, "ProvPSTText").ToString.Trim
        End If
        If cWhich = "OTHERTAX1" Then
            cRet = DBFOpen.GetStrData(TSysValueTable, "OtherTax1Text").ToString.Trim
        End If
        If cWhich = "OTHERTAX2" Then
            cRet = DBFOpen.GetStrData(TSysValueTable, "OtherTax2Text").ToString.Trim
        End If

        GetTaxText = cRet.ToString.Trim
        cRet = Nothing
    End Function

    ''' <summary>
    ''' Copies the stored company logo to Logo.Bmp in the user data path. Any error is ignored, and
    ''' the result is always True.
    ''' </summary>
    Public Function LoadSysLogoFile() As Boolean
        If File.Exists(ReturnUserDataPath.ToString & "Logo.Bmp") Then
        End If
        Try
            ' The logo is stored in the CompLogo field of the settings row, and GetToFile writes
            ' that field out to the file path.
            TSysValueTable.First()
            TSysValueTable.GetToFile("CompLogo", ReturnUserDataPath.ToString & "Logo.Bmp")
        Catch ex As Exception
        End Try
        Return True
    End Function

    ''' <summary>
    ''' "PROVINCE" is the only key it recognizes. Any other key returns a single space rather than
    ''' an empty string.
    ''' </summary>
    Public Function ReturnClientInfo(ByVal cW As String) As String
        Dim cRet As String = " "
        TSysValueTable.First()
        If cW = "PROVINCE" Then
            cRet = DBFOpen.GetStrData(TSysValueTable, "Province").ToString.Trim
        End If
        Return cRet
    End Function

    ''' <summary>
    ''' Trims, uppercases and right-pads to nLen with spaces, so "ab" with a length of 5 gives "AB
    ''' ". Blank input stays empty, and input longer than nLen is returned whole, without
    ''' truncation.
    ''' </summary>
    Public Function FillInSpace(ByVal cD As String, ByVal nLen As Integer) As String
        Dim cRet As String = "", nNoSpace As Integer

        cRet = cD.ToString.Trim.ToUpper
        If cRet.ToString.Length > 0 Then
            If cRet.ToString.Length < nLen Then
                nNoSpace = nLen - cRet.ToString.Length
                cRet = cRet.ToString & Space(nNoSpace)
            End If
        End If

        FillInSpace = cRet.ToString()
        cRet = Nothing
    End Function

    ''' <summary>
    ''' Like FillInSpace, but it keeps the case and also pads blank input, so "" with a width of 3
    ''' gives "   ". Longer text is not cut.
    ''' </summary>
    Public Function FillFieldSpace(ByVal cF As String, ByVal nSpace As Integer) As String
        Dim cRet As String = "", nNoSpace As Integer

        cRet = cF.ToString.Trim

        If cRet.ToString.Length < nSpace Then
            nNoSpace = nSpace - cRet.ToString.Length
            cRet = cRet.ToString & Space(nNoSpace)
        End If

        FillFieldSpace = cRet.ToString
        cRet = Nothing
    End Function

    ''' <summary>
    ''' Cuts a numeric string to at most two digits after the first dot, without rounding. For
    ''' "12.3456" the dot is at 3, so Mid(…, 1, 5) gives "12.34". "12.3" and text with no dot come
    ''' back unchanged apart from trimming.
    ''' </summary>
    Public Function CheckCents(ByVal cDoll As String) As String
        Dim nLoc As Long, cRtn As String, cRet As String
        cRtn = cDoll.ToString
        cRet = cRtn.ToString
        nLoc = Len(".")
        nLoc = InStr(cRtn.ToString, ".", CompareMethod.Text)
        If nLoc > 0 Then
            cRet = Mid(cRtn.ToString, 1, nLoc + 2)
        End If
        CheckCents = cRet.ToString.Trim
        nLoc = 0
        cRet = Nothing

    End Function

    ''' <summary>
    ''' The invoice number goes into the key expression unquoted, as a number. The result is False
    ''' both when the invoice is missing and when its Posted flag is False.
    ''' </summary>
    Public Function IsInvoicePosted(ByVal nInv As Long) As Boolean
        Dim lRetVal As Boolean = False
        If TInvoiceTable.Find("INVOICE:" & nInv, "INVOICE_INVOICE", False, False) Then
            If DBFOpen.GetBooleanData(TInvoiceTable, "Posted") Then
                lRetVal = True
            End If
        End If
        IsInvoicePosted = lRetVal
        lRetVal = False
    End Function

    ''' <summary>
    ''' Chooses the GST rate in effect on dFrom. With no GstDate set, the current GSTRate is used.
    ''' On or after GstDate, GSTRate is used as well. Before GstDate, OldGSTRate is used unless it
    ''' is 0, in which case it falls back to GSTRate. For example, with an old rate of 5 and a new
    ''' rate of 13, an earlier date gives 5 and a later one gives 13.
    ''' </summary>
    Public Function GetGSTPercent(ByVal dFrom As Date) As Double
        Dim nPer As Double = 0.0
        TSysValueTable.First()
        If TSysValueTable.Get("GstDate").IsNull Then
            nPer = DBFOpen.GetDoubleData(TSysValueTable, "GSTRate")
        Else
            ' Only the date parts are compared, so a document dated on the change day itself gets
            ' the new rate.
            If dFrom.Date >= CDate(TSysValueTable.Get("GstDate").Value) Then
                nPer = DBFOpen.GetDoubleData(TSysValueTable, "GSTRate")
            Else
                If DBFOpen.GetDoubleData(TSysValueTable, "OldGSTRate") = 0.0 Then
                    nPer = DBFOpen.GetDoubleData(TSysValueTable, "GSTRate")
                Else
                    nPer = DBFOpen.GetDoubleData(TSysValueTable, "OldGSTRate")
                End If
            End If
        End If
        GetGSTPercent = nPer
        nPer = 0.0
    End Function

    ''' <summary>
    ''' Same date-based choice as GetGSTPercent, using PstDate, PSTRate and OldPSTRate.
    ''' </summary>
    Public Function GetPSTPercent(ByVal dFrom As Date) As Double
        Dim nPer As Double = 0.0
        TSysValueTable.First()
        If TSysValueTable.Get("PstDate").IsNull Then
            nPer = DBFOpen.GetDoubleData(TSysValueTable, "PSTRate")
        Else
            If dFrom.Date >= CDate(TSysValueTable.Get("PstDate").Value) Then
                nPer = DBFOpen.GetDoubleData(TSysValueTable, "PSTRate")
            Else
                If DBFOpen.GetDoubleData(TSysValueTable, "OldPSTRate") = 0.0 Then
                    nPer = DBFOpen.GetDoubleData(TSysValueTable, "PSTRate")
                Else
                    nPer = DBFOpen.GetDoubleData(TSysValueTable, "OldPSTRate")
                End If
            End If
        End If
        GetPSTPercent = nPer
        nPer = 0.0
    End Function

    ''' <summary>
    ''' Same date-based choice as GetGSTPercent, using OtherTax1Date, OtherTax1 and OldOtherTax1.
    ''' </summary>
    Public Function GetOtherTax1Percent(ByVal dFrom As Date) As Double
        Dim nPer As Double = 0.0
        TSysValueTable.First()
        If TSysValueTable.Get("OtherTax1Date").IsNull Then
            nPer = DBFOpen.GetDoubleData(TSysValueTable, "OtherTax1")
        Else
            If dFrom.Date >= CDate(TSysValueTable.Get("OtherTax1Date").Value) Then
                nPer = DBFOpen.GetDoubleData(TSysValueTable, "OtherTax1")
            Else
                If DBFOpen.GetDoubleData(TSysValueTable, "OldOtherTax1") = 0.0 Then
                    nPer = DBFOpen.GetDoubleData(TSysValueTable, "OtherTax1")
                Else
                    nPer = DBFOpen.GetDoubleData(TSysValueTable, "OldOtherTax1")
                End If
            End If
        End If

        GetOtherTax1Percent = nPer
        nPer = 0.0
    End Function

    ''' <summary>
    ''' Returns the FsPer setting as stored. Unlike the tax rates, it has no effective date.
    ''' </summary>
    Public Function GetFuelSurCharge() As Double
        Dim nPer As Double = 0.0
        TSysValueTable.First()
        nPer = DBFOpen.GetDoubleData(TSysValueTable, "FsPer")
        Return nPer
    End Function

    ''' <summary>
    ''' A trimmed value of exactly 9 characters becomes "123-456-789". Any other length is returned
    ''' trimmed but otherwise unchanged. The characters are not checked for digits.
    ''' </summary>
    Public Function ReturnSinFormat(ByVal cSin As String) As String
        Dim cs As String, cR As String
        cs = cSin.ToString.Trim
        cR = cs.ToString
        If cs.ToString.Length = 9 Then
            cR = Mid(cs, 1, 3) & "-" & Mid(cs, 4, 3) & "-" & Mid(cs, 7, 3)
        Else
            cR = cs.ToString
        End If
        ReturnSinFormat = cR.ToString
        cR = Nothing
    End Function

    ''' <summary>
    ''' With 10 or more characters, only the first 10 are used, so "1234567890x5" becomes "(123)
    ''' 456-7890". Exactly 3 characters become "(123)", and exactly 7 become "(   ) 123-4567". All
    ''' other lengths come back trimmed.
    ''' </summary>
    Public Function ReturnPhoneFormat(ByVal cPhone As String) As String
        Dim cs As String, cR As String
        cs = cPhone.ToString.Trim
        cR = cs.ToString
        If cs.ToString.Length >= 10 Then
            cR = "(" & Mid(cs, 1, 3) & ") " & Mid(cs, 4, 3) & "-" & Mid(cs, 7, 4)
        Else
            If cs.ToString.Length = 3 Then
                cR = "(" & cs.ToString & ")"
            End If
            If cs.ToString.Length = 7 Then
                cR = "(   ) " & Mid(cs, 1, 3) & "-" & Mid(cs, 4, 4)
            End If
        End If
        ReturnPhoneFormat = cR.ToString
        cs = Nothing
        cR = Nothing
    End Function

    ''' <summary>
    ''' The key is matched case-insensitively. An empty Country falls back to "Canada", and PHONE
    ''' returns the first three characters of the stored phone. Unknown keys give an empty string.
    ''' </summary>
    Public Function RetClientDefault(ByVal cWhich As String) As String
        Dim cRet As String = ""
        TSysValueTable.First()
        Select Case cWhich.ToString.Trim.ToUpper
            Case "COUNTRY"
                cRet = DBFOpen.GetStrData(TSysValueTable, "Country")
                If cRet.ToString.Trim.Length = 0 Then
                    cRet = "Canada"
                End If
            Case "PROVINCE"
                cRet = DBFOpen.GetStrData(TSysValueTable, "Province")
            Case "PHONE"
                cRet = Mid(DBFOpen.GetStrData(TSysValueTable, "Phone"), 1, 3)
        End Select
        RetClientDefault = cRet.ToString.Trim
        cRet = Nothing
    End Function

    ''' <summary>
    ''' Copies the company name and three tax labels into shared variables. Those copies reflect the
    ''' settings as of the last call and do not change later when the table changes.
    ''' </summary>
    Public Sub LoadDefaults()
        iClientName = " "
        TSysValueTable.First()
        iClientName = DBFOpen.GetStrData(TSysValueTable, "Company").ToString.Trim
        iGstText = DBFOpen.GetStrData(TSysValueTable, "FedGsttext").ToString.Trim
        iPstText = DBFOpen.GetStrData(TSysValueTable, "ProvPstText").ToString.Trim
        iOtherTax1Text = DBFOpen.GetStrData(TSysValueTable, "OtherTax1Text").ToString.Trim
    End Sub

    ''' <summary>
    ''' Increments the DetId counter in the settings row and returns the new value, so a stored 0
    ''' yields 1. The row is locked around the read, increment and write so the update happens as
    ''' one step on the shared row.
    ''' </summary>
    Public Function ReturnNextInvDetId() As Long
        Dim nRet As Long = 0
        TSysValueTable.First()
        DBFOpen.LockRecord(TSysValueTable, "System Defaults Record")
        nRet = DBFOpen.GetInt64Data(TSysValueTable, "DetId") + 1
        TSysValueTable.PutInt64("DetId", nRet)
        TSysValueTable.Post()
        TSysValueTable.Unlock(TSysValueTable.CurrentRow.RowId)
        ReturnNextInvDetId = nRet
        nRet = 0
    End Function
    ''' <summary>
    ''' Same locked read-increment-write pattern as ReturnNextInvDetId, applied to the TransNo
    ''' counter.
    ''' </summary>
    Public Function ReturnNextTransNo() As Long
        Dim nRet As Long = 0
        TSysValueTable.First()
        DBFOpen.LockRecord(TSysValueTable, "System Defaults Record")
        nRet = DBFOpen.GetInt64Data(TSysValueTable, "TransNo") + 1
        TSysValueTable.PutInt64("TransNo", nRet)
        TSysValueTable.Post()
        TSysValueTable.Unlock(TSysValueTable.CurrentRow.RowId)
        ReturnNextTransNo = nRet
        nRet = 0
    End Function

    ''' <summary>
    ''' Same locked increment pattern, applied to the Invoice counter that supplies invoice numbers.
    ''' </summary>
    Public Function ReturnNextInvNo() As Long
        Dim nRet As Long = 0
        TSysValueTable.First()
        DBFOpen.LockRecord(TSysValueTable, "System Defaults Record")
        nRet = DBFOpen.GetInt64Data(TSysValueTable, "Invoice") + 1
        TSysValueTable.PutInt64("Invoice", nRet)
        TSysValueTable.Post()
        TSysValueTable.Unlock(TSysValueTable.CurrentRow.RowId)
        ReturnNextInvNo = nRet
        nRet = 0
    End Function

    ''' <summary>
    ''' Same locked increment pattern, applied to the PayId counter.
    ''' </summary>
    Public Function ReturnPayableId() As Long
        Dim nRet As Long = 0
        TSysValueTable.First()
        DBFOpen.LockRecord(TSysValueTable, "System Defaults Record")
        nRet = DBFOpen.GetInt64Data(TSysValueTable, "PayId") + 1
        TSysValueTable.PutInt64("PayId", nRet)
        TSysValueTable.Post()
        TSysValueTable.Unlock(TSysValueTable.CurrentRow.RowId)
        ReturnPayableId = nRet
        nRet = 0
    End Function

    ''' <summary>
    ''' Same locked increment pattern, applied to the PayTrans counter.
    ''' </summary>
    Public Function ReturnPayTransId() As Long
        Dim nRet As Long = 0
        TSysValueTable.First()
        DBFOpen.LockRecord(TSysValueTable, "System Defaults Record")
        nRet = DBFOpen.GetInt64Data(TSysValueTable, "PayTrans") + 1
        TSysValueTable.PutInt64("PayTrans", nRet)
        TSysValueTable.Post()
        TSysValueTable.Unlock(TSysValueTable.CurrentRow.RowId)
        ReturnPayTransId = nRet
        nRet = 0
    End Function

    ''' <summary>
    ''' Looks up a vendor by its id, uppercased and padded to 20 characters. It returns the Name
    ''' field untrimmed. A blank id or an unknown vendor gives 50 spaces instead of an empty string,
    ''' so fixed-width callers still get a field of full width.
    ''' </summary>
    Public Function GetVendorName(ByVal cId As String) As String
        Dim cRet As String = Space(50), cId1 As String
        GetVendorName = Space(50)
        cId1 = cId.ToString
        cId1 = cId1.ToString.Trim.ToUpper
        If cId1.ToString.Length > 0 Then
            If cId1.ToString.Length < 20 Then
                cId1 = FillInSpace(cId1.ToString, 20)
            End If
            If TVendorTable.Find("VENDOR:" & PrepareStr(cId1.ToString), "VENDOR_VENDOR", False, False) Then
                cRet = DBFOpen.GetStrData(TVendorTable, "Name")
            End If
        End If
        GetVendorName = cRet.ToString
        cRet = Nothing
        cId1 = Nothing
    End Function

    ''' <summary>
    ''' Same lookup pattern as GetVendorName, run against the customer table. It returns the Company
    ''' field, or 50 spaces when the id is blank or not found.
    ''' </summary>
    Public Function GetCustomerName(ByVal cId As String) As String
        Dim cRet As String = Space(50), cId1 As String
        GetCustomerName = Space(50)
        cId1 = cId.ToString
        cId1 = cId1.ToString.Trim.ToUpper
        If cId1.ToString.Length > 0 Then
            If cId1.ToString.Length < 20 Then
                cId1 = FillInSpace(cId1.ToString, 20)
            End If
            If TCustomerTable.Find("CUST_ID:" & PrepareStr(cId1.ToString), "CUSTOMER_CUSTID", False, False) Then
                cRet = DBFOpen.GetStrData(TCustomerTable, "Company").ToString
            End If
        End If
        cId1 = Nothing
        GetCustomerName = cRet.ToString
        cRet = Nothing
    End Function

    ''' <summary>
    ''' Returns "LastName, FirstName" with both parts trimmed. A blank or unknown employee code
    ''' gives 50 spaces.
    ''' </summary>
    Public Function GetEmployeeName(ByVal cId As String) As String
        Dim cRet As String = Space(50), cId1 As String
        GetEmployeeName = Space(50)
        cId1 = cId.ToString
        cId1 = cId1.ToString.Trim.ToUpper
        If cId1.ToString.Length > 0 Then
            If cId1.ToString.Length < 20 Then
                cId1 = FillInSpace(cId1.ToString, 20)
            End If
            If TEmployeeTable.Find("EMPCODE:" & PrepareStr(cId1.ToString), "EMPLOYEE_EMPCODE", False, False) Then
                cRet = DBFOpen.GetStrData(TEmployeeTable, "LastName").ToString.Trim & ", " & DBFOpen.GetStrData(TEmployeeTable, "FirstName").ToString.Trim
            End If
        End If
        cId1 = Nothing
        GetEmployeeName = cRet.ToString
        cRet = Nothing

    End Function

    ''' <summary>
    ''' Wraps a value in single quotes for use in a Find key expression and doubles any embedded
    ''' quote, so O'Neil becomes 'O''Neil'. Blank or whitespace-only input becomes a quoted single
    ''' space. Non-blank input is not trimmed.
    ''' </summary>
    Public Function PrepareStr(ByVal strValue As String) As String
        Dim cRet As String = ""
        If strValue.Trim = "" Then
            cRet = "' '"
        Else
            If InStr(1, strValue, "'", CompareMethod.Text) > 0 Then
                cRet = Replace(strValue.ToString, "'", "''")
                cRet = "'" & cRet.ToString & "'"
            Else
                cRet = "'" & strValue.ToString & "'"
            End If
        End If
        PrepareStr = cRet.ToString
        cRet = Nothing
    End Function

    ''' <summary>
    ''' Full rights are marked by "W" in the first position of iUserRight. An empty rights string
    ''' yields False.
    ''' </summary>
    Public Function SuperRight() As Boolean
        Dim lRetVal As Boolean = False
        If Mid(iUserRight, 1, 1) = "W" Then
            lRetVal = True
        End If
        Return lRetVal
    End Function

    ''' <summary>
    ''' iUserRight holds one flag per screen at position nScreen, where "W" means write and "V"
    ''' means view, and a "W" at position 1 grants everything. A "W" request needs "W", a "V"
    ''' request accepts "V" or "W", and "VW" or "WV" accepts either. Failures show a message box. If
    ''' no branch assigns a result, the Boolean default False is returned, as it is for an
    ''' out-of-range nScreen, where Mid returns "". For example, with rights "NVW" and screen 2, a
    ''' "V" request passes, while a "W" request shows the view-only message and returns False.
    ''' </summary>
    Public Function ScrAccess(ByVal nScreen As Long, ByVal cWType As String) As Boolean
        If nScreen > 0 Then
            If Len(cWType) = 1 Then
                If cWType = "W" Then
                    If Mid(iUserRight, 1, 1) = "W" Then
                        ScrAccess = True
                        Exit Function
                    ElseIf Mid(iUserRight, nScreen, 1) = "W" Then
                        ScrAccess = True
                        Exit Function
                    Else
                        If Mid(iUserRight, nScreen, 1) = "V" Then
                            MsgBox("View / Read Access Only", MsgBoxStyle.OkOnly, "VSI - Very Simple Invoicing System")
                        Else
                            MsgBox("Access Denied", MsgBoxStyle.OkOnly, "VSI - Very Simple Invoicing System")
                        End If
                        ScrAccess = False
                    End If
                End If
                If cWType = "V" Then
                    If Mid(iUserRight, 1, 1) = "W" Then
                        ScrAccess = True
                    ElseIf Mid(iUserRight, nScreen, 1) = "V" Or Mid(iUserRight, nScreen, 1) = "W" Then
                        ScrAccess = True
                    Else
                        ScrAccess = False
                        MsgBox("Access Denied", MsgBoxStyle.OkOnly, "VSI - Very Simple Invoicing System")
                    End If
                End If
            ElseIf cWType = "VW" Or cWType = "WV" Then
                If Mid(iUserRight, 1, 1) = "W" Then
                    ScrAccess = True
                ElseIf Mid(iUserRight, nScreen, 1) = "W" Then
                    ScrAccess = True
                ElseIf Mid(iUserRight, nScreen, 1) = "W" Then
                    ScrAccess = True
                ElseIf Mid(iUserRight, nScreen, 1) = "V" Then
                    ScrAccess = True
                Else
                    ScrAccess = False
                    MsgBox("Access Denied", MsgBoxStyle.OkOnly, "VSI - Very Simple Invoicing System")
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Applies the same rules as ScrAccess without showing any message box, so it can test rights
    ''' silently, for example to enable or disable controls.
    ''' </summary>
    Public Function ChkAccess(ByVal nScreen As Long, ByVal cWType As String) As Boolean
        If nScreen > 0 Then
            If Len(cWType) = 1 Then
                If cWType = "W" Then
                    If Mid(iUserRight, 1, 1) = "W" Then
                        ChkAccess = True : Exit Function
                    ElseIf Mid(iUserRight, nScreen, 1) = "W" Then
                        ChkAccess = True : Exit Function
                    End If
                End If
                If cWType = "V" Then
                    If Mid(iUserRight, 1, 1) = "W" Then
                        ChkAccess = True
                    ElseIf Mid(iUserRight, nScreen, 1) = "V" Or Mid(iUserRight, nScreen, 1) = "W" Then
                        ChkAccess = True
                    End If
                End If
            ElseIf cWType = "VW" Or cWType = "WV" Then
                If Mid(iUserRight, 1, 1) = "W" Then
                    ChkAccess = True
                ElseIf Mid(iUserRight, nScreen, 1) = "W" Then
                    ChkAccess = True
                ElseIf Mid(iUserRight, nScreen, 1) = "W" Then
                    ChkAccess = True
                ElseIf Mid(iUserRight, nScreen, 1) = "V" Then
                    ChkAccess = True
                End If
            End If
        End If
    End Function

    ''' <summary>
    ''' Validates a 9-character number with the Luhn mod-10 check. The even positions are doubled,
    ''' their digits are added to the odd positions, and the 9th character must equal the distance
    ''' from that sum up to the next multiple of ten. Other lengths return False without a message.
    ''' </summary>
    Public Function SinCheck(ByVal cSin As String) As Boolean
        Dim cdigit(9) As String
        Dim cMulti(4) As String
        Dim nc1 As Long, ncc As Long, ncR As Long
        Dim cMul As String, cc2 As String
        Dim lRetVal As Boolean = False

        SinCheck = lRetVal

        cSin = cSin.ToString.Trim
        If cSin.ToString.Length > 0 Then
            If cSin.ToString.Length = 9 Then
                cdigit(1) = Mid(cSin.ToString, 1, 1)
                cdigit(2) = Mid(cSin.ToString, 2, 1)
                cdigit(3) = Mid(cSin.ToString, 3, 1)
                cdigit(4) = Mid(cSin.ToString, 4, 1)
                cdigit(5) = Mid(cSin.ToString, 5, 1)
                cdigit(6) = Mid(cSin.ToString, 6, 1)
                cdigit(7) = Mid(cSin.ToString, 7, 1)
                cdigit(8) = Mid(cSin.ToString, 8, 1)
                cdigit(9) = Mid(cSin.ToString, 9, 1)

                cMulti(1) = Str(Val(cdigit(2) * 2))
                cMulti(2) = Str(Val(cdigit(4) * 2))
                cMulti(3) = Str(Val(cdigit(6) * 2))
                cMulti(4) = Str(Val(cdigit(8) * 2))

                ' The doubled values are joined into one string so that the loop adds single
                ' digits, and a 16 therefore counts as 1+6. For "046454286", the products are 8,
                ' 8, 8 and 16, so "88816" gives 31. Adding the odd positions 0+6+5+2 = 13 gives
                ' 44.
                cMul = cMulti(1).ToString.Trim & cMulti(2).ToString.Trim & cMulti(3).ToString.Trim & cMulti(4).ToString.Trim

                ncc = 0
                For ncR = 1 To cMul.ToString.Length
                    ncc = ncc + Val(Mid(cMul, ncR, 1))
                Next

                nc1 = 0
                nc1 = Val(cdigit(1)) + Val(cdigit(3)) + Val(cdigit(5)) + Val(cdigit(7))
                ncc = ncc + nc1

                nc1 = 0
                nc1 = ncc
                cc2 = Str(ncc).ToString.Trim
                ncR = 0
                ' Counts up from the sum to the next multiple of ten, so 44 reaches 50 and the
                ' difference is 6, which matches the last digit. Eleven passes are enough because
                ' the gap is at most 9, and a sum already ending in 0 gives 0.
                For ncR = 1 To 11
                    If Right(cc2, 1) = "0" Then
                        Exit For
                    Else
                        nc1 = nc1 + 1
                        cc2 = Str(nc1).ToString.Trim
                    End If
                Next
                ncR = 0
                ncR = nc1 - ncc
                If CInt(ncR) = Val(CInt(Val(cdigit(9)))) Then
                    lRetVal = True
                Else
                    MsgBox("Invalid S.I.N # Entered.", MsgBoxStyle.Critical, "S.I.N Check")
                    lRetVal = False
                End If
            End If
        End If
        SinCheck = lRetVal
        lRetVal = False
        cdigit = Nothing
        cMulti = Nothing
        ncc = Nothing
        nc1 = Nothing
        ncR = Nothing
        cMul = Nothing
        cc2 = Nothing
    End Function

    ''' <summary>
    ''' Joins the parts with two spaces, so ("City", "PR", "A1A 1A1") gives "City  PR  A1A 1A1".
    ''' Empty parts are skipped. Without a city, province and postal code are joined with three
    ''' spaces, and the result is trimmed.
    ''' </summary>
    Public Function CityProv(ByVal cCity As String, ByVal cProv As String, ByVal cPost As String) As String
        Dim cR As String
        If cCity.ToString.Trim.Length > 0 Then
            cR = cCity.ToString.Trim
            If cProv.ToString.Trim.Length > 0 Then
                cR = cR.ToString & "  " & cProv.ToString.Trim
            End If
            If cPost.ToString.Trim.Length > 0 Then
                cR = cR.ToString.Trim & "  " & cPost.ToString.Trim
            End If
        Else
            cR = cProv.ToString.Trim & "   " & cPost.ToString
        End If
        CityProv = cR.ToString.Trim
        cR = Nothing
    End Function

    ''' <summary>
    ''' Stores the text of &lt;user data path&gt;&lt;name&gt;.TXT as the current user's layout for
    ''' the grid. The key is the user id plus the uppercased name padded to 20. An existing row is
    ''' locked and overwritten, and a missing one is inserted. The file is opened whenever a row is
    ''' ready, so it must exist by then. If the lock fails, nothing is saved, but True is still
    ''' returned.
    ''' </summary>
    Public Function SaveGridLayOut(ByVal cName As String) As Boolean
        Dim cRet As String, lValid As Boolean = False
        cRet = cName.ToString.Trim.ToUpper
        If cRet.ToString.Length < 20 Then
            cRet = FillInSpace(cRet.ToString, 20)
        End If
        If TGrLayOutTable.Find("USERID:" & PrepareStr(iUserId.ToString) & ";GRIDNAME:" & PrepareStr(cRet.ToString), "GRLAYOUT_USERGR", False, False) Then
            If DBFOpen.LockRecord(TGrLayOutTable, "Grid Layout Record") Then
                lValid = True
            End If
        Else
            TGrLayOutTable.Insert()
            TGrLayOutTable.PutString("UserId", iUserId.ToString)
            TGrLayOutTable.PutString("GridName", cRet.ToString)
            lValid = True
        End If
        If lValid Then
            Dim strR As New StreamReader(ReturnUserDataPath.ToString & cName.ToString.Trim & ".TXT", True)
            TGrLayOutTable.PutString("GridLayout", strR.ReadToEnd)
            TGrLayOutTable.Post()
            TGrLayOutTable.Unlock(TGrLayOutTable.CurrentRow.RowId)
            strR.Close()
            strR.Dispose()
            strR = Nothing
        End If
        cRet = Nothing
        lValid = False
        Return True

    End Function

    ''' <summary>
    ''' Reverses SaveGridLayOut. It builds the same user and grid key, writes the stored layout out
    ''' to &lt;user data path&gt;&lt;name&gt;.TXT, and returns True. Layouts of 10 or fewer
    ''' non-blank characters count as absent, in which case the file is left untouched and False is
    ''' returned.
    ''' </summary>
    Public Function ExistGridLayout(ByVal cName As String) As Boolean
        Dim lRetVal As Boolean = False, cRet As String
        cRet = cName.ToString.Trim.ToUpper
        If cRet.ToString.Length < 20 Then
            cRet = FillInSpace(cRet.ToString, 20)
        End If
        If TGrLayOutTable.Find("USERID:" & PrepareStr(iUserId.ToString) & ";GRIDNAME:" & PrepareStr(cRet.ToString), "GRLAYOUT_USERGR", False, False) Then
            Dim strR As New StringBuilder
            strR.Append(CType(TGrLayOutTable.CurrentRow("GridLayout"), IVistaDBValue).Value.ToString)
            If strR.ToString.Trim.Length > 10 Then
                File.WriteAllText(ReturnUserDataPath.ToString & cName.ToString.Trim & ".TXT", strR.ToString)
                lRetVal = True
            End If
        End If
        ExistGridLayout = lRetVal
        lRetVal = False
        cRet = Nothing
    End Function


    ''' <summary>
    ''' Compares the trimmed, uppercased code with the first column of the built-in table. Rows 1,
    ''' 2, 3 and 5 are accepted outright. For the other rows, column 2 must be "ALL" or one of
    ''' columns 2 to 5 must appear, case-sensitively, within the uppercased company name. It returns
    ''' False when nothing matches.
    ''' </summary>
    Public Function GetLicenseNumber(ByVal cNum As String) As Boolean
        Dim lRetVal As Boolean = False
        Dim cLic(50, 5) As String
        Dim nC As Long
        ' The array is 0-based with an upper bound of 50, so row and column 0 are unused. Filling
        ' the rest with a single space means the Trim checks below treat unset columns as empty.
        For nC = 1 To 50
            cLic(nC, 1) = " "
            cLic(nC, 2) = " "
            cLic(nC, 3) = " "
            cLic(nC, 4) = " "
            cLic(nC, 5) = " "
        Next
        cLic(1, 1) = "D432FG65HG761262"
        cLic(2, 1) = "E432AG65CG761263"
        cLic(3, 1) = "F432BG65BG761264"
        cLic(4, 1) = "G432CG65HA761265"
        cLic(4, 2) = "KQ"
        cLic(4, 3) = "WHEELWORKS"
        cLic(4, 4) = "672892BC"
        cLic(5, 1) = "N432FK65HJ761271"
        cLic(6, 1) = "I432EG65HE761267"
        cLic(6, 2) = "NORTHRIDGE"
        cLic(6, 3) = "SAMPLE OWNER"
        cLic(6, 4) = "OWNER"
        cLic(6, 5) = "NURSERY"
        cLic(7, 1) = "J432GG65FG761268"
        cLic(8, 1) = "K432HG65HG761269"
        cLic(9, 1) = "L432IG65HH761260"
        cLic(10, 1) = "M432FJ65HI761272"
        cLic(11, 1) = "H432DG65DG761266"
        cLic(12, 1) = "O432FL65HK761272"
        cLic(13, 1) = "P432FM65HL761282"
        cLic(14, 1) = "Q432FN65HM761292"
        cLic(15, 1) = "R432FO65HN761295"
        cLic(16, 1) = "S432FP65HO761202"
        cLic(17, 1) = "T432QG65HZ761212"
        cLic(18, 1) = "U432FR65HY761232"
        cLic(19, 1) = "V432SG65HW761242"
        cLic(20, 1) = "W432FT65HK761252"
        cLic(21, 1) = "W433FT65HK761252"
        cLic(22, 1) = "W434FT65HK761252"
        cLic(23, 1) = "W435FT65HK761252"
        cLic(24, 1) = "W436FT65HK761252"
        cLic(25, 1) = "W437FT65HK761252"
        cLic(26, 1) = "W438FT65HK761252"
        cLic(27, 1) = "W439FT65HK761252"
        cLic(28, 1) = "W440FT65HK761252"
        cLic(29, 1) = "W441FT65HK761252"
        cLic(30, 1) = "W442FT65HK761252"
        cLic(31, 1) = "W443FT65HK761252"
        cLic(32, 1) = "W444FT65HK761252"
        cLic(33, 1) = "W445FT65HK761252"
        cLic(34, 1) = "W446FT65HK761252"
        cLic(35, 1) = "W447FT65HK761252"
        cLic(36, 1) = "W448FT65HK761252"
        cLic(37, 1) = "W449FT65HK761252"
        cLic(38, 1) = "W450FT65HK761252"
        cLic(39, 1) = "W451FT65HK761252"
        cLic(40, 1) = "W452FT65HK761252"
        cLic(41, 1) = "W453FT65HK761252"
        cLic(42, 1) = "W454FT65HK761252"
        cLic(43, 1) = "W455FT65HK761252"
        cLic(44, 1) = "W456FT65HK761252"
        cLic(45, 1) = "W457FT65HK761252"
        cLic(46, 1) = "W458FT65HK761252"
        cLic(47, 1) = "W459FT65HK761252"
        cLic(48, 1) = "W460FT65HK761252"
        cLic(49, 1) = "W461FT65HK761252"
        cLic(50, 1) = "W462FT65HK761252"
        TSysValueTable.First()
        ' The company name is uppercased here because the InStr tests below use a binary,
        ' case-sensitive comparison against uppercase fragments.
        Dim cCompanyName As String = DBFOpen.GetStrData(TSysValueTable, "Company").ToString.Trim.ToUpper
        For nC = 1 To 50
            If cLic(nC, 1).ToString.Trim = cNum.ToString.ToString.Trim.ToUpper Then
                If nC = 1 Or nC = 2 Or nC = 3 Or nC = 5 Then
                    lRetVal = True
                    Exit For
                Else
                    If cLic(nC, 2) = "ALL" Then
                        lRetVal = True
                        Exit For
                    ElseIf InStr(cCompanyName.ToString, cLic(nC, 2).ToString, CompareMethod.Binary) > 0 Then
                        lRetVal = True
                        Exit For
                    ElseIf cLic(nC, 3).ToString.Trim.Length > 0 AndAlso InStr(cCompanyName.ToString, cLic(nC, 3).ToString, CompareMethod.Binary) > 0 Then
                        lRetVal = True
                        Exit For
                    ElseIf cLic(nC, 4).ToString.Trim.Length > 0 AndAlso InStr(cCompanyName.ToString, cLic(nC, 4).ToString, CompareMethod.Binary) > 0 Then
                        lRetVal = True
                        Exit For
                    ElseIf cLic(nC, 5).ToString.Trim.Length > 0 AndAlso InStr(cCompanyName.ToString, cLic(nC, 5).ToString, CompareMethod.Binary) > 0 Then
                        lRetVal = True
                        Exit For
                    End If
                End If
            End If
        Next
        cLic = Nothing
        nC = 0

        Return lRetVal
    End Function

End Module
