' Holds application-wide state in one module, whose public members can be reached from anywhere in
' the project: the signed-in user's details, license status and codes, an invoice number for
' printing, tax label texts, access-area constants, and handles for a VistaDB database and its
' tables. Nothing here assigns any field, so strings start as Nothing, numbers as zero and flags
' as False until other code sets them.
Imports VistaDB.DDA

Module SysVar
    Public iDataFilePath As String
    Public iDataFileName As String
    Public iUserName As String
    Public iUserId As String
    Public iUserRight As String
    Public iPassword As String
    Public iUserEmail As String
    Public iClientName As String
    '----License Test
    Public iLicense As Boolean
    Public iLicCode As String
    Public iInvoiceNum As Long       '----For Print Invoice
    Public iRetData As String        '----For Lic Code
    Public iRetVal As String
    Public iStrData As String
    Public iLoginSuccess As Boolean
    '----Tax Description Text
    Public iGstText As String
    Public iPstText As String
    Public iOtherTax1Text As String
    'Constants
    Public Const INVOICE_SUPERVISOR = 1
    Public Const CUSTOMER_MAINTENANCE = 2
    Public Const INVOICE_MAINTENANCE = 3
    Public Const RECEIPTS_MAINTENANCE = 4
    Public Const TABLE_MAINTENANCE = 5
    Public Const AP_INVOICE_MAINTENANCE = 6
    Public Const AP_PAY_MAINTENANCE = 7
    Public Const REPORTS_ACCESS = 8
    Public Const SYSTEM_MAINTENANCE = 9

    Public VDatabase As IVistaDBDatabase

    Public TAPTypeTable As IVistaDBTable
    Public TCustomerTable As IVistaDBTable
    Public TEmployeeTable As IVistaDBTable
    Public TGrLayOutTable As IVistaDBTable
    Public TIndDateTable As IVistaDBTable
    Public TInvDetTable As IVistaDBTable
    Public TInvNoteTable As IVistaDBTable
    Public TInvTypeTable As IVistaDBTable
    Public TInvoiceTable As IVistaDBTable
    Public TPassWdTable As IVistaDBTable
    Public TPayableTable As IVistaDBTable
    Public TPayCashTable As IVistaDBTable
    Public TPayDetTable As IVistaDBTable
    Public TOffSetTable As IVistaDBTable
    Public TPayTypeTable As IVistaDBTable
    Public TReceiptsTable As IVistaDBTable
    Public TSysValueTable As IVistaDBTable
    Public TTransTable As IVistaDBTable
    Public TVendorTable As IVistaDBTable


End Module
