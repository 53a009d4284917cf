' Holds the program-wide state that the rest of the code reads and writes: the signed-in user's
' details and rights, record counters for invoices, estimates, work orders, returns, purchase
' orders, inspections and trucks, UI flags, tax labels and the posting date. It also keeps one
' VistaDB DDA database handle, a handle for each table, and a VistaDB provider connection. These
' are Module members, so any code in the project reaches them without qualification. A value set
' in one place stays visible everywhere until it is overwritten. The table handles start as
' Nothing and must be assigned before anything uses them.
Imports VistaDB.Provider
Imports VistaDB.DDA

Module SysVar
    ''' <summary>
    ''' In a VB declaration list the trailing As type applies to every name in the list. All five
    ''' names here are therefore String, and each starts as Nothing rather than as an empty string.
    ''' </summary>
    Public iDataFilePath, iDataFileName, iUserName, iUserId, iUserRight As String
    Public iPassword, iUserEmail, iClientName, iClientCountry As String
    Public iLicense As Boolean
    Public iLicCode As String
    ''' <summary>
    ''' All of these are Long, like the names on the next line, and each reads as zero until code
    ''' assigns it.
    ''' </summary>
    Public iInvoiceNum, iEstimateNum, iWorkOrderNum, iRetNum, iRetDetId As Long
    Public iPONum, iPODetId, iInsId, iTruckId As Long
    Public iRetData As String
    ''' <summary>
    ''' Each of these two flags starts as False.
    ''' </summary>
    Public iRetOpen, iRetWOOpen As Boolean  ' flag for reports window is opened
    Public iDispArList As Boolean           ' flag for display AR list in main form
    Public iRetVal, iStrData As String
    Public iLoginSuccess As Boolean         ' flag for Login Succssful
    Public iFileAccess, iFileOpen As Boolean
    Public iGstText, iPstText, iOtherTax1Text, iOtherTax2Text As String
    ''' <summary>
    ''' Until it is assigned, this holds the minimum Date value. Code that reads it before then gets
    ''' that value, not the current date.
    ''' </summary>
    Public dPostDate As Date                ' global post date use by all forms

    ''' <summary>
    ''' The database handle starts as Nothing, as does every table handle below, until it is
    ''' assigned.
    ''' </summary>
    Public VDatabase As IVistaDBDatabase    ' Database
    ''' <summary>
    ''' A DDA table object keeps its own current-row position. Because each table has only one
    ''' shared handle, moving that position in one place moves it for every other user of the
    ''' handle.
    ''' </summary>
    Public TCashTable As IVistaDBTable
    Public TCashCustTable As IVistaDBTable
    Public TCustomerTable As IVistaDBTable
    Public TCustDocTable As IVistaDBTable
    Public TDepositTable As IVistaDBTable
    Public TEmpNoteTable As IVistaDBTable
    Public TEstimateTable As IVistaDBTable
    Public TEstLabTable As IVistaDBTable
    Public TEstPartTable As IVistaDBTable
    Public TInAdjTable As IVistaDBTable
    Public TInterestTable As IVistaDBTable
    Public TInvLabTable As IVistaDBTable
    Public TInvNoteTable As IVistaDBTable
    Public TInvoiceTable As IVistaDBTable
    Public TInvPartTable As IVistaDBTable
    Public TLabourTable As IVistaDBTable
    Public TPartsTable As IVistaDBTable
    Public TPassWdTable As IVistaDBTable
    Public TPayTypeTable As IVistaDBTable
    Public TStaffTable As IVistaDBTable
    Public TSysValueTable As IVistaDBTable
    Public TTransTable As IVistaDBTable
    Public TVendorTable As IVistaDBTable
    Public TPayableTable As IVistaDBTable
    Public TAPTypeTable As IVistaDBTable
    Public TPayCashTable As IVistaDBTable
    Public TPayDetTable As IVistaDBTable
    Public TWOrderTable As IVistaDBTable
    Public TWordDetTable As IVistaDBTable
    Public TPOTable As IVistaDBTable
    Public TPODetTable As IVistaDBTable
    Public TGrLayoutTable As IVistaDBTable
    Public TTruckTable As IVistaDBTable
    Public TTrDocTable As IVistaDBTable
    Public TCCNumTable As IVistaDBTable
    Public TPartRetTable As IVistaDBTable
    Public TPartRDetTable As IVistaDBTable
    Public TCoreAdjTable As IVistaDBTable
    Public TEmpHoursTable As IVistaDBTable
    Public TSubLetTable As IVistaDBTable
    Public TDecalTable As IVistaDBTable
    Public TCustAppTable As IVistaDBTable
    Public TInspectTable As IVistaDBTable
    Public TInsDetTable As IVistaDBTable
    Public TInsTabTable As IVistaDBTable
    Public TDecInvTable As IVistaDBTable
    Public TDecPurchTable As IVistaDBTable
    Public TColletTable As IVistaDBTable
    Public TMaintSchTable As IVistaDBTable
    Public TTrOwnTable As IVistaDBTable
    Public TWOLabTable As IVistaDBTable
    Public TWOPartTable As IVistaDBTable
    Public TPartCatTable As IVistaDBTable
    Public TPartPicTable As IVistaDBTable
    Public TOffSetTable As IVistaDBTable
    Public TGCodeTable As IVistaDBTable
    Public TTrMakeTable As IVistaDBTable
    Public TLabPartTable As IVistaDBTable
    Public TCellProvTable As IVistaDBTable
    Public TTxtMsgTable As IVistaDBTable
    Public TCrossPartTable As IVistaDBTable
    Public TReOpenTable As IVistaDBTable
    Public TCustMsgTable As IVistaDBTable

    ''' <summary>
    ''' The connection object is created when the module first initializes, so the field is never
    ''' Nothing. This declaration does not open the connection.
    ''' </summary>
    Public TConn As New VistaDBConnection

    '*****  Session Variables     *****
    Public Const INVOICE_SUPERVISOR As Integer = 1       '       user can edit/delete Inv/Est
    ''' <summary>
    ''' The rights codes run from 1 to 13 without gaps or repeats, one code for each protected area.
    ''' The sequence begins with INVOICE_SUPERVISOR on the line above.
    ''' </summary>
    Public Const TABLEDATA_MAINTENANCE As Integer = 2    '       access to Table Tab
    Public Const PARTS_MAINTENANCE As Integer = 3        '       access to Parts Tab
    Public Const CUSTOMER_MAINTENANCE As Integer = 4     '       access to Customer Tab
    Public Const AR_MAINTENANCE As Integer = 5           '       access to AR Tab
    Public Const INVOICE_MAINTENANCE As Integer = 6      '       access to Invoice Tab
    Public Const INVOICE_REOPEN As Integer = 7           '       user can re-open Inv/Est
    Public Const REPORTS_ACCESS As Integer = 8           '       access to Reports Tab
    Public Const AP_MAINTENANCE As Integer = 9           '       access to Account Payable Tab 
    Public Const WORKORDER_MAINTENANCE As Integer = 10   '       access to Work Order Tab
    Public Const DECAL_MAINTENANCE As Integer = 11       '       access to Decal Maintenance Tab 
    Public Const COLLECTION_MAINTENANCE As Integer = 12  '       access to Collection Tab
    ''' <summary>
    ''' This is the highest code. The code values must stay distinct from one another.
    ''' </summary>
    Public Const SYSTEM_MAINTENANCE As Integer = 13      '       access to System Tab

End Module
