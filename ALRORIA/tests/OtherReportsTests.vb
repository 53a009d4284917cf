Imports VistaDB.Provider

''' <summary>
''' The reports of work orders, tables, parts, decals, vehicles, payables and letters: each menu item opens
''' its report form, whose Preview shows a document with at least one page and the rows of the data.
''' </summary>
Public Class OtherReportsTests

    ' A row in each table the reports read, dated today (inside every report's default range).
    Private Shared ReadOnly Seed() As String = {
        "INSERT INTO WORDER (OrderNum, Cust_Id, Company, UnitNo, PONum, OrdDate, Invoice) VALUES (7001, 'ACME', 'ACME HAULING LTD', 'UNIT 1', 'WO-PO-77', @D, 0)",
        "INSERT INTO INADJ (ADJID, PartNo, DateRec, Type, Vendor, Qty, Cost, Price, PONUM, PayableInvoice) VALUES (1, 'BP-100', @D, 'RECEIVE', 'PARTSRUS', 4, 45, 89.95, 31, 'PINV-1')",
        "INSERT INTO INVOICE (INVOICE, Cust_Id, Company, InvDate, Status) VALUES (5001, 'BAKER', 'BAKER FARMS', @D, 'OPEN')",
        "INSERT INTO INVPART (DetId, INVOICE, InvDate, PartNo, Descript, Qty, Each, Price, Total, CoreQty) VALUES (1, 5001, @D, 'OF-10', 'OIL FILTER', 2, 19.95, 39.9, 39.9, 0)",
        "INSERT INTO PO (PONUM, PoDate, VENDOR, COMPLETE, INVOICE) VALUES (31, @D, 'FILTERCO', 0, 0)",
        "INSERT INTO PODET (PODETID, PONUM, PartNo, PartsDesc, Qty, Price, Total, VENDOR, COMPLETE) VALUES (1, 31, 'AF-20', 'AIR FILTER', 3, 22, 66, 'FILTERCO', 0)",
        "INSERT INTO COREADJ (COREADJID, ADJDATE, COMPLETE, DETID, PARTNO, VENDOR) VALUES (1, @D, 0, 1, 'BAT-31', 'PARTSRUS')",
        "INSERT INTO DECINV (DECAL, CUST_ID, UNITNO, PlateNo, Veh_Id, InsDate, MVDate, INVOICE, EMP_ID, TRUCKID) VALUES ('DEC-4242', 'ACME', 'UNIT 1', 'ABC123', '1FUJA6CV12LJ00001', @D, @D, 5001, 'MECH1', 1)",
        "UPDATE PARTS SET Qty = 3 WHERE PARTNO = 'BP-100'",
        "UPDATE TRUCK SET Decal = 'DEC-4242', MvDate = @D WHERE TRUCKID = 1",
        "INSERT INTO TROWN (TrOwnId, TRUCKID, Company, Contact, FromDate, ToDate, Amount) VALUES (1, 1, 'PRAIRIE LEASING', 'KIM', @D, @D, 1000)",
        "INSERT INTO MAINTSCH (MAINTID, MaintDesc, SchDate, TruckId) VALUES (1, 'SPRING SAFETY CHECK', @D, 1)",
        "INSERT INTO PAYABLE (PAYID, Vendor, InvoiceNum, InvDate, DueDate, ApCode, Descript, Amount, Total, Amt_Paid, OutSTand, Status) VALUES (1, 'PARTSRUS', 'PINV-1', @D, @D, 'PARTS', 'BRAKE PADS', 180, 180, 0, 180, 'DUE')",
        "INSERT INTO PAYCASH (Vendor, Name, PayDate, CheqNo, Amount, PayType, PayTrans, CheqDate) VALUES ('TOWING', 'CITY TOWING', @D, 'CHQ-909', 75, 'CHEQUE', 1, @D)",
        "INSERT INTO PAYDET (PayTrans, Amount, InvoiceNum, PayDate, PayId) VALUES (1, 75, 'TOW-55', @D, 2)"}

    <Theory>
    <InlineData("mnuReportsWorkOrderList", "ACME HAULING LTD")>
    <InlineData("mnuReportsWorkOrderDetailList", "UNIT 1")>
    <InlineData("mnuReportsQWOList", "UNIT 1")>
    <InlineData("mnuReportsTableCustomer", "DELTA FREIGHT INC")>
    <InlineData("mnuReportsTableLabour", "Price" & vbTab & vbLf & "BRAKE" & vbTab & "BRAKE JOB PER AXLE")>
    <InlineData("mnuReportsTableVendor", "FILTER WHOLESALE")>
    <InlineData("mnuReportsPartsInventory", "BRAKE DRUM 16.5 IN")>
    <InlineData("mnuReportsPartsPurchasebyVendor", "BP-100")>
    <InlineData("mnuReportsPartsTransaction", "PINV-1")>
    <InlineData("mnuReportsPartsCategory", "AIR FILTER")>
    <InlineData("mnuReportsPartsLocation", "BATTERY GROUP 31")>
    <InlineData("mnuReportsPartsReorderList", "BP-100")>
    <InlineData("mnuReportsPartsCostList", "OIL FILTER")>
    <InlineData("mnuReportsPartsSalesList", "OIL FILTER" & vbTab & "2" & vbTab & "19.95" & vbTab)>
    <InlineData("mnuReportsPartsPOList", "AIR FILTER")>
    <InlineData("mnuReportsPartsCoreList", "BRAKE DRUM 16.5 IN")>
    <InlineData("mnuReportsPartsCoreTrans", "BAT-31")>
    <InlineData("mnuReportsPartsOutstandingCore", "BATTERY GROUP 31")>
    <InlineData("mnuReportsMVExpiry", "DEC-4242")>
    <InlineData("mnuReportsDecalInspection", "DEC-4242")>
    <InlineData("mnuReportsDecalExpiryFromVehicle", "DEC-4242")>
    <InlineData("mnuReportsVehicleLeinHolders", "PRAIRIE LEASING")>
    <InlineData("mnuReportsScheduleMaint", "SPRING SAFETY CHECK")>
    <InlineData("mnuPayablesReportsOutstandingList", "PINV-1")>
    <InlineData("mnuPayablesReportsOutDueList", "PINV-1")>
    <InlineData("mnuPayablesReportListbyInvDate", "PINV-1")>
    <InlineData("mnuPayablesReportsListbyAcctype", "PINV-1")>
    <InlineData("mnuPayablesReportsPaidList", "CHQ-909")>
    Public Sub EachReportPreviewsItsRows(ByVal cMenu As String, ByVal cExpect As String)
        ' The body runs inside Ui.Run; it ends by exiting the program, so every row of the theory
        ' starts the application afresh on the sample database.
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   ' The seed rows go in through this connection before any menu is clicked, so
                   ' each report form reads them when its Preview is pressed.
                   Dim conn As VistaDBConnection = DBFOpen.ReturnConn(New VistaDBConnection, "W")
                   For Each cSql In Seed
                       ' A new command is made for each statement, so @D is bound once per
                       ' statement and parameters never carry over from one statement to the next.
                       Dim cmd As New VistaDBCommand(cSql, conn)
                       cmd.Parameters.AddWithValue("@D", SysFunc.RetDBDateFormat(Today))
                       cmd.ExecuteNonQuery()
                   Next
                   ' Seeding is finished and its connection closed before any form is opened.
                   conn.Close()
                   ' nPages stays 0 and cText stays Nothing unless the preview handler runs, so
                   ' the asserts fail when no preview is shown.
                   Dim cText As String = Nothing, nPages As Integer
                   Dim report As Form = Nothing
                   ' The answers are registered before the click on the menu item below, because
                   ' that click is what opens these forms. The report form is matched by shape,
                   ' not by type: any form but the main one with a btnPreview anywhere in its
                   ' control tree.
                   Ui.Answer(Function(f) f.Name <> "FrmMain" AndAlso f.Controls.Find("btnPreview", True).Length > 0,
                             Sub(f)
                                 ' Kept so that the later answer closes this same form by
                                 ' reference.
                                 report = f
                                 CType(f.Controls.Find("btnPreview", True)(0), Button).PerformClick()
                             End Sub)
                   ' The preview's document is read before btnExit closes it, and only then does
                   ' control return to the report form.
                   Ui.Answer(Of PreviewNew)(Sub(p)
                                                Dim doc = CType(p.C1PInv.Document, C1.C1Preview.C1PrintDocument)
                                                nPages = doc.PageCount
                                                cText = DocText(doc)
                                                p.btnExit.PerformClick()
                                            End Sub)
                   ' Once the preview has closed, the report form is shut through its own btnExit,
                   ' so the menu click can return.
                   Ui.Answer(Function(f) f Is report, Sub(f) CType(f.Controls.Find("btnExit", True)(0), Button).PerformClick())
                   ' The menu item is reached through the main form's private instance field,
                   ' named with a leading underscore. A misspelt name makes GetField return
                   ' Nothing, and the test then fails on GetValue.
                   CType(m.GetType().GetField("_" & cMenu, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(m), ToolStripMenuItem).PerformClick()
                   ' These checks run after the click returns, so they see what the handlers
                   ' captured.
                   Assert.True(nPages >= 1, cMenu & ": no page")
                   Assert.Contains(cExpect, cText)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    ''' <summary>The letterhead and the fax cover sheet build a page with the company and the boxes' text.</summary>
    <Theory>
    <InlineData("mnuReportsMiscLetterHead", "SAMPLE TRUCK REPAIR")>
    <InlineData("mnuReportsMiscFaxCover", "BAKER FARMS")>
    Public Sub EachLetterPrintsItsPage(ByVal cMenu As String, ByVal cExpect As String)
        ' Same pattern as the report test, but the letter form's page is built directly instead of
        ' going through a preview window.
        Ui.Run(Sub()
                   Dim m As FrmMain = Ui.StartOn("SAMPLE.VDB5")
                   Dim cText As String = Nothing, nPages As Integer
                   ' The handler is typed for PrLetterH, yet it also meets the fax cover, as the
                   ' TypeOf test shows, so one handler serves both menu items.
                   Ui.Answer(Of PrLetterH)(Sub(f)
                                               ' Only the fax cover has a To box; its text is the
                                               ' value that theory row looks for.
                                               If TypeOf f Is PrFaxCover Then CType(f, PrFaxCover).txtTo.Text = "BAKER FARMS"
                                               f.RLetter.Text = "Parts are ready."
                                               ' Its Print button prints at once (no preview to look at): build the page it prints.
                                               GetType(PrLetterH).GetMethod("PrintLHead", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(f, Nothing)
                                               ' Generate lays the document out into pages, so
                                               ' PageCount and the render objects reflect what the
                                               ' letter would print.
                                               f.Pdoc.Generate()
                                               nPages = f.Pdoc.PageCount
                                               cText = DocText(f.Pdoc)
                                               ' The document is cleared and the form closed here,
                                               ' so the menu click can return to the asserts.
                                               f.Pdoc.Clear()
                                               f.Close()
                                           End Sub)
                   CType(m.GetType().GetField("_" & cMenu, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(m), ToolStripMenuItem).PerformClick()
                   Assert.True(nPages >= 1, cMenu & ": no page")
                   Assert.Contains(cExpect, cText)
                   Ui.ExitProgram(m)
               End Sub)
    End Sub

    ' The text of the document's header and body: table cells, texts and the tables inside cells.
    Friend Shared Function DocText(ByVal doc As C1.C1Preview.C1PrintDocument) As String
        ' The body's children are read through their private Items field, cast to IEnumerable.
        ' Only top-level objects are walked here; nested content is reached only through table
        ' cells in ObjText.
        Dim items = CType(doc.Body.Children.GetType().GetField("Items", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(doc.Body.Children), IEnumerable)
        ' The page header's text comes first, followed by the body objects in document order.
        Dim sb As New Text.StringBuilder(ObjText(doc.PageLayout.PageHeader))
        For Each o In items
            sb.Append(ObjText(o))
        Next
        Return sb.ToString
    End Function

    Private Shared Function ObjText(ByVal o As Object) As String
        ' A text object contributes its text followed by a line feed.
        If TypeOf o Is C1.C1Preview.RenderText Then Return CType(o, C1.C1Preview.RenderText).Text & vbLf
        Dim t = TryCast(o, C1.C1Preview.RenderTable)
        ' Any other render object, and a cell with no render object (Nothing), contributes
        ' nothing.
        If t Is Nothing Then Return ""
        Dim sb As New Text.StringBuilder
        For r = 0 To t.Rows.Count - 1
            For c = 0 To t.Cols.Count - 1
                ' Each cell gives its text and a tab, then the text of any object inside it,
                ' recursively. For a row with the cells BRAKE and BRAKE JOB PER AXLE and nothing
                ' inside them, this gives BRAKE, tab, BRAKE JOB PER AXLE, tab. That is why the
                ' labour row expects a tab right after the header's last cell, Price.
                sb.Append(t.Cells(r, c).Text).Append(vbTab).Append(ObjText(t.Cells(r, c).RenderObject))
            Next
            ' Each row ends in a line feed, so cells match across a row and rows match across a
            ' line break.
            sb.Append(vbLf)
        Next
        Return sb.ToString
    End Function
End Class
