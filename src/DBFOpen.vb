' Provides the shared data access for a VistaDB database through its direct table interface. It
' reads typed field values, substituting defaults for nulls; locks rows; builds connection
' strings; and opens and closes the fixed set of tables held in SysVar. OpenAllDbf must run first:
' it opens the database into SysVar.VDatabase, which OpenOneFile depends on, and stores each table
' in its SysVar field. CloseAllFiles releases those same tables, then the database, then the
' connection pools. The getters read whatever row the passed table is positioned on, so callers
' move it there first.
Imports VistaDB.DDA
Imports VistaDB
Module DBFOpen
    ''' <summary>
    ''' Returns a single space for a null field, not an empty string. A VistaDBException shows a
    ''' message box and still returns the space. The Value is converted implicitly to String.
    ''' </summary>
    Public Function GetStrData(ByVal tTable As IVistaDBTable, _
         ByVal cFieldName As String) As String
        Dim cReturnStr As String
        cReturnStr = " "
        Try
            If tTable.Get(cFieldName.ToString).IsNull Then
                cReturnStr = " "
            Else
                cReturnStr = tTable.Get(cFieldName.ToString).Value
            End If
        Catch ex As VistaDB.Diagnostic.VistaDBException
            MsgBox(ex.Message & " Error in reading data", MsgBoxStyle.Critical, "Read failed")
        End Try
        Return cReturnStr.ToString
    End Function

    ''' <summary>
    ''' Returns 0 for a null field. There is no Try block, so conversion or lookup errors reach the
    ''' caller, unlike GetStrData.
    ''' </summary>
    Public Function GetDoubleData(ByVal tTable As IVistaDBTable, _
               ByVal cFieldName As String) As Double
        Dim cReturnStr As Double
        If tTable.Get(cFieldName.ToString).IsNull Then
            cReturnStr = 0
        Else
            cReturnStr = CDbl(tTable.Get(cFieldName.ToString).Value)
        End If

        Return cReturnStr
    End Function

    ''' <summary>
    ''' Returns 0 for null. CLng rounds fractional values to the nearest even integer, so 2.5 gives
    ''' 2 and 3.5 gives 4.
    ''' </summary>
    Public Function GetInt64Data(ByVal tTable As IVistaDBTable, _
               ByVal cFieldName As String) As Int64
        Dim cReturnStr As Int64
        If tTable.Get(cFieldName.ToString).IsNull Then
            cReturnStr = 0
        Else
            cReturnStr = CLng(tTable.Get(cFieldName.ToString).Value)
        End If

        Return cReturnStr
    End Function

    ''' <summary>
    ''' Returns 0 for null. CInt rounds half to even as CLng does and throws OverflowException for
    ''' values outside the Int32 range.
    ''' </summary>
    Public Function GetInt32Data(ByVal tTable As IVistaDBTable, _
               ByVal cFieldName As String) As Int32
        Dim cReturnStr As Int32
        If tTable.Get(cFieldName.ToString).IsNull Then
            cReturnStr = 0
        Else
            cReturnStr = CInt(tTable.Get(cFieldName.ToString).Value)
        End If

        Return cReturnStr
    End Function

    ''' <summary>
    ''' Returns False for null. A null therefore reads the same as a stored False.
    ''' </summary>
    Public Function GetBooleanData(ByVal tTable As IVistaDBTable, _
               ByVal cFieldName As String) As Boolean
        Dim cReturnStr As Boolean
        If tTable.Get(cFieldName.ToString).IsNull Then
            cReturnStr = False
        Else
            cReturnStr = CBool(tTable.Get(cFieldName.ToString).Value)
        End If

        Return cReturnStr
    End Function

    ''' <summary>
    ''' A null field returns today's date at midnight, so callers cannot tell a missing date from
    ''' today's.
    ''' </summary>
    Public Function GetData(ByVal tTable As IVistaDBTable, _
               ByVal cFieldName As String) As Date
        Dim cReturnDate As Date
        If tTable.Get(cFieldName.ToString).IsNull Then
            cReturnDate = Now.Date
        Else
            cReturnDate = CDate(tTable.Get(cFieldName.ToString).Value)
        End If

        Return cReturnDate
    End Function

    ''' <summary>
    ''' Returns True when the table's current row was locked and False on any VistaDB error, so the
    ''' caller must position the table on the row first.
    ''' </summary>
    Public Function LockRecord(ByVal tTable As IVistaDBTable, _
            ByVal cMsg As String) As Boolean
        Dim ReturnValue As Boolean = True

        Try
            tTable.Lock(tTable.CurrentRow.RowId)
        Catch ex As VistaDB.Diagnostic.VistaDBException
            ' Any VistaDB error sets the result to False. Only error 164 shows a message.
            ReturnValue = False
            If ex.ErrorId = 164 Then
                MsgBox(ex.Message & " Lock failed", MsgBoxStyle.Critical, "Record lock failed")
            End If
        End Try

        Return ReturnValue
    End Function

    ''' <summary>
    ''' Locks the row that each key finds in turn. When one is held by another user, the rows
    ''' already locked are released, a message says that nothing was posted, and False is returned.
    ''' </summary>
    Public Function LockRows(ByVal tTable As IVistaDBTable, ByVal cIndex As String, _
            ByVal cKeys As List(Of String), ByVal cMsg As String) As Boolean
        ' Holds the RowIds locked so far, in order, so that a failure partway through can release
        ' every earlier lock.
        Dim nLocked As New List(Of Long)
        For Each cKey As String In cKeys
            ' A key that finds no row is skipped silently and does not make the result False.
            If tTable.Find(cKey, cIndex, False, False) Then
                If LockRecord(tTable, cMsg) = False Then
                    For Each nRowId As Long In nLocked
                        tTable.Unlock(nRowId)
                    Next
                    MsgBox(cMsg & " locked by Another User. Payment NOT posted - try again once the lock is released!", MsgBoxStyle.Critical, "Record lock failed")
                    Return False
                End If
                ' The RowId is recorded only after the lock succeeds, so the row whose lock failed
                ' is never unlocked by the loop above.
                nLocked.Add(tTable.CurrentRow.RowId)
            End If
        Next
        ' On success every lock stays held and the caller is responsible for unlocking. An empty
        ' key list returns True with nothing locked.
        Return True
    End Function

    ''' <summary>
    ''' Maps a mode letter, in any case, to an open mode: "r" or "R" gives nonexclusive read-only
    ''' with pooling of 1 to 100 connections, "W" gives nonexclusive read-write, and "E" gives
    ''' exclusive read-write. Any other letter leaves OpenMode at the builder's default and adds no
    ''' pooling.
    ''' </summary>
    Public Function ConStr(ByVal cRead As String) As String
        Dim SqlStr As New VistaDB.Provider.VistaDBConnectionStringBuilder
        ' Path and name are trimmed and joined directly, so iDataFilePath must already end with a
        ' path separator.
        SqlStr.DataSource = SysVar.iDataFilePath.ToString.Trim & SysVar.iDataFileName.ToString.Trim
        If cRead.ToString.ToUpper = "R" Then
            SqlStr.OpenMode = VistaDBDatabaseOpenMode.NonexclusiveReadOnly
        End If
        If cRead.ToString.ToUpper = "W" Then
            SqlStr.OpenMode = VistaDBDatabaseOpenMode.NonexclusiveReadWrite
        End If
        If cRead.ToString.ToUpper = "E" Then
            SqlStr.OpenMode = VistaDBDatabaseOpenMode.ExclusiveReadWrite
        End If

        If cRead.ToString.ToUpper = "R" Then
            SqlStr.Pooling = True
            SqlStr.MinPoolSize = 1
            SqlStr.MaxPoolSize = 100
        End If
        Return SqlStr.ConnectionString
    End Function

    ''' <summary>
    ''' Needs SysVar.VDatabase, which OpenAllDbf sets, so it cannot open a table before that call.
    ''' </summary>
    Public Function OpenOneFile(ByVal cFile As String) As IVistaDBTable
        Dim tTable As IVistaDBTable
        tTable = SysVar.VDatabase.OpenTable(cFile.ToString, False, False)
        Return tTable
    End Function

    ''' <summary>
    ''' Tables are closed before the database that owns them. ClearAllPools then drops pooled
    ''' provider connections, such as those from ConStr "R" strings. The function has no Return, so
    ''' its result is always False.
    ''' </summary>
    Public Function CloseAllFiles() As Boolean
        SysVar.TAPTypeTable.Close()
        SysVar.TCustomerTable.Close()
        SysVar.TReceiptsTable.Close()
        SysVar.TInvDetTable.Close()
        SysVar.TInvoiceTable.Close()
        SysVar.TInvNoteTable.Close()
        SysVar.TSysValueTable.Close()
        SysVar.TOffSetTable.Close()
        SysVar.TPayTypeTable.Close()
        SysVar.TTransTable.Close()
        SysVar.TPassWdTable.Close()
        SysVar.TEmployeeTable.Close()
        SysVar.TVendorTable.Close()
        SysVar.TPayableTable.Close()
        SysVar.TPayCashTable.Close()
        SysVar.TPayDetTable.Close()
        SysVar.TGrLayOutTable.Close()
        SysVar.TInvTypeTable.Close()

        SysVar.VDatabase.Close()
        VistaDB.Provider.VistaDBConnection.ClearAllPools()
    End Function

    Public Function OpenAllDbf() As Boolean
        Dim ReturnValue As Boolean = True
        ' Holds 19 elements, indexes 0 to 18. Index 0 is left unused so the loop can run from 1 to
        ' 18.
        Dim DbfFileName(18) As String
        Dim i As Integer
        Try
            ' Unlike ConStr, the path and name are not trimmed here.
            SysVar.VDatabase = VistaDBEngine.Connections.OpenDDA(). _
                           OpenDatabase(SysVar.iDataFilePath.ToString & _
                            SysVar.iDataFileName.ToString, _
                            VistaDBDatabaseOpenMode.NonexclusiveReadWrite, Nothing)
        Catch ex As VistaDB.Diagnostic.VistaDBException
            ReturnValue = False
            MsgBox("CANNOT Open Database. Database locked by Another User.", MsgBoxStyle.Critical, "System Data File Access")
        End Try
        ' If the database could not be opened, the function returns False before any table is
        ' opened.
        If ReturnValue = False Then
            OpenAllDbf = ReturnValue
            Exit Function
        End If

        ReturnValue = True
        'Open All Files
        DbfFileName(1) = "APTYPE"
        DbfFileName(2) = "CUSTOMER"
        DbfFileName(3) = "EMPLOYEE"
        DbfFileName(4) = "GRLAYOUT" 'gr_layout
        DbfFileName(5) = "INVDET"
        DbfFileName(6) = "INVNOTE"
        DbfFileName(7) = "OFFSET"
        DbfFileName(8) = "PASSWD"
        DbfFileName(9) = "PAYTYPE"
        DbfFileName(10) = "SYSVALUE"
        DbfFileName(11) = "TRANS"
        DbfFileName(12) = "INVOICE"
        DbfFileName(13) = "INVTYPE"
        DbfFileName(14) = "RECEIPTS"
        DbfFileName(15) = "VENDOR"
        DbfFileName(16) = "PAYABLE"
        DbfFileName(17) = "PAYDET"
        DbfFileName(18) = "PAYCASH"

        ' The array order sets the order in which tables open, and the Select routes each name to
        ' its SysVar field. OpenOneFile has no Try around it, so a table that fails to open throws
        ' to the caller instead of returning False.
        For i = 1 To 18
            Select Case DbfFileName(i).ToString
                Case "RECEIPTS"
                    SysVar.TReceiptsTable = OpenOneFile("RECEIPTS")
                Case "INVDET"
                    SysVar.TInvDetTable = OpenOneFile("INVDET")
                Case "CUSTOMER"
                    SysVar.TCustomerTable = OpenOneFile("CUSTOMER")
                Case "PASSWD"
                    SysVar.TPassWdTable = OpenOneFile("PASSWD")

                Case "INVOICE"
                    SysVar.TInvoiceTable = OpenOneFile("INVOICE")
                Case "INVNOTE"
                    SysVar.TInvNoteTable = OpenOneFile("INVNOTE")
                Case "SYSVALUE"
                    SysVar.TSysValueTable = OpenOneFile("SYSVALUE")
                Case "OFFSET"
                    SysVar.TOffSetTable = OpenOneFile("OFFSET")
                Case "PAYTYPE"
                    SysVar.TPayTypeTable = OpenOneFile("PAYTYPE")
                Case "TRANS"
                    SysVar.TTransTable = OpenOneFile("TRANS")
                Case "EMPLOYEE"
                    SysVar.TEmployeeTable = OpenOneFile("EMPLOYEE")
                Case "VENDOR"
                    SysVar.TVendorTable = OpenOneFile("VENDOR")
                Case "PAYABLE"
                    SysVar.TPayableTable = OpenOneFile("PAYABLE")
                Case "PAYCASH"
                    SysVar.TPayCashTable = OpenOneFile("PAYCASH")
                Case "PAYDET"
                    SysVar.TPayDetTable = OpenOneFile("PAYDET")
                Case "APTYPE"
                    SysVar.TAPTypeTable = OpenOneFile("APTYPE")
                Case "INVTYPE"
                    SysVar.TInvTypeTable = OpenOneFile("INVTYPE")
                Case "GRLAYOUT"
                    SysVar.TGrLayOutTable = OpenOneFile("GRLAYOUT")
            End Select
        Next
        DbfFileName = Nothing
        i = 0
        ' This is reached only when every one of the 18 tables opened, so the result is True.
        OpenAllDbf = ReturnValue
    End Function
End Module
