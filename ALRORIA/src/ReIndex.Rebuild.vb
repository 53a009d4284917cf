Imports VistaDB
Imports VistaDB.DDA
Imports VistaDB.Diagnostic

Partial Public Class ReIndex
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds the indexes of every table group whose checkbox is ticked, holding the database in
    ''' exclusive mode. Groups run in the fixed order below and no group reads anything another one
    ''' sets, so one can be added or moved without touching the rest. All of the work runs on the UI
    ''' thread, so the screen changes only where the code forces a repaint.
    ''' </summary>
    Private Sub btnIndex_Click(sender As System.Object, _
                              e As System.EventArgs) _
            Handles btnIndex.Click

        ' The wait cursor is set here and put back to the default only after the last table and
        ' the pack, so it covers the whole run.
        Cursor.Current = Cursors.WaitCursor

        ' Both buttons stay disabled until the run ends, so the rebuild cannot be started a second
        ' time and the form cannot be left while tables are open exclusively.
        btnIndex.Enabled = False
        ' Both buttons are switched off together here, and only two places switch them back on:
        ' the refused-open branch below and the end of the run.
        btnExit.Enabled = False

        ' This first text stays on screen until the first ticked table sets its own label. If no
        ' box is ticked, it stays until the closing messages near the end replace it.
        lblMsg.Text = "Packing Database - Please Wait...."
        ' Refresh repaints the label at once. The handler never hands control back to the message
        ' loop, so without it no text would appear until the whole run had finished. The same
        ' holds for every Refresh below.
        lblMsg.Refresh()

        'Close the database before re-indexing 
        vDb.Close()

        '//Open the database for Exclusive use
        Try
            ' The path is joined by plain concatenation, so iDataFilePath has to end with a
            ' directory separator. An exclusive open is refused while any other connection holds
            ' the file. Closing vDb first keeps this process's own connection from being that
            ' holder.
            vDb = VistaDBEngine.Connections.OpenDDA( _
                                        ).OpenDatabase(SysVar.iDataFilePath.ToString & SysVar.iDataFileName.ToString, _
                                                       VistaDBDatabaseOpenMode.ExclusiveReadWrite, Nothing)
        Catch ex As VistaDBException
            ' Error 117 is the case the message below reports as the data file being open by
            ' another user. On that path the handler returns before any table is opened.
            If ex.ErrorId = 117 Then
                MsgBox("CANNOT Open Database in Exclusive Mode. " & _
                       "Data file open by another user. " & _
                       " Please log all the users out of the Truck Repair Shop Invoicing System before proceeding.", _
                       MsgBoxStyle.Critical, "System Data File Access")
            Else
                ' Any other VistaDB error shows the engine's own message under the same title.
                ' Exceptions of other types are not caught by this Try and leave the handler at
                ' once.
                MsgBox(ex.Message, MsgBoxStyle.Critical, "System Data File Access")
            End If

            ' lClosed is set only where vDb is closed: here, after the failed exclusive open
            ' left vDb on the connection closed above, and again at the end of the run.
            lClosed = True
            ' The cursor and both buttons are put back before leaving, so the user can close the
            ' screen, or try again once the other users are out.
            Cursor.Current = Cursors.Default
            btnIndex.Enabled = True
            btnExit.Enabled = True
            ' Leaving here also skips the btnExit_Click call at the end. So in the index-all path
            ' a refused open leaves the form on screen for the user to close.
            Exit Sub

        End Try

        ' Every table block keeps the same order: OpenExcFile, a PerformStep, DropIndexes, the
        ' CreateIndex calls, Post, Close, then UpDateIndDate for the tables that call it. The
        ' CreateIndex calls work on tTable only after OpenExcFile has returned True, so a new
        ' table has to follow the same order.
        If ChkPassWd.Checked = True Then
            ' Most groups start by naming their first table in lblMsg. Later tables in the same
            ' group usually set their own line before they are opened.
            lblMsg.Text = "Packing User File"
            lblMsg.Refresh()

            ' Step is set per table to about 100 divided by its index count: two indexes here, so
            ' 100 / 2 = 50. Value is zeroed so each table starts from an empty bar. The open and
            ' the final step add calls on top: PASSWD makes 3 calls, 3 × 50 = 150. PerformStep
            ' stops at the bar's Maximum rather than passing it.
            PBar.Step = 50
            PBar.Value = 0
            PBar.Text = "User File"

            ' When OpenExcFile returns anything but True, the whole block is skipped. No index is
            ' built for that table and the bar stays at zero, and the run goes on with the next
            ' table.
            If OpenExcFile("PASSWD") = True Then
                ' This is the first step after a good open. With Step 50 the bar now reads 50.
                PBar.PerformStep()
                lblMsg.Text = "Indexing User Index File 1"
                lblMsg.Refresh()

                ' DropIndexes is called once per table, always with the table open and before its
                ' first CreateIndex.
                DropIndexes("PASSWD")
                ' The last two CreateIndex arguments are the primary and unique flags. Every index
                ' here has them False, False, so duplicate key values are accepted. Only the PK_
                ' indexes pass True, True.
                tTable.CreateIndex("LOGINID", "LOGINID", False, False)
                ' After LOGINID is built the bar reads 100. With a Maximum of 100, the two later
                ' PerformStep calls leave it there.
                PBar.PerformStep()
                lblMsg.Text = "Indexing User Index File 2"
                lblMsg.Refresh()

                ' USERNAME is the last PASSWD index. No PerformStep follows it until after
                ' UpDateIndDate.
                tTable.CreateIndex("USERNAME", "USERNAME", False, False)

                ' Post and Close come only after every index of the table has been created.
                tTable.Post()
                ' Close releases PASSWD before UpDateIndDate points tTable at the INDDATE table.
                ' Without it, the PASSWD table would be left behind a reference that is about to
                ' be overwritten.
                tTable.Close()

                ' UpDateIndDate runs after Close, so the table is already released when it is
                ' called. It is reached only when every CreateIndex of the table has returned.
                UpDateIndDate("PASSWD")
                ' PASSWD has six characters, so UpDateIndDate runs it through SysFunc.FillInSpace
                ' with width 8 first. It is in that method's box list, so the user-file date and
                ' user boxes have already changed by this step.
                PBar.PerformStep()
            End If

            ' GRLAYOUT sits inside the user-file group, so grid layouts are rebuilt only when
            ' ChkPassWd is ticked. It never gets an INDDATE row, because UpDateIndDate is not
            ' called for it.
            lblMsg.Text = "Packing Layouts File"
            lblMsg.Refresh()
            ' GRLAYOUT has one index and two PerformStep calls, 2 × 100 = 200, so the bar is full
            ' as soon as the open succeeds.
            PBar.Step = 100
            PBar.Value = 0
            PBar.Text = "Grid Layout File"

            If OpenExcFile("GRLAYOUT") = True Then
                PBar.PerformStep()

                lblMsg.Text = "Indexing Grid Layout Index File 1"
                lblMsg.Refresh()
                ' DropIndexes acts on whatever tTable holds, so it has to follow the GRLAYOUT
                ' open. Called earlier, it would act on the table tTable held last.
                DropIndexes("GRLAYOUT")
                ' Key expressions list columns separated by semicolons, and the first column leads
                ' the order. This index therefore serves lookups by USERID alone, or by USERID and
                ' GRIDNAME together.
                tTable.CreateIndex("GRLAYOUT_USERGR", "USERID;GRIDNAME", False, False)

                ' Post follows the single CreateIndex, as in the other blocks that post before
                ' they close.
                tTable.Post()
                tTable.Close()
                ' This final step follows Close directly, because GRLAYOUT makes no UpDateIndDate
                ' call.
                PBar.PerformStep()
            End If
        End If

        ' CASH has four indexes with a Step of 33. Its five PerformStep calls come to 5 × 33 =
        ' 165, so the bar reaches its Maximum before the last index is built.
        If ChkCash.Checked = True Then
            ' The A/R receipt group holds the CASH table only.
            lblMsg.Text = "Packing A/R Transactions Receipt File"
            lblMsg.Refresh()

            PBar.Step = 33
            PBar.Value = 0
            PBar.Text = "A/R Transactions Receipt"

            If OpenExcFile("CASH") = True Then
                ' After the open the bar reads 33. Each index that follows adds 33, giving 66, 99
                ' and then the bar's Maximum before the closing step.
                PBar.PerformStep()

                lblMsg.Text = "Indexing A/R Transactions Receipt Index File 1"
                lblMsg.Refresh()
                DropIndexes("CASH")

                ' CUST_ID alone keys this index, so a lookup by customer needs no other column. An
                ' exception from this or any later CreateIndex is not caught in this handler. It
                ' ends the run here, with CASH still open in tTable and both buttons still
                ' disabled.
                tTable.CreateIndex("CASH_CUSTID", "CUST_ID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing A/R Transactions Receipt Index File 2"
                lblMsg.Refresh()

                ' TRANSDATE leads, so receipts come out by date, then by customer, then by payment
                ' type within one customer and day.
                tTable.CreateIndex("CASH_TRANSDATE", "TRANSDATE;CUST_ID;PAYTYPE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing A/R Transactions Receipt Index File 3"
                lblMsg.Refresh()

                ' TRANSNO and PAYTYPE each get a single-column index of their own, apart from the
                ' compound key above.
                tTable.CreateIndex("CASH_TRANSNO", "TRANSNO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing A/R Transactions Receipt Index File 4"
                lblMsg.Refresh()

                tTable.CreateIndex("CASH_PAYTYPE", "PAYTYPE", False, False)

                ' Post runs only after all four CASH indexes exist.
                tTable.Post()
                tTable.Close()

                ' CASH has four characters, so UpDateIndDate runs it through FillInSpace with
                ' width 8 before its lookup. CASH is in that method's list, so the cash date and
                ' user boxes on the form change here, during the run.
                UpDateIndDate("CASH")
                PBar.PerformStep()
            End If
        End If

        ' This group rebuilds fifteen tables, from CUSTOMER to CUSTMSG. A table that cannot be
        ' opened is skipped, and the rest still run.
        If chkCustomer.Checked = True Then
            lblMsg.Text = "Packing Customer File"
            lblMsg.Refresh()

            ' CUSTOMER has seven indexes, and 100 / 7 ≈ 14. With the open and the final step there
            ' are 8 calls, 8 × 14 = 112.
            PBar.Step = 14
            PBar.Value = 0
            PBar.Text = "Customer File"

            If OpenExcFile("CUSTOMER") = True Then
                PBar.PerformStep()

                lblMsg.Text = "Indexing Customer Index File 1"
                lblMsg.Refresh()
                DropIndexes("CUSTOMER")

                ' COMPANY alone leads here. CUSTOMER_CUSTID below handles the lookup by customer
                ' id.
                tTable.CreateIndex("CUSTOMER_COMPANY", "COMPANY", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Customer Index File 2"
                lblMsg.Refresh()

                tTable.CreateIndex("CUSTOMER_CUSTID", "CUST_ID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Customer Index File 3"
                lblMsg.Refresh()

                ' PHONE then CUST_ID, so customers who share a phone number are told apart by id.
                ' CUSTOMER_PHONE below keys on the phone alone.
                tTable.CreateIndex("CUSTOMER_PHCUST", "PHONE;CUST_ID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Customer Index File 4"
                lblMsg.Refresh()

                tTable.CreateIndex("CUSTOMER_PHONE", "PHONE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Customer Index File 5"
                lblMsg.Refresh()

                ' CELLNO is paired with CUST_ID in the same way as the phone key above.
                tTable.CreateIndex("CUSTOMER_CELLNO", "CELLNO;CUST_ID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Customer Index File 6"
                lblMsg.Refresh()

                tTable.CreateIndex("CUSTOMER_CELLPROVIDER", "CELLPROVIDER", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Customer Index File 7"
                lblMsg.Refresh()

                ' Primary and unique, so CUSTNUM may not hold duplicates. It is built last, so if
                ' it fails, the six other CreateIndex calls have already run, while Post, Close
                ' and UpDateIndDate for CUSTOMER do not run.
                tTable.CreateIndex("PK_CUSTNUM", "CUSTNUM", True, True)

                tTable.Post()
                tTable.Close()

                ' CUSTOMER has eight characters, so it reaches UpDateIndDate's lookup without
                ' going through FillInSpace, and its boxes update now. In this group only
                ' CUSTOMER, TRUCK and DECINV call UpDateIndDate, and of those only CUSTOMER has
                ' boxes on the form.
                UpDateIndDate("CUSTOMER")
                PBar.PerformStep()
            End If

            lblMsg.Text = "Packing Customer Credit Card File"
            lblMsg.Refresh()

            ' CCNUM has four indexes, and 100 / 4 = 25. Its five calls give 5 × 25 = 125.
            PBar.Step = 25
            PBar.Value = 0
            PBar.Text = "Customer Credit Card File"

            If OpenExcFile("CCNUM") = True Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing Customer Credit Card Index File 1"
                lblMsg.Refresh()

                DropIndexes("CCNUM")
                ' CCNUMBER leads, then PAYTYPE and CUST_ID, so the rows for one card number are
                ' split by payment type before customer.
                tTable.CreateIndex("CCNUM_CCNUMBER", "CCNUMBER;PAYTYPE;CUST_ID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Customer Credit Card Index File 2"
                lblMsg.Refresh()

                ' CUST_ID then PAYTYPE lists one customer's cards grouped by payment type.
                tTable.CreateIndex("CCNUM_CUSTID", "CUST_ID;PAYTYPE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Customer Index Credit Card File 3"
                lblMsg.Refresh()

                tTable.CreateIndex("CCNUM_CCID", "CCID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Customer Credit Card Index File 4"
                lblMsg.Refresh()

                tTable.CreateIndex("CCNUM_PAYTYPE", "PAYTYPE", False, False)

                tTable.Post()
                tTable.Close()
                ' CCNUM makes no UpDateIndDate call, so this run writes no INDDATE row for it.
                PBar.PerformStep()
            End If

            lblMsg.Text = "Packing Collection Letters File"
            lblMsg.Refresh()

            ' COLLET has two indexes and makes four PerformStep calls, 4 × 50 = 200.
            PBar.Step = 50
            PBar.Value = 0
            PBar.Text = "Customer Collection Letters File"

            If OpenExcFile("COLLET") = True Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing Collection Letters Index File 1"
                lblMsg.Refresh()

                DropIndexes("COLLET")
                ' COLLET keys one index on the customer and one on COLLNUM.
                tTable.CreateIndex("COLLET_CUSTID", "CUST_ID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Collection Letters Index File 2"
                lblMsg.Refresh()

                tTable.CreateIndex("COLLET_COLLNUM", "COLLNUM", False, False)
                PBar.PerformStep()
                ' COLLET closes straight after its last index with no Post between them, and it
                ' makes no UpDateIndDate call.
                tTable.Close()
                PBar.PerformStep()
            End If

            lblMsg.Text = "Packing Decal Expiry File"
            lblMsg.Refresh()

            PBar.Step = 50
            PBar.Value = 0
            PBar.Text = "Customer Decal Expiry File"

            If OpenExcFile("DECAL") = True Then
                PBar.PerformStep()

                lblMsg.Text = "Indexing Decal Expiry Index File 1"
                lblMsg.Refresh()

                DropIndexes("DECAL")
                ' CUST_ID leads, then MVDATE and UNITNO, so one customer's decal rows come out by
                ' date and then by unit.
                tTable.CreateIndex("DECAL_CUSTID", "CUST_ID;MVDATE;UNITNO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Decal Expiry Index File 2"
                lblMsg.Refresh()

                tTable.CreateIndex("DECAL_TRUCKID", "TRUCKID", False, False)
                PBar.PerformStep()
                ' As with COLLET, Close follows the last index directly, and DECAL gets no INDDATE
                ' row.
                tTable.Close()
                PBar.PerformStep()
            End If

            lblMsg.Text = "Packing Customer Credit App File"
            lblMsg.Refresh()

            ' CUSTAPP has one index and three PerformStep calls, 3 × 100 = 300, so the bar is full
            ' after the open.
            PBar.Step = 100
            PBar.Value = 0
            PBar.Text = "Customer Credit Application File"

            If OpenExcFile("CUSTAPP") = True Then
                PBar.PerformStep()

                lblMsg.Text = "Indexing Credit Application Index File 1"
                lblMsg.Refresh()

                DropIndexes("CUSTAPP")
                tTable.CreateIndex("CUSTAPP_CUSTID", "CUST_ID", False, False)
                PBar.PerformStep()
                ' CUSTAPP closes without a Post and makes no UpDateIndDate call.
                tTable.Close()
                PBar.PerformStep()
            End If

            lblMsg.Text = "Packing Customer Truck File"
            lblMsg.Refresh()

            ' TRUCK has eight indexes, and 100 / 8 = 12.5, kept as 12. Its nine calls give 9 × 12
            ' = 108.
            PBar.Step = 12
            PBar.Value = 0
            PBar.Text = "Customer Truck File"

            If OpenExcFile("TRUCK") = True Then
                PBar.PerformStep()

                lblMsg.Text = "Indexing Customer Truck Index File 1"
                lblMsg.Refresh()

                DropIndexes("TRUCK")
                ' DESC(INVDATE) sorts that column descending, so within one REGNO and CUST_ID the
                ' latest INVDATE comes first. The SIXID, VEH_ID, PLATENO and UNITNO indexes below
                ' use the same pattern.
                tTable.CreateIndex("TRUCK_REGNO", "REGNO;CUST_ID;DESC(INVDATE)", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Customer Truck Index File 2"
                lblMsg.Refresh()

                ' MVDATE leads and has no DESC, so this key runs by ascending date, unlike the
                ' DESC(INVDATE) keys around it.
                tTable.CreateIndex("TRUCK_MVDATE", "MVDATE;CUST_ID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Customer Truck Index File 3"
                lblMsg.Refresh()

                tTable.CreateIndex("TRUCK_SIXID", "SIXID;CUST_ID;DESC(INVDATE)", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Customer Truck Index File 4"
                lblMsg.Refresh()

                tTable.CreateIndex("TRUCK_VEHID", "VEH_ID;CUST_ID;DESC(INVDATE)", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Customer Truck Index File 5"
                lblMsg.Refresh()

                tTable.CreateIndex("TRUCK_PLATENO", "PLATENO;CUST_ID;DESC(INVDATE)", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Customer Truck Index File 6"
                lblMsg.Refresh()

                tTable.CreateIndex("TRUCK_UNITNO", "UNITNO;CUST_ID;DESC(INVDATE)", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Customer Truck Index File 7"
                lblMsg.Refresh()

                ' TRUCKID and CUST_ID end the TRUCK list as single-column keys.
                tTable.CreateIndex("TRUCK_TRUCKID", "TRUCKID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Customer Truck Index File 8"
                lblMsg.Refresh()
                tTable.CreateIndex("TRUCK_CUSTID", "CUST_ID", False, False)

                tTable.Post()
                tTable.Close()

                ' TRUCK is not among the names UpDateIndDate shows. The call still finds or
                ' inserts its INDDATE row, but no box on the form changes.
                UpDateIndDate("TRUCK")
                PBar.PerformStep()
            End If

            lblMsg.Text = "Packing Customer Truck Image File"
            lblMsg.Refresh()

            ' TRDOC keeps Step 12 from TRUCK. With three indexes and four calls it ends at 4 × 12
            ' = 48.
            PBar.Step = 12
            PBar.Value = 0
            PBar.Text = "Customer Truck Image File"

            If OpenExcFile("TRDOC") = True Then
                PBar.PerformStep()

                lblMsg.Text = "Indexing Customer Truck Image Index File 1"
                lblMsg.Refresh()

                DropIndexes("TRDOC")
                tTable.CreateIndex("TRDOC_DOCID", "DOCID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Customer Truck Image Index File 2"
                lblMsg.Refresh()

                tTable.CreateIndex("TRDOC_TRUCKID", "TRUCKID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Customer Truck Image Index File 3"
                lblMsg.Refresh()

                ' TRUCKID then DOCDATE lists one truck's documents by date. TRDOC_TRUCKID above
                ' keys on the truck alone.
                tTable.CreateIndex("TRDOC_DOCDATE", "TRUCKID;DOCDATE", False, False)

                tTable.Post()
                tTable.Close()
                ' TRDOC makes no UpDateIndDate call.
                PBar.PerformStep()
            End If

            lblMsg.Text = "Packing Customer Decal File"
            lblMsg.Refresh()

            ' DECINV has twelve indexes, and 100 / 12 ≈ 8. Its thirteen calls give 13 × 8 = 104.
            PBar.Step = 8
            PBar.Value = 0
            PBar.Text = "Customer Decal File"

            If OpenExcFile("DECINV") = True Then
                PBar.PerformStep()

                lblMsg.Text = "Indexing Customer Decal Index File 1"
                lblMsg.Refresh()

                DropIndexes("DECINV")
                ' MVDATE leads this key, so rows are grouped by date first, then by customer and
                ' decal.
                tTable.CreateIndex("DECINV_MVDATE", "MVDATE;CUST_ID;DECAL", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Customer Decal Index File 2"
                lblMsg.Refresh()
                ' This key and the next three pair one vehicle column with CUST_ID, so the same
                ' plate or unit under two customers stays apart. Unlike the TRUCK keys, no INVDATE
                ' column follows.
                tTable.CreateIndex("DECINV_SIXID", "SIXID;CUST_ID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Customer Decal Index File 3"
                lblMsg.Refresh()
                tTable.CreateIndex("DECINV_VEHID", "VEH_ID;CUST_ID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Customer Decal Index File 4"
                lblMsg.Refresh()
                tTable.CreateIndex("DECINV_PLATENO", "PLATENO;CUST_ID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Customer Decal Index File 5"
                lblMsg.Refresh()
                tTable.CreateIndex("DECINV_UNITNO", "UNITNO;CUST_ID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Customer Decal Index File 6"
                lblMsg.Refresh()
                tTable.CreateIndex("DECINV_TRUCKID", "TRUCKID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Customer Decal Index File 7"
                lblMsg.Refresh()
                tTable.CreateIndex("DECINV_CUSTID", "CUST_ID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Customer Decal Index File 8"
                lblMsg.Refresh()
                tTable.CreateIndex("DECINV_EMPID", "EMP_ID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Customer Decal Index File 9"
                lblMsg.Refresh()
                tTable.CreateIndex("DECINV_DECAL", "DECAL", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Customer Decal Index File 10"
                lblMsg.Refresh()
                ' ORDERNUM then DECAL groups the decals of one order together.
                tTable.CreateIndex("DECINV_ORDERNUM", "ORDERNUM;DECAL", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Customer Decal Index File 11"
                lblMsg.Refresh()
                ' INSDATE leads, so decals come out by that date, then by decal number and
                ' customer.
                tTable.CreateIndex("DECINV_INSDATE", "INSDATE;DECAL;CUST_ID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Customer Decal Index File 12"
                lblMsg.Refresh()
                tTable.CreateIndex("DECINV_PAYID", "PAYID", False, False)

                tTable.Post()
                tTable.Close()

                ' DECINV is not in UpDateIndDate's box list either. Its row is logged, but no box
                ' changes.
                UpDateIndDate("DECINV")
                PBar.PerformStep()
            End If

            lblMsg.Text = "Packing Decal Purchase File"
            lblMsg.Refresh()

            ' DECPURCH has three indexes. With Step 33 and five calls it reaches 5 × 33 = 165.
            PBar.Step = 33
            PBar.Value = 0
            PBar.Text = "Customer Decal Purchase File"

            If OpenExcFile("DECPURCH") = True Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing Decal Purchase Index File 1"
                lblMsg.Refresh()

                DropIndexes("DECPURCH")
                ' FROMDECAL and TODECAL each get their own index, so a decal number can be looked
                ' up in either column.
                tTable.CreateIndex("DECPURCH_FROMDECAL", "FROMDECAL", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Decal Purchase Index File 2"
                lblMsg.Refresh()

                tTable.CreateIndex("DECPURCH_TODECAL", "TODECAL", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Decal Purchase Index File 3"
                lblMsg.Refresh()

                tTable.CreateIndex("DECPURCH_ORDERNUM", "ORDERNUM", False, False)
                ' A step follows this last CreateIndex as well as the Close, which is why DECPURCH
                ' makes five calls instead of four.
                PBar.PerformStep()

                tTable.Post()
                tTable.Close()
                ' DECPURCH makes no UpDateIndDate call.
                PBar.PerformStep()
            End If

            lblMsg.Text = "Packing Truck Owners File"
            lblMsg.Refresh()

            ' TROWN has four indexes. With Step 25 and six calls it reaches 6 × 25 = 150.
            PBar.Step = 25
            PBar.Value = 0
            PBar.Text = "Truck Owners File"

            ' A bare If on the Boolean result works the same as the = True form used in other
            ' blocks.
            If OpenExcFile("TROWN") Then
                PBar.PerformStep()

                lblMsg.Text = "Indexing Truck Owners Index File 1"
                lblMsg.Refresh()

                DropIndexes("TROWN")
                tTable.CreateIndex("TROWN_TROWNID", "TROWNID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Truck Owners Index File 2"
                lblMsg.Refresh()

                tTable.CreateIndex("TROWN_TRUCKID", "TRUCKID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Truck Owners Index File 3"
                lblMsg.Refresh()

                ' FROMDATE leads, so a range scan over dates returns every truck and owner in that
                ' range in date order. TODATE below does the same for the end date.
                tTable.CreateIndex("TROWN_FROMDATE", "FROMDATE;TRUCKID;TROWNID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Truck Owners Index File 4"
                lblMsg.Refresh()

                tTable.CreateIndex("TROWN_TODATE", "TODATE;TRUCKID;TROWNID", False, False)
                PBar.PerformStep()

                tTable.Post()
                tTable.Close()
                ' TROWN ends without an UpDateIndDate call.
                PBar.PerformStep()
            End If

            lblMsg.Text = "Packing Truck Maintenance Schedule File"
            lblMsg.Refresh()

            ' MAINTSCH has three indexes, Step 33 and five calls, 5 × 33 = 165.
            PBar.Step = 33
            PBar.Value = 0
            PBar.Text = "Truck Maintenance Schedule File"

            If OpenExcFile("MAINTSCH") Then
                PBar.PerformStep()

                lblMsg.Text = "Indexing Truck Maintenance Schedule Index File 1"
                lblMsg.Refresh()

                DropIndexes("MAINTSCH")
                tTable.CreateIndex("MAINTSCH_MAINTID", "MAINTID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Truck Maintenance Schedule Index File 2"
                lblMsg.Refresh()

                tTable.CreateIndex("MAINTSCH_TRUCKID", "TRUCKID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Truck Maintenance Schedule Index File 3"
                lblMsg.Refresh()

                ' SCHDATE leads, so schedules come out in date order across all trucks.
                tTable.CreateIndex("MAINTSCH_SCHDATE", "SCHDATE;TRUCKID;MAINTID", False, False)
                PBar.PerformStep()

                tTable.Post()
                tTable.Close()
                ' MAINTSCH makes no UpDateIndDate call.
                PBar.PerformStep()
            End If

            lblMsg.Text = "Packing Vehicle Make File"
            lblMsg.Refresh()

            ' TRMAKE has one index, Step 100 and three calls, so the bar is full after the open.
            PBar.Step = 100
            PBar.Value = 0
            PBar.Text = "Vehicle Make File"

            If OpenExcFile("TRMAKE") = True Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing Vehicle Make Index File 1"
                lblMsg.Refresh()

                DropIndexes("TRMAKE")
                tTable.CreateIndex("TRMAKE_MAKE", "MAKE", False, False)
                PBar.PerformStep()
                tTable.Post()

                tTable.Close()
                PBar.PerformStep()
            End If

            ' No lblMsg line comes before CELLPROV, so the last TRMAKE text stays up until the
            ' Indexing line below replaces it.
            PBar.Step = 100
            PBar.Value = 0
            PBar.Text = "Cell Provider File"

            If OpenExcFile("CELLPROV") = True Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing Customer Cell Provider Index File 1"
                lblMsg.Refresh()

                DropIndexes("CELLPROV")
                tTable.CreateIndex("CELLPROV_CELLPROVIDER", "CELLPROVIDER", False, False)
                PBar.PerformStep()
                ' CELLPROV closes after its second PerformStep with no Post and no further step.
                ' It makes two calls, 2 × 100 = 200.
                tTable.Close()
            End If

            ' TXTMSG has the same shape as CELLPROV: no packing label, one index, two steps, and
            ' Close without a Post.
            PBar.Step = 100
            PBar.Value = 0
            PBar.Text = "SMS Messages File"

            If OpenExcFile("TXTMSG") = True Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing SMS Messages File Index File 1"
                lblMsg.Refresh()

                DropIndexes("TXTMSG")
                tTable.CreateIndex("TXTMSG_TXTMSGCODE", "TXTMSGCODE", False, False)
                PBar.PerformStep()
                tTable.Close()
            End If

            lblMsg.Text = "Packing Customer Messages File"
            lblMsg.Refresh()

            ' CUSTMSG has three indexes, Step 33 and five calls, 5 × 33 = 165.
            PBar.Step = 33
            PBar.Value = 0
            PBar.Text = "Customer Messages File"

            If OpenExcFile("CUSTMSG") = True Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing Customer Messages Index File 1"
                lblMsg.Refresh()

                DropIndexes("CUSTMSG")
                tTable.CreateIndex("CUSTMSG_CUSTID", "CUST_ID;MSGDATE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Customer Messages Index File 2"
                lblMsg.Refresh()

                ' CUSTMSG_CUSTDATE uses the same CUST_ID;MSGDATE expression as CUSTMSG_CUSTID, so
                ' both indexes sort rows the same way.
                tTable.CreateIndex("CUSTMSG_CUSTDATE", "CUST_ID;MSGDATE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Customer Messages Index File 3"
                lblMsg.Refresh()

                tTable.CreateIndex("CUSTMSG_CUSTMSGID", "CUSTMSGID", False, False)
                PBar.PerformStep()

                tTable.Post()
                tTable.Close()
                ' CUSTMSG makes no UpDateIndDate call.
                PBar.PerformStep()
            End If

        End If

        ' The cash-customer group sets no packing label. The first text it shows is the Indexing
        ' line after the open.
        If ChkCashCust.Checked = True Then
            ' CASHCUST has two indexes with Step 50 and three calls, 3 × 50 = 150.
            PBar.Step = 50
            PBar.Value = 0
            PBar.Text = "Cash Customer File"

            If OpenExcFile("CASHCUST") = True Then
                PBar.PerformStep()

                lblMsg.Text = "Indexing Cash Customer Index File 1"
                lblMsg.Refresh()

                DropIndexes("CASHCUST")
                tTable.CreateIndex("CASHCUST_COMPID", "COMPID", False, False)
                PBar.PerformStep()

                ' The text is set before the second CreateIndex but refreshed only after it, so
                ' the label for index 2 appears once that index is already built.
                lblMsg.Text = "Indexing Cash Customer Index File 2"
                tTable.CreateIndex("CASHCUST_PHONE", "PHONE", False, False)
                lblMsg.Refresh()

                tTable.Post()
                tTable.Close()

                ' CASHCUST has exactly eight characters, so it reaches the INDDATE lookup without
                ' FillInSpace. It is in UpDateIndDate's list, so the cash-customer boxes update.
                UpDateIndDate("CASHCUST")
                PBar.PerformStep()
            End If
        End If

        ' The deposit group covers DEPOSIT and INTEREST. Neither table sets a packing label.
        If ChkDeposit.Checked = True Then
            ' DEPOSIT has three indexes, Step 33 and four calls, 4 × 33 = 132.
            PBar.Step = 33
            PBar.Value = 0
            PBar.Text = "Deposits File"

            If OpenExcFile("DEPOSIT") Then
                PBar.PerformStep()

                lblMsg.Text = "Indexing Over payments (Deposits) Index File 1"
                lblMsg.Refresh()
                DropIndexes("DEPOSIT")

                ' CUST_ID then ZEROBAL, so one customer's deposits are split by ZEROBAL. A lookup
                ' can ask for one customer's rows with a given ZEROBAL value.
                tTable.CreateIndex("DEPOSIT_CUSTID", "CUST_ID;ZEROBAL", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Over payments (Deposits) Index File 2"
                lblMsg.Refresh()

                tTable.CreateIndex("DEPOSIT_DEPID", "DEPID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Over payments (Deposits) Index File 3"
                lblMsg.Refresh()

                tTable.CreateIndex("DEPOSIT_PAYTYPE", "PAYTYPE", False, False)

                tTable.Post()
                tTable.Close()

                ' DEPOSIT has seven characters, so UpDateIndDate runs it through FillInSpace with
                ' width 8 before the lookup. It is in the box list, so its boxes update here.
                UpDateIndDate("DEPOSIT")
                PBar.PerformStep()
            End If

            ' INTEREST has two indexes with Step 50 and three calls, 3 × 50 = 150.
            PBar.Step = 50
            PBar.Value = 0
            PBar.Text = "Interest Charges File"

            If OpenExcFile("INTEREST") = True Then
                PBar.PerformStep()

                lblMsg.Text = "Indexing Interest Charges Index File 1"
                lblMsg.Refresh()

                DropIndexes("INTEREST")
                tTable.CreateIndex("INTEREST_INTID", "INTID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Interest Charges Index File 2"
                lblMsg.Refresh()

                tTable.CreateIndex("INTEREST_INVOICE", "INVOICE", False, False)

                tTable.Post()
                tTable.Close()

                ' INTEREST has eight characters and gets an INDDATE row, but it is not in
                ' UpDateIndDate's box list, so nothing on the form changes.
                UpDateIndDate("INTEREST")
                PBar.PerformStep()
            End If

        End If

        ' ESTIMATE has six indexes, and 100 / 6 ≈ 17. Its seven calls give 7 × 17 = 119.
        If ChkEstimate.Checked = True Then
            PBar.Step = 17
            PBar.Value = 0
            PBar.Text = "Estimates Header File"

            If OpenExcFile("ESTIMATE") Then
                PBar.PerformStep()

                lblMsg.Text = "Indexing Estimates Header Index File 1"
                lblMsg.Refresh()

                DropIndexes("ESTIMATE")
                ' COMPANY leads and ESTNUM ends the key, so estimates for one company and customer
                ' stay in estimate-number order.
                tTable.CreateIndex("ESTIMATE_COMPANY", "COMPANY;CUST_ID;ESTNUM", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Estimates Header Index File 2"
                lblMsg.Refresh()

                ' CUST_ID then ESTNUM is the customer-first key with no company in front.
                tTable.CreateIndex("ESTIMATE_CUSTEST", "CUST_ID;ESTNUM", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Estimates Header Index File 3"
                lblMsg.Refresh()

                tTable.CreateIndex("ESTIMATE_ESTNUM", "ESTNUM", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Estimates Header Index File 4"
                lblMsg.Refresh()

                tTable.CreateIndex("ESTIMATE_PHONE", "PHONE;CUST_ID;ESTNUM", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Estimates Header Index File 5"
                lblMsg.Refresh()

                ' INVOICE leads, so the estimates tied to one invoice group together, split by
                ' customer and then estimate number.
                tTable.CreateIndex("ESTIMATE_INVOICE", "INVOICE;CUST_ID;ESTNUM", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Estimates Header Index File 6"
                lblMsg.Refresh()

                ' TRUCKID then ESTNUM lists one truck's estimates in estimate order.
                tTable.CreateIndex("ESTIMATE_TRUCKID", "TRUCKID;ESTNUM", False, False)


                tTable.Post()
                tTable.Close()

                ' ESTIMATE has eight characters, so it reaches UpDateIndDate's lookup without
                ' FillInSpace. The estimate boxes update here.
                UpDateIndDate("ESTIMATE")
                PBar.PerformStep()
            End If
        End If

        If ChkInvoice.Checked = True Then
            ' INVOICE has nineteen indexes with a Step of 5. It makes twenty calls (the open,
            ' eighteen between indexes and the final one), 20 × 5 = 100, so a bar with a Maximum
            ' of 100 ends exactly full.
            PBar.Step = 5
            PBar.Value = 0
            PBar.Text = "Invoice Header"

            If OpenExcFile("INVOICE") Then
                PBar.PerformStep()

                lblMsg.Text = "Indexing Invoice Header Index File 1"
                lblMsg.Refresh()
                DropIndexes("INVOICE")
                ' COMPANY, CUST_ID, INVOICE has the same layout as ESTIMATE_COMPANY, with the
                ' invoice number last.
                tTable.CreateIndex("INVOICE_COMPANY", "COMPANY;CUST_ID;INVOICE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Header Index File 2"
                lblMsg.Refresh()

                ' The key leads with INVDATE, so this index orders invoices by date first, then by
                ' customer and invoice number.
                tTable.CreateIndex("INVOICE_CUSTDATE", "INVDATE;CUST_ID;INVOICE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Header Index File 3"
                lblMsg.Refresh()

                tTable.CreateIndex("INVOICE_CUSTINV", "CUST_ID;INVOICE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Header Index File 4"
                lblMsg.Refresh()

                ' The filter columns lead (BADDEBT, then ASOFBD) and INVOICE ends the key. Rows
                ' sharing the leading values therefore stay in invoice order. INVOICE_PAIDBD below
                ' does the same with BDPAID.
                tTable.CreateIndex("INVOICE_FROMBD", "BADDEBT;ASOFBD;CUST_ID;INVOICE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Header Index File 5"
                lblMsg.Refresh()

                ' INVOICE alone gives a direct lookup by invoice number.
                tTable.CreateIndex("INVOICE_INVOICE", "INVOICE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Header Index File 6"
                lblMsg.Refresh()

                tTable.CreateIndex("INVOICE_PAIDBD", "BADDEBT;BDPAID;CUST_ID;INVOICE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Header Index File 7"
                lblMsg.Refresh()

                tTable.CreateIndex("INVOICE_PHONE", "PHONE;CUST_ID;INVOICE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Header Index File 8"
                lblMsg.Refresh()

                ' STATUS leads, so invoices that share a status come out grouped by customer.
                tTable.CreateIndex("INVOICE_STATUS", "STATUS;CUST_ID;INVOICE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Header Index File 9"
                lblMsg.Refresh()

                tTable.CreateIndex("INVOICE_TRUCKID", "TRUCKID;INVOICE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Header Index File 10"
                lblMsg.Refresh()

                ' ORDERNUM alone keys this index, as it does on WORDER, DECINV and EMPHOURS.
                tTable.CreateIndex("INVOICE_ORDERNUM", "ORDERNUM", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Header Index File 11"
                lblMsg.Refresh()

                ' CUST_ID, DUEDATE, INVOICE lists one customer's invoices by due date.
                tTable.CreateIndex("INVOICE_CUSTDUE", "CUST_ID;DUEDATE;INVOICE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Header Index File 12"
                lblMsg.Refresh()

                tTable.CreateIndex("INVOICE_UNITNO", "UNITNO;INVOICE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Header Index File 13"
                lblMsg.Refresh()

                ' DESC(INVOICE) puts the highest invoice number first for each plate. REGNO, SIXID
                ' and VEH_ID below follow the same rule.
                tTable.CreateIndex("INVOICE_PLATENO", "PLATENO;DESC(INVOICE)", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Header Index File 14"
                lblMsg.Refresh()

                tTable.CreateIndex("INVOICE_REGNO", "REGNO;DESC(INVOICE)", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Header Index File 15"
                lblMsg.Refresh()

                tTable.CreateIndex("INVOICE_SIXID", "SIXID;DESC(INVOICE)", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Header Index File 16"
                lblMsg.Refresh()

                tTable.CreateIndex("INVOICE_VEHID", "VEH_ID;DESC(INVOICE)", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Header Index File 17"
                lblMsg.Refresh()

                ' CUST_ID, UNITNO and INVDATE lead, so one customer's unit history comes out by
                ' date, with the invoice number breaking ties.
                tTable.CreateIndex("INVOICE_UNITCUST", "CUST_ID;UNITNO;INVDATE;INVOICE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Header Index File 18"
                lblMsg.Refresh()

                ' LEINID alone keys this index.
                tTable.CreateIndex("INVOICE_LEINID", "LEINID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Header Index File 19"
                lblMsg.Refresh()

                ' GLCODE then INVOICE. GCODE below is also indexed on GLCODE.
                tTable.CreateIndex("INVOICE_GLCODE", "GLCODE;INVOICE", False, False)

                tTable.Post()
                tTable.Close()

                ' INVOICE has seven characters, so it passes through FillInSpace with width 8
                ' before UpDateIndDate looks it up. The invoice boxes update here.
                UpDateIndDate("INVOICE")
                PBar.PerformStep()
            End If

            ' INVNOTE has one index with Step 100 and two calls, so the bar is full after the
            ' open.
            PBar.Step = 100
            PBar.Value = 0
            PBar.Text = "Invoice Notes"

            If OpenExcFile("INVNOTE") Then
                PBar.PerformStep()

                lblMsg.Text = "Indexing Invoice Notes Index File 1"
                lblMsg.Refresh()

                DropIndexes("INVNOTE")
                ' This is the only INVNOTE index. No PerformStep comes between it and Post.
                tTable.CreateIndex("INVNOTE_INVOICE", "INVOICE", False, False)

                tTable.Post()
                tTable.Close()

                ' INVNOTE, and GCODE below, both get INDDATE rows, but neither is in
                ' UpDateIndDate's box list.
                UpDateIndDate("INVNOTE")
                PBar.PerformStep()
            End If

            PBar.Step = 100
            PBar.Value = 0
            PBar.Text = "Invoice GL Code"

            If OpenExcFile("GCODE") Then
                PBar.PerformStep()

                lblMsg.Text = "Indexing Invoice GL Codes Index File 1"
                lblMsg.Refresh()

                DropIndexes("GCODE")
                tTable.CreateIndex("GCODE_GLCODE", "GLCODE", False, False)

                tTable.Post()
                tTable.Close()

                UpDateIndDate("GCODE")
                PBar.PerformStep()
            End If

            ' SUBLET has four indexes, Step 25 and five calls, 5 × 25 = 125.
            PBar.Step = 25
            PBar.Value = 0
            PBar.Text = "Invoice Sublet"

            If OpenExcFile("SUBLET") Then
                PBar.PerformStep()

                lblMsg.Text = "Indexing Invoice Sublet Index File 1"
                lblMsg.Refresh()

                DropIndexes("SUBLET")
                tTable.CreateIndex("SUBLET_INVOICE", "INVOICE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Sublet Index File 2"
                lblMsg.Refresh()

                ' VENDOR, SUBDATE, INVOICE lists one vendor's sublets by date. SUBLET_SUBDATE
                ' below puts the first two columns the other way round.
                tTable.CreateIndex("SUBLET_VENDOR", "VENDOR;SUBDATE;INVOICE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Sublet Index File 3"
                lblMsg.Refresh()

                tTable.CreateIndex("SUBLET_SUBDATE", "SUBDATE;VENDOR", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Sublet Index File 4"
                lblMsg.Refresh()

                tTable.CreateIndex("SUBLET_SUBLETNO", "SUBLETNO", False, False)

                tTable.Post()
                tTable.Close()

                ' SUBLET makes no UpDateIndDate call.
                PBar.PerformStep()
            End If
        End If

        If ChkEstLab.Checked = True Then
            ' ESTLAB has three indexes, Step 33 and four calls, 4 × 33 = 132.
            PBar.Step = 33
            PBar.Value = 0
            ' IIf evaluates both branches and returns Object, and & turns the result into text.
            ' Only the wording shown follows RetIsItUS. Table and index names stay as written
            ' whichever spelling is picked.
            PBar.Text = "Estimates " &
               IIf(RetIsItUS() = True, "Labor", "Labour") & " File"

            If OpenExcFile("ESTLAB") Then
                PBar.PerformStep()
                ' RetIsItUS is called again for each label line, so the wording is worked out each
                ' time rather than once for the table.
                lblMsg.Text = "Indexing Estimates " & _
                              IIf(RetIsItUS() = True, "Labor", "Labour") & " Index File 1"
                lblMsg.Refresh()

                DropIndexes("ESTLAB")
                tTable.CreateIndex("ESTLAB_DETID", "DETID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Estimates " & _
                              IIf(RetIsItUS() = True, "Labor", "Labour") & " Index File 2"
                lblMsg.Refresh()

                tTable.CreateIndex("ESTLAB_ESTNUM", "ESTNUM", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Estimates " & _
                              IIf(RetIsItUS() = True, "Labor", "Labour") & " Index File 3"
                lblMsg.Refresh()

                tTable.CreateIndex("ESTLAB_LABNO", "LABNO", False, False)

                tTable.Post()
                tTable.Close()

                ' ESTLAB has six characters, so UpDateIndDate runs it through FillInSpace with
                ' width 8 and then updates the estimate-labour boxes.
                UpDateIndDate("ESTLAB")
                PBar.PerformStep()
            End If
        End If

        If ChkEstPart.Checked = True Then
            ' ESTPART has the same shape as ESTLAB: three indexes, Step 33 and four calls, 132.
            PBar.Step = 33
            PBar.Value = 0
            PBar.Text = "Estimates Parts File"

            If OpenExcFile("ESTPART") Then
                PBar.PerformStep()

                lblMsg.Text = "Indexing Estimates Parts Index File 1"
                lblMsg.Refresh()

                DropIndexes("ESTPART")
                tTable.CreateIndex("ESTPART_DETID", "DETID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Estimates Parts Index File 2"
                lblMsg.Refresh()

                tTable.CreateIndex("ESTPART_ESTNUM", "ESTNUM", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Estimates Parts Index File 3"
                lblMsg.Refresh()

                tTable.CreateIndex("ESTPART_PARTNO", "PARTNO", False, False)

                tTable.Post()
                tTable.Close()

                ' ESTPART has seven characters and passes through FillInSpace before the lookup.
                ' Its boxes update here.
                UpDateIndDate("ESTPART")
                PBar.PerformStep()
            End If
        End If

        If ChkInAdj.Checked = True Then
            ' INADJ has seven indexes, and 100 / 7 ≈ 14. Its eight calls give 8 × 14 = 112.
            PBar.Step = 14
            PBar.Value = 0
            PBar.Text = "Parts Inventory Adjustments"

            If OpenExcFile("INADJ") Then
                PBar.PerformStep()

                lblMsg.Text = "Indexing Parts Inventory Adjustments Index File 1"
                lblMsg.Refresh()

                DropIndexes("INADJ")
                tTable.CreateIndex("INADJ_ADJID", "ADJID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Parts Inventory Adjustments Index File 2"
                lblMsg.Refresh()

                ' PARTNO, DATEREC, VENDOR lists one part's adjustments by date. INADJ_VENDPV below
                ' starts from the vendor instead.
                tTable.CreateIndex("INADJ_PARTDV", "PARTNO;DATEREC;VENDOR", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Parts Inventory Adjustments Index File 3"
                lblMsg.Refresh()

                tTable.CreateIndex("INADJ_VENDPV", "VENDOR;PARTNO;DATEREC", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Parts Inventory Adjustments Index File 4"
                lblMsg.Refresh()

                tTable.CreateIndex("INADJ_PONUM", "PONUM", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Parts Inventory Adjustments Index File 5"
                lblMsg.Refresh()

                tTable.CreateIndex("INADJ_PODETID", "PODETID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Parts Inventory Adjustments Index File 6"
                lblMsg.Refresh()
                ' The key groups one vendor's payable invoices together, with PAYABLEPOSTED last
                ' so posted and unposted rows for the same invoice sit side by side.
                tTable.CreateIndex("INADJ_VENPAYABLEINVOICE", "VENDOR;PAYABLEINVOICE;PAYABLEPOSTED", _
                                   False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Parts Inventory Adjustments Index File 7"
                lblMsg.Refresh()
                ' PAYABLEPOSTED then PAYINVBLANK groups rows by those two columns alone.
                tTable.CreateIndex("INADJ_POSTBLANK", "PAYABLEPOSTED;PAYINVBLANK", False, False)

                tTable.Post()
                tTable.Close()

                ' INADJ has five characters and passes through FillInSpace with width 8 before
                ' UpDateIndDate finds or inserts its row.
                UpDateIndDate("INADJ")
                PBar.PerformStep()
            End If
        End If

        If ChkPO.Checked = True Then
            ' PO has six indexes, Step 17 and seven calls, 7 × 17 = 119.
            PBar.Step = 17
            PBar.Value = 0
            PBar.Text = "Parts Purchase Orders"

            If OpenExcFile("PO") Then
                PBar.PerformStep()

                lblMsg.Text = "Indexing Parts Purchase Orders Index File 1"
                lblMsg.Refresh()

                DropIndexes("PO")
                tTable.CreateIndex("PO_PONUM", "PONUM", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Parts Purchase Orders Index File 2"
                lblMsg.Refresh()

                tTable.CreateIndex("PO_VENDOR", "VENDOR;PONUM", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Parts Purchase Orders Index File 3"
                lblMsg.Refresh()

                ' COMPLETE leads, so orders are split by that column first and then by vendor.
                tTable.CreateIndex("PO_COMPLETE", "COMPLETE;VENDOR", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Parts Purchase Orders Index File 4"
                lblMsg.Refresh()

                ' PODATE leads, so orders come out by date, then by vendor and number.
                tTable.CreateIndex("PO_PODATE", "PODATE;VENDOR;PONUM", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Parts Purchase Orders Index File 5"
                lblMsg.Refresh()

                tTable.CreateIndex("PO_PAYID", "PAYID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Parts Purchase Orders Index File 6"
                lblMsg.Refresh()

                tTable.CreateIndex("PO_INVOICE", "INVOICE", False, False)

                tTable.Post()
                tTable.Close()

                ' PO has two characters, so UpDateIndDate runs it through FillInSpace with width 8
                ' before the lookup. PO is in its box list.
                UpDateIndDate("PO")
                PBar.PerformStep()
            End If

            ' PODET has seven indexes with Step 17. It makes eight calls, 8 × 17 = 136.
            PBar.Step = 17
            PBar.Value = 0
            PBar.Text = "Parts Purchase Orders Detail"

            If OpenExcFile("PODET") = True Then
                PBar.PerformStep()

                lblMsg.Text = "Indexing Parts Purchase Orders Detail Index File 1"
                lblMsg.Refresh()

                DropIndexes("PODET")
                ' The four compound PODET keys rotate the same columns, so each of PONUM, VENDOR,
                ' COMPLETE and PARTNO can lead a lookup.
                tTable.CreateIndex("PODET_PONUM", "PONUM;VENDOR;PARTNO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Parts Purchase Orders Detail Index File 2"
                lblMsg.Refresh()

                tTable.CreateIndex("PODET_VENDOR", "VENDOR;PARTNO;PONUM;COMPLETE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Parts Purchase Orders Detail Index File 3"
                lblMsg.Refresh()

                tTable.CreateIndex("PODET_COMPLETE", "COMPLETE;VENDOR;PARTNO;PONUM", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Parts Purchase Orders Detail Index File 4"
                lblMsg.Refresh()

                tTable.CreateIndex("PODET_PARTNO", "PARTNO;VENDOR;COMPLETE;PONUM", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Parts Purchase Orders Detail Index File 5"
                lblMsg.Refresh()

                tTable.CreateIndex("PODET_PODETID", "PODETID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Parts Purchase Orders Detail Index File 6"
                lblMsg.Refresh()

                tTable.CreateIndex("PODET_INVOICE", "INVOICE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Parts Purchase Orders Detail Index File 7"
                lblMsg.Refresh()

                tTable.CreateIndex("PODET_ORDERNUM", "ORDERNUM", False, False)

                tTable.Post()
                tTable.Close()

                ' PODET makes no UpDateIndDate call.
                PBar.PerformStep()
            End If

        End If

        If ChkInvLab.Checked = True Then
            ' The Step here is 34. With four calls that gives 4 × 34 = 136.
            PBar.Step = 34
            PBar.Value = 0
            PBar.Text = "Invoice Detail - " &
                        IIf(RetIsItUS() = True, "Labor", "Labour")

            If OpenExcFile("INVLAB") Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Detail - " & IIf(RetIsItUS() = True, "Labor", _
                                                                 "Labour") & " Index File 1"
                lblMsg.Refresh()

                DropIndexes("INVLAB")
                tTable.CreateIndex("INVLAB_DETID", "DETID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Detail - " & IIf(RetIsItUS() = True, "Labor", _
                                                                 "Labour") & " Index File 2"
                lblMsg.Refresh()

                tTable.CreateIndex("INVLAB_INVOICE", "INVOICE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Detail - " & IIf(RetIsItUS() = True, "Labor", _
                                                                 "Labour") & " Index File 3"
                lblMsg.Refresh()

                ' LABNO then INVDATE lists the rows for one LABNO by INVDATE.
                tTable.CreateIndex("INVLAB_LABNO", "LABNO;INVDATE", False, False)

                tTable.Post()
                tTable.Close()

                ' INVLAB has six characters and passes through FillInSpace before UpDateIndDate
                ' updates its boxes.
                UpDateIndDate("INVLAB")
                PBar.PerformStep()
            End If
        End If

        If ChkInvPart.Checked = True Then
            ' INVPART has four indexes, Step 25 and five calls, 5 × 25 = 125.
            PBar.Step = 25
            PBar.Value = 0
            PBar.Text = "Invoice Detail - Parts"

            If OpenExcFile("INVPART") Then
                PBar.PerformStep()

                lblMsg.Text = "Indexing Invoice Detail - Parts Index File 1"
                lblMsg.Refresh()

                DropIndexes("INVPART")
                tTable.CreateIndex("INVPART_DETID", "DETID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Detail - Parts Index File 2"
                lblMsg.Refresh()

                tTable.CreateIndex("INVPART_INVOICE", "INVOICE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Detail - Parts Index File 3"
                lblMsg.Refresh()

                ' PARTNO then INVDATE lists one part's rows by date, as INVLAB_LABNO does for
                ' LABNO.
                tTable.CreateIndex("INVPART_PARTNO", "PARTNO;INVDATE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Detail - Parts Index File 4"
                lblMsg.Refresh()

                tTable.CreateIndex("INVPART_PARTGROUP", "INVOICE;PARTGROUP;DETID", False, False)

                tTable.Post()
                tTable.Close()

                ' INVPART has seven characters, passes through FillInSpace, and is in
                ' UpDateIndDate's list.
                UpDateIndDate("INVPART")
                PBar.PerformStep()
            End If

        End If

        If ChkPaytype.Checked = True Then
            ' PAYTYPE has one index, Step 100 and two calls, so the bar is full after the open.
            PBar.Step = 100
            PBar.Value = 0
            PBar.Text = "Payment Type"

            If OpenExcFile("PAYTYPE") Then
                PBar.PerformStep()

                lblMsg.Text = "Indexing Payment Type Index File 1"
                lblMsg.Refresh()

                DropIndexes("PAYTYPE")
                tTable.CreateIndex("PAYTYPE_PAYTYPE", "PAYTYPE", False, False)

                tTable.Post()
                tTable.Close()

                ' PAYTYPE has seven characters and passes through FillInSpace before the lookup.
                UpDateIndDate("PAYTYPE")
                PBar.PerformStep()

            End If
        End If

        If ChkLabour.Checked = True Then
            ' LABOUR has one index, Step 100 and three calls, 3 × 100 = 300.
            PBar.Step = 100
            PBar.Value = 0
            ' RetIsItUS changes the bar text only. The table opened below is LABOUR under either
            ' spelling.
            PBar.Text = IIf(RetIsItUS() = True, "Labor", "Labour") & "Table"

            If OpenExcFile("LABOUR") Then
                PBar.PerformStep()

                lblMsg.Text = "Indexing " & IIf(RetIsItUS() = True, "Labor", "Labour") & " Table Index File 1"
                lblMsg.Refresh()

                DropIndexes("LABOUR")
                tTable.CreateIndex("LABOUR_LABNO", "LABNO", False, False)

                ' One step follows the only index and another follows UpDateIndDate, so LABOUR
                ' makes three calls.
                PBar.PerformStep()

                tTable.Post()
                tTable.Close()

                ' LABOUR has six characters and passes through FillInSpace before UpDateIndDate.
                ' The box it updates sits beside the Labor or Labour label set in Load.
                UpDateIndDate("LABOUR")
                PBar.PerformStep()
            End If

            ' LABPART has four indexes, Step 25 and five calls, 5 × 25 = 125.
            PBar.Step = 25
            PBar.Value = 0
            PBar.Text = IIf(RetIsItUS() = True, "Labor", "Labour") & " - Parts Table"

            If OpenExcFile("LABPART") Then
                PBar.PerformStep()

                lblMsg.Text = "Indexing " & IIf(RetIsItUS() = True, "Labor", "Labour") & " - Parts Table Index File 1"
                lblMsg.Refresh()

                DropIndexes("LABPART")
                tTable.CreateIndex("LABPART_LABNO", "LABNO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing " & IIf(RetIsItUS() = True, "Labor", "Labour") & " - Parts Table Index File 2"
                lblMsg.Refresh()
                tTable.CreateIndex("LABPART_PARTNO", "PARTNO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing " & IIf(RetIsItUS() = True, "Labor", "Labour") & " - Parts Table Index File 3"
                lblMsg.Refresh()
                tTable.CreateIndex("LABPART_LABPARTID", "LABPARTID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing " & IIf(RetIsItUS() = True, "Labor", "Labour") & " - Parts Table Index File 4"
                lblMsg.Refresh()

                ' LABNO then PARTNO. The separate LABPART_LABNO and LABPART_PARTNO indexes above
                ' cover each column on its own.
                tTable.CreateIndex("LABPART_LABPARTNO", "LABNO;PARTNO", False, False)

                tTable.Post()
                tTable.Close()

                ' LABPART makes no UpDateIndDate call.
                PBar.PerformStep()
            End If
        End If

        If ChkParts.Checked = True Then

            ' PARTS has eight indexes, and 100 / 8 = 12.5, kept as 12. Its ten calls give 10 × 12
            ' = 120.
            PBar.Step = 12
            PBar.Value = 0
            PBar.Text = "Parts Inventory File"

            If OpenExcFile("PARTS") Then
                PBar.PerformStep()

                lblMsg.Text = "Indexing Parts Inventory Index File 1"
                lblMsg.Refresh()

                DropIndexes("PARTS")
                ' BARCODE then PARTNO, so a barcode shared by two parts still lists both, in part
                ' order.
                tTable.CreateIndex("PARTS_BARCODE", "BARCODE;PARTNO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Parts Inventory Index File 2"
                lblMsg.Refresh()

                tTable.CreateIndex("PARTS_PARTNO", "PARTNO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Parts Inventory Index File 3"
                lblMsg.Refresh()

                ' FACTPARTNO leads. The PARTNO that follows splits entries that share a factory
                ' number.
                tTable.CreateIndex("PARTS_FACTORY", "FACTPARTNO;PARTNO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Parts Inventory Index File 4"
                lblMsg.Refresh()

                tTable.CreateIndex("PARTS_ACTIVE", "ACTIVE;PARTNO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Parts Inventory Index File 5"
                lblMsg.Refresh()

                tTable.CreateIndex("PARTS_LASTDATE", "LASTDATE;PARTNO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Parts Inventory Index File 6"
                lblMsg.Refresh()

                tTable.CreateIndex("PARTS_CATCODE", "CATCODE;PARTNO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Parts Inventory Index File 7"
                lblMsg.Refresh()

                ' Primary and unique, so PARTID may not hold duplicates. PARTS_ACT is created
                ' after it, so if it fails, PARTS_ACT is not built and Post, Close and
                ' UpDateIndDate for PARTS do not run.
                tTable.CreateIndex("PK_PARTID", "PARTID", True, True)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Parts Inventory Index File 8"
                lblMsg.Refresh()

                ' ACTIVE then CATCODE. PARTS_ACTIVE above pairs ACTIVE with PARTNO instead.
                tTable.CreateIndex("PARTS_ACT", "ACTIVE;CATCODE", False, False)
                PBar.PerformStep()

                tTable.Post()
                tTable.Close()

                ' PARTS has five characters and passes through FillInSpace. Its boxes update here.
                UpDateIndDate("PARTS")
                PBar.PerformStep()

            End If

            ' CROSSPART has four indexes, Step 25 and six calls, 6 × 25 = 150.
            PBar.Step = 25
            PBar.Value = 0
            PBar.Text = "Parts Cross Reference File"

            If OpenExcFile("CROSSPART") = True Then
                PBar.PerformStep()

                lblMsg.Text = "Indexing Parts Cross Reference Index File 1"
                lblMsg.Refresh()

                DropIndexes("CROSSPART")
                tTable.CreateIndex("CROSSPART_PARTNO", "PARTNO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Parts Cross Reference Index File 2"
                lblMsg.Refresh()

                tTable.CreateIndex("CROSSPART_CPARTNO", "CPARTNO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Parts Cross Reference Index File 3"
                lblMsg.Refresh()

                tTable.CreateIndex("CROSSPART_CROSSID", "CROSSID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Parts Cross Reference Index File 4"
                lblMsg.Refresh()

                ' PARTNO then CPARTNO lets a pair be found with both columns at once.
                tTable.CreateIndex("CROSSPART_PARTCROSS", "PARTNO;CPARTNO", False, False)
                PBar.PerformStep()

                tTable.Post()
                tTable.Close()
                ' CROSSPART makes no UpDateIndDate call.
                PBar.PerformStep()
            End If

            ' PARTCAT has one index, Step 100 and three calls, and it writes no INDDATE row.
            PBar.Step = 100
            PBar.Value = 0
            PBar.Text = "Parts Inventory Category File"

            If OpenExcFile("PARTCAT") = True Then
                PBar.PerformStep()

                lblMsg.Text = "Indexing Parts Inventory Category Index File 1"
                lblMsg.Refresh()

                DropIndexes("PARTCAT")
                tTable.CreateIndex("PARTCAT_CATCODE", "CATCODE", False, False)
                PBar.PerformStep()

                tTable.Post()
                tTable.Close()
                PBar.PerformStep()
            End If

            ' PARTPIC has the same shape as PARTCAT: one index, Step 100, three calls and no
            ' INDDATE row.
            PBar.Step = 100
            PBar.Value = 0
            PBar.Text = "Parts Inventory Image File"

            If OpenExcFile("PARTPIC") = True Then
                PBar.PerformStep()

                lblMsg.Text = "Indexing Parts Inventory Image Index File 1"
                lblMsg.Refresh()

                DropIndexes("PARTPIC")
                tTable.CreateIndex("PARTPIC_PARTNO", "PARTNO", False, False)
                PBar.PerformStep()

                tTable.Post()
                tTable.Close()
                PBar.PerformStep()
            End If

        End If

        If ChkTrans.Checked = True Then
            ' TRANS has six indexes, Step 17 and seven calls, 7 × 17 = 119.
            PBar.Step = 17
            PBar.Value = 0
            PBar.Text = "A/R Transaction Header"

            If OpenExcFile("TRANS") Then
                PBar.PerformStep()

                lblMsg.Text = "Indexing A/R Transactions Header Index File 1"
                lblMsg.Refresh()

                DropIndexes("TRANS")
                ' CUST_ID, INVOICE, TRANSTYPE groups a customer's transactions by invoice, then by
                ' type.
                tTable.CreateIndex("TRANS_CUSTID", "CUST_ID;INVOICE;TRANSTYPE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing A/R Transactions Header Index File 2"
                lblMsg.Refresh()

                tTable.CreateIndex("TRANS_INVOICE", "INVOICE;TRANSTYPE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Transactions Header Index File 3"
                lblMsg.Refresh()

                tTable.CreateIndex("TRANS_PAYTYPE", "PAYTYPE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Transactions Header Index File 4"
                lblMsg.Refresh()

                tTable.CreateIndex("TRANS_TRANSNO", "TRANSNO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Transactions Header Index File 5"
                lblMsg.Refresh()

                tTable.CreateIndex("TRANS_TRANSTYPE", "TRANSTYPE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Transactions Header Index File 6"
                lblMsg.Refresh()

                ' TRANSDATE leads, so transactions come out by date, then by customer and invoice.
                tTable.CreateIndex("TRANS_TDATECUST", "TRANSDATE;CUST_ID;INVOICE", False, False)

                tTable.Post()
                tTable.Close()

                ' TRANS has five characters and passes through FillInSpace. TRANS is in
                ' UpDateIndDate's box list.
                UpDateIndDate("TRANS")
                PBar.PerformStep()
            End If

            ' OFFSET has five indexes, and 100 / 5 = 20. Its six calls give 6 × 20 = 120.
            PBar.Step = 20
            PBar.Value = 0
            PBar.Text = "A/R Transaction Detail"

            If OpenExcFile("OFFSET") Then
                PBar.PerformStep()

                lblMsg.Text = "Indexing A/R Transactions Detail Index File 1"
                lblMsg.Refresh()

                DropIndexes("OFFSET")
                tTable.CreateIndex("OFFSET_CUSTID", "CUST_ID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing A/R Transactions Detail Index File 2"
                lblMsg.Refresh()

                tTable.CreateIndex("OFFSET_TRANSNO", "TRANSNO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Transactions Detail Index File 3"
                lblMsg.Refresh()

                tTable.CreateIndex("OFFSET_TRANSTYPE", "TRANSTYPE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Transactions Detail Index File 4"
                lblMsg.Refresh()

                tTable.CreateIndex("OFFSET_INVOICE", "INVOICE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Transactions Detail Index File 5"
                lblMsg.Refresh()

                tTable.CreateIndex("OFFSET_OFFNUM", "OFFNUM", False, False)

                tTable.Post()
                tTable.Close()

                ' OFFSET makes no UpDateIndDate call.
                PBar.PerformStep()
            End If

            ' REOPEN has three indexes, Step 33 and four calls, 4 × 33 = 132.
            PBar.Step = 33
            PBar.Value = 0
            PBar.Text = "Invoice Re-Open Data"

            If OpenExcFile("REOPEN") Then
                PBar.PerformStep()

                lblMsg.Text = "Indexing Invoice Re-Open Index File 1"
                lblMsg.Refresh()

                DropIndexes("REOPEN")
                tTable.CreateIndex("REOPEN_INVOICE", "INVOICE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Re-Open Index File 2"
                lblMsg.Refresh()

                tTable.CreateIndex("REOPEN_REOPENID", "REOPENID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Invoice Re-Open Index File 3"
                lblMsg.Refresh()

                ' INVOICE then TRANSDATE lists one invoice's re-opens by date.
                tTable.CreateIndex("REOPEN_INVTRANS", "INVOICE;TRANSDATE", False, False)

                tTable.Post()
                tTable.Close()
                ' REOPEN makes no UpDateIndDate call.
                PBar.PerformStep()
            End If

        End If

        If ChkStaff.Checked = True Then

            ' STAFF makes four PerformStep calls, so the bar ends this table at 4 × 17 = 68.
            PBar.Step = 17
            PBar.Value = 0
            PBar.Text = "Employee File"

            If OpenExcFile("STAFF") Then
                PBar.PerformStep()

                lblMsg.Text = "Indexing Employee Index File 1"
                lblMsg.Refresh()

                DropIndexes("STAFF")
                tTable.CreateIndex("STAFF_ID", "ID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Employee Index File 2"
                lblMsg.Refresh()

                ' LASTNAME, FIRSTNAME, SINNO sorts staff by name, and SINNO splits equal names.
                tTable.CreateIndex("STAFF_LASTNAME", "LASTNAME;FIRSTNAME;SINNO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Employee Index File 3"
                lblMsg.Refresh()

                tTable.CreateIndex("STAFF_SINNO", "SINNO", False, False)

                tTable.Post()
                tTable.Close()

                ' STAFF has five characters, passes through FillInSpace, and is in UpDateIndDate's
                ' list.
                UpDateIndDate("STAFF")
                PBar.PerformStep()
            End If

            ' EMPNOTE has two indexes with Step 50 and three calls, 3 × 50 = 150.
            PBar.Step = 50
            PBar.Value = 0
            PBar.Text = "Employee Notes File"

            If OpenExcFile("EMPNOTE") Then
                PBar.PerformStep()

                lblMsg.Text = "Indexing Employee Notes Index File 1"
                lblMsg.Refresh()

                DropIndexes("EMPNOTE")
                tTable.CreateIndex("EMPNOTE_EMPNOTEID", "EMPNOTEID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Employee Notes Index File 2"
                lblMsg.Refresh()

                ' STAFFID leads, then NOTEDATE, so one employee's notes come out in date order,
                ' with EMPNOTEID breaking ties.
                tTable.CreateIndex("EMPNOTE_STAFFID", "STAFFID;NOTEDATE;EMPNOTEID", False, False)

                tTable.Post()
                tTable.Close()

                ' EMPNOTE gets an INDDATE row, but it has no boxes in UpDateIndDate.
                UpDateIndDate("EMPNOTE")
                PBar.PerformStep()
            End If

            ' EMPHOURS has six indexes, Step 17 and seven calls, 7 × 17 = 119.
            PBar.Step = 17
            PBar.Value = 0
            PBar.Text = "Employee Hours File"

            If OpenExcFile("EMPHOURS") Then
                PBar.PerformStep()

                lblMsg.Text = "Indexing Employee Hours Index File 1"
                lblMsg.Refresh()

                DropIndexes("EMPHOURS")
                ' One employee's hours come out by HOURDATE, and within a day by INVOICE.
                tTable.CreateIndex("EMPHOURS_EMPID", "EMPID;HOURDATE;INVOICE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Employee Hours Index File 2"
                lblMsg.Refresh()

                tTable.CreateIndex("EMPHOURS_EHID", "EHID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Employee Hours Index File 3"
                lblMsg.Refresh()

                ' INVOICE then EMPID groups the hours on one invoice by employee.
                tTable.CreateIndex("EMPHOURS_INVOICE", "INVOICE;EMPID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Employee Hours Index File 4"
                lblMsg.Refresh()

                tTable.CreateIndex("EMPHOURS_DETID", "DETID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Employee Hours Index File 5"
                lblMsg.Refresh()

                ' HOURDATE then EMPID lists all hours by day, across every employee.
                tTable.CreateIndex("EMPHOURS_HOURDATE", "HOURDATE;EMPID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Employee Hours Index File 6"
                lblMsg.Refresh()

                tTable.CreateIndex("EMPHOURS_ORDERNUM", "ORDERNUM", False, False)

                tTable.Post()
                tTable.Close()

                ' EMPHOURS makes no UpDateIndDate call.
                PBar.PerformStep()
            End If
        End If

        If ChkVendor.Checked = True Then
            ' VENDOR has two indexes with Step 50 and three calls, 3 × 50 = 150.
            PBar.Step = 50
            PBar.Value = 0
            PBar.Text = "A/P Vendor"

            If OpenExcFile("VENDOR") Then
                PBar.PerformStep()

                lblMsg.Text = "Indexing A/P Vendor Index File 1"
                lblMsg.Refresh()

                DropIndexes("VENDOR")
                tTable.CreateIndex("VENDOR_VENDOR", "VENDOR", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing A/P Vendor Inde Index File 2"
                lblMsg.Refresh()

                tTable.CreateIndex("VENDOR_NAME", "NAME", False, False)

                tTable.Post()
                tTable.Close()

                ' VENDOR has six characters, passes through FillInSpace, and is in the box list.
                UpDateIndDate("VENDOR")
                PBar.PerformStep()
            End If
        End If

        If ChkPayable.Checked = True Then
            ' PAYABLE has nine indexes with a Step of 12. Its ten calls give 10 × 12 = 120.
            PBar.Step = 12
            PBar.Value = 0
            PBar.Text = "A/P Payables"

            If OpenExcFile("PAYABLE") Then
                PBar.PerformStep()

                lblMsg.Text = "Indexing A/P Payables Index File 1"
                lblMsg.Refresh()

                DropIndexes("PAYABLE")
                ' INVOICENUM, VENDOR, INVDATE, so the same invoice number from two vendors stays
                ' apart.
                tTable.CreateIndex("PAYABLE_INVOICE", "INVOICENUM;VENDOR;INVDATE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing A/P Payables Index File 2"
                lblMsg.Refresh()

                ' VENDOR, STATUS, INVOICENUM groups one vendor's payables by status.
                tTable.CreateIndex("PAYABLE_VENDOR", "VENDOR;STATUS;INVOICENUM", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing A/P Payables Index File 3"
                lblMsg.Refresh()

                tTable.CreateIndex("PAYABLE_PAYID", "PAYID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing A/P Payables Index File 4"
                lblMsg.Refresh()

                tTable.CreateIndex("PAYABLE_APCODE", "APCODE;INVDATE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing A/P Payables Index File 5"
                lblMsg.Refresh()

                ' VENDOR leads, so due dates are ordered within each vendor, not across all
                ' vendors.
                tTable.CreateIndex("PAYABLE_DUEDATE", "VENDOR;DUEDATE;STATUS", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing A/P Payables Index File 6"
                lblMsg.Refresh()

                tTable.CreateIndex("PAYABLE_PONUM", "PONUM", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing A/P Payables Index File 7"
                lblMsg.Refresh()

                tTable.CreateIndex("PAYABLE_STATUS", "STATUS;VENDOR", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing A/P Payables Index File 8"
                lblMsg.Refresh()

                tTable.CreateIndex("PAYABLE_DECAL", "DECAL", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing A/P Payables Index File 9"
                lblMsg.Refresh()

                ' Primary and unique, so PAYABLEID may not hold duplicates. It is the last index,
                ' so if it fails, Post, Close and UpDateIndDate for PAYABLE do not run.
                tTable.CreateIndex("PK_PAYABLEID", "PAYABLEID", True, True)

                tTable.Post()
                tTable.Close()

                ' PAYABLE has seven characters and passes through FillInSpace before the lookup.
                UpDateIndDate("PAYABLE")
                PBar.PerformStep()
            End If
        End If

        If ChkPayCash.Checked = True Then
            ' PAYCASH has four indexes, Step 25 and five calls, 5 × 25 = 125.
            PBar.Step = 25
            PBar.Value = 0
            PBar.Text = "A/P Payables Payment File"

            If OpenExcFile("PAYCASH") Then
                PBar.PerformStep()

                lblMsg.Text = "Indexing A/P Payables Payments Index File 1"
                lblMsg.Refresh()

                DropIndexes("PAYCASH")
                tTable.CreateIndex("PAYCASH_PAYTRANS", "PAYTRANS", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing A/P Payables Payment Index File 2"
                lblMsg.Refresh()

                tTable.CreateIndex("PAYCASH_VENDOR", "VENDOR;PAYTRANS", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing A/P Payables Payment File 3"
                lblMsg.Refresh()

                tTable.CreateIndex("PAYCASH_PAYTYPE", "PAYTYPE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing A/P Payables Payment File 4"
                lblMsg.Refresh()

                ' PAYDATE then VENDOR lists payments by date across all vendors.
                tTable.CreateIndex("PAYCASH_PAYDATE", "PAYDATE;VENDOR", False, False)

                tTable.Post()
                tTable.Close()

                ' PAYCASH has seven characters, passes through FillInSpace, and is in the box
                ' list.
                UpDateIndDate("PAYCASH")
                PBar.PerformStep()
            End If

            ' PAYDET has three indexes, Step 33 and four calls, 4 × 33 = 132.
            PBar.Step = 33
            PBar.Value = 0
            PBar.Text = "A/P Payables Payment Detail File"

            If OpenExcFile("PAYDET") Then
                PBar.PerformStep()

                lblMsg.Text = "Indexing A/P Payables Payments Detail Index File 1"
                lblMsg.Refresh()

                DropIndexes("PAYDET")
                tTable.CreateIndex("PAYDET_PAYTRANS", "PAYTRANS", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing A/P Payables Payment Detail Index File 2"
                lblMsg.Refresh()

                tTable.CreateIndex("PAYDET_PAYID", "PAYID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing A/P Payables Payment Detail File 3"
                lblMsg.Refresh()

                ' INVOICENUM is the same column that PAYABLE_INVOICE leads with.
                tTable.CreateIndex("PAYDET_INVOICE", "INVOICENUM", False, False)

                tTable.Post()
                tTable.Close()

                ' PAYDET gets an INDDATE row, but it has no boxes.
                UpDateIndDate("PAYDET")
                PBar.PerformStep()
            End If
        End If


        If ChkWorder.Checked = True Then
            ' WORDER has eight indexes, Step 14 and nine calls, 9 × 14 = 126.
            PBar.Step = 14
            PBar.Value = 0
            PBar.Text = "Work Order File"

            If OpenExcFile("WORDER") Then
                PBar.PerformStep()

                lblMsg.Text = "Indexing Work Order Header Index File 1"
                lblMsg.Refresh()

                DropIndexes("WORDER")
                tTable.CreateIndex("WORDER_ORDERNUM", "ORDERNUM", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Work Order Header Index File 2"
                lblMsg.Refresh()

                tTable.CreateIndex("WORDER_INVOICE", "INVOICE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Work Order Header Index File 3"
                lblMsg.Refresh()

                tTable.CreateIndex("WORDER_CUSTID", "CUST_ID;ORDERNUM", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Work Order Header Index File 4"
                lblMsg.Refresh()

                ' COMPANY, CUST_ID, ORDERNUM has the same layout as INVOICE_COMPANY and
                ' ESTIMATE_COMPANY.
                tTable.CreateIndex("WORDER_COMPANY", "COMPANY;CUST_ID;ORDERNUM", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Work Order Header Index File 5"
                lblMsg.Refresh()

                tTable.CreateIndex("WORDER_TRUCKID", "TRUCKID;ORDERNUM", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Work Order Header Index File 6"
                lblMsg.Refresh()

                ' CUST_ID and UNITNO lead, so one customer's orders for a unit come out by
                ' ORDDATE, with ORDERNUM breaking ties.
                tTable.CreateIndex("WORDER_UNITNO", "CUST_ID;UNITNO;ORDDATE;ORDERNUM", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Work Order Header Index File 7"
                lblMsg.Refresh()

                tTable.CreateIndex("WORDER_PHONE", "PHONE;CUST_ID;ORDERNUM", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Work Order Header Index File 8"
                lblMsg.Refresh()

                tTable.CreateIndex("WORDER_GLCODE", "GLCODE", False, False)

                tTable.Post()
                tTable.Close()

                ' WORDER has six characters, passes through FillInSpace, and is in the box list.
                UpDateIndDate("WORDER")
                PBar.PerformStep()
            End If

            ' WORDDET has two indexes with Step 50 and three calls, 3 × 50 = 150.
            PBar.Step = 50
            PBar.Value = 0
            PBar.Text = "Work Order Detail File"

            If OpenExcFile("WORDDET") = True Then
                PBar.PerformStep()

                lblMsg.Text = "Indexing Work Order Detail Index File 1"
                lblMsg.Refresh()

                DropIndexes("WORDDET")
                tTable.CreateIndex("WORDDET_ORDERNUM", "ORDERNUM", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Work Order Detail Index File 2"
                lblMsg.Refresh()

                tTable.CreateIndex("WORDDET_ORDDETNUM", "ORDDETNUM", False, False)

                tTable.Post()
                tTable.Close()

                ' WORDDET, WOLAB and WOPART all get INDDATE rows, but none of them is in
                ' UpDateIndDate's box list.
                UpDateIndDate("WORDDET")
                PBar.PerformStep()

            End If

            ' WOLAB has three indexes, Step 33 and four calls, 4 × 33 = 132.
            PBar.Step = 33
            PBar.Value = 0
            PBar.Text = "Work Order " & IIf(RetIsItUS() = True, "Labor", _
                                            "Labour") & " File"

            If OpenExcFile("WOLAB") Then
                PBar.PerformStep()

                lblMsg.Text = "Indexing Work Order " & IIf(RetIsItUS() = True, "Labor", "Labour") & " Index File 1"
                lblMsg.Refresh()

                DropIndexes("WOLAB")
                tTable.CreateIndex("WOLAB_ORDERNUM", "ORDERNUM", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Work Order " & IIf(RetIsItUS() = True, "Labor", "Labour") & " Index File 2"
                lblMsg.Refresh()

                tTable.CreateIndex("WOLAB_LABNO", "LABNO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Work Order " & IIf(RetIsItUS() = True, "Labor", "Labour") & " Index File 3"
                lblMsg.Refresh()

                tTable.CreateIndex("WOLAB_DETID", "DETID", False, False)

                tTable.Post()
                tTable.Close()

                UpDateIndDate("WOLAB")
                PBar.PerformStep()
            End If

            ' WOPART has four indexes, Step 25 and five calls, 5 × 25 = 125.
            PBar.Step = 25
            PBar.Value = 0
            PBar.Text = "Work Order Parts File"

            If OpenExcFile("WOPART") Then
                PBar.PerformStep()

                lblMsg.Text = "Indexing Work Order Parts Index File 1"
                lblMsg.Refresh()

                DropIndexes("WOPART")
                tTable.CreateIndex("WOPART_ORDERNUM", "ORDERNUM", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Work Order Part Index File 2"
                lblMsg.Refresh()

                ' PARTNO then WODATE lists one part's rows by date, matching the INVPART_PARTNO
                ' layout.
                tTable.CreateIndex("WOPART_PARTNO", "PARTNO;WODATE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Work Order Parts Index File 3"
                lblMsg.Refresh()

                tTable.CreateIndex("WOPART_DETID", "DETID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Work Order Parts Index File 4"
                lblMsg.Refresh()

                ' ORDERNUM leads and DETID ends the key, so parts of one order stay grouped by
                ' PARTGROUP in detail order. INVPART_PARTGROUP keeps the same layout per invoice.
                tTable.CreateIndex("WOPART_PARTGROUP", "ORDERNUM;PARTGROUP;DETID", False, False)

                tTable.Post()
                tTable.Close()

                UpDateIndDate("WOPART")
                PBar.PerformStep()

            End If
        End If

        If ChkPartRet.Checked = True Then
            ' PARTRET has three indexes, Step 33 and four calls, 4 × 33 = 132.
            PBar.Step = 33
            PBar.Value = 0
            PBar.Text = "Part Returns Header File"

            If OpenExcFile("PARTRET") Then
                PBar.PerformStep()

                lblMsg.Text = "Indexing Part Returns Header Index File 1"
                lblMsg.Refresh()

                DropIndexes("PARTRET")
                tTable.CreateIndex("PARTRET_RETNUM", "RETNUM", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Part Returns Header Index File 2"
                lblMsg.Refresh()

                tTable.CreateIndex("PARTRET_VENDOR", "VENDOR", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Part Returns Header Index File 3"
                lblMsg.Refresh()

                tTable.CreateIndex("PARTRET_RETDATE", "RETURNDATE;VENDOR", False, False)

                tTable.Post()
                tTable.Close()

                ' PARTRET has seven characters, passes through FillInSpace, and is in the box
                ' list.
                UpDateIndDate("PARTRET")
                PBar.PerformStep()
            End If

            ' PARTRDET has five indexes, Step 20 and six calls, 6 × 20 = 120.
            PBar.Step = 20
            PBar.Value = 0
            PBar.Text = "Part Returns Detail File"

            If OpenExcFile("PARTRDET") Then
                PBar.PerformStep()

                lblMsg.Text = "Indexing Part Returns Detail Index File 1"
                lblMsg.Refresh()

                DropIndexes("PARTRDET")
                tTable.CreateIndex("PARTRDET_PARTNO", "PARTNO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Part Returns Detail Index File 2"
                lblMsg.Refresh()

                tTable.CreateIndex("PARTRDET_VENDOR", "VENDOR", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Part Returns Detail Index File 3"
                lblMsg.Refresh()

                ' RETNUM, VENDOR, PARTNO lists one return's lines by vendor and then part.
                tTable.CreateIndex("PARTRDET_RETNUM", "RETNUM;VENDOR;PARTNO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Part Returns Detail Index File 4"
                lblMsg.Refresh()

                tTable.CreateIndex("PARTRDET_RETDETID", "RETDETID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Part Returns Detail Index File 5"
                lblMsg.Refresh()

                tTable.CreateIndex("PARTRDET_PONUM", "PONUM", False, False)

                tTable.Post()
                tTable.Close()

                ' PARTRDET gets an INDDATE row, but it has no boxes.
                UpDateIndDate("PARTRDET")
                PBar.PerformStep()
            End If

            ' COREADJ has five indexes, Step 20 and six calls, 6 × 20 = 120.
            PBar.Step = 20
            PBar.Value = 0
            PBar.Text = "Part Core Adjustments File"

            If OpenExcFile("COREADJ") Then
                PBar.PerformStep()

                lblMsg.Text = "Indexing Part Core Adjustments Index File 1"
                lblMsg.Refresh()

                DropIndexes("COREADJ")
                tTable.CreateIndex("COREADJ_PARTNO", "PARTNO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Part Core Adjustments Index File 2"
                lblMsg.Refresh()

                tTable.CreateIndex("COREADJ_ADJDATE", "ADJDATE;PARTNO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Part Core Adjustments Index File 3"
                lblMsg.Refresh()

                tTable.CreateIndex("COREADJ_COREADJID", "COREADJID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Part Core Adjustments Index File 4"
                lblMsg.Refresh()

                ' VENDOR, COMPLETE, PARTNO splits one vendor's adjustments by COMPLETE before
                ' part.
                tTable.CreateIndex("COREADJ_VENDOR", "VENDOR;COMPLETE;PARTNO", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Part Core Adjustments Index File 5"
                lblMsg.Refresh()

                tTable.CreateIndex("COREADJ_DETID", "DETID", False, False)

                tTable.Post()
                tTable.Close()

                ' COREADJ makes no UpDateIndDate call.
                PBar.PerformStep()
            End If

        End If

        If ChkIns.Checked = True Then

            ' INSDET has seven indexes, Step 14 and eight calls, 8 × 14 = 112.
            PBar.Step = 14
            PBar.Value = 0
            PBar.Text = "Inspection Detail File"

            If OpenExcFile("INSDET") Then
                PBar.PerformStep()

                lblMsg.Text = "Indexing Inspection Detail Index File 1"
                lblMsg.Refresh()

                DropIndexes("INSDET")
                tTable.CreateIndex("INSDET_INSID", "INSID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Inspection Detail Index File 2"
                lblMsg.Refresh()

                tTable.CreateIndex("INSDET_INSDETID", "INSDETID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Inspection Detail Index File 3"
                lblMsg.Refresh()

                ' INSID then LINENUM lists one inspection's lines in line order.
                tTable.CreateIndex("INSDET_INSLINE", "INSID;LINENUM", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Inspection Detail Index File 4"
                lblMsg.Refresh()

                tTable.CreateIndex("INSDET_DETDATA", "DETDATA", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Inspection Detail Index File 5"
                lblMsg.Refresh()

                ' DESC(INSID) puts the highest INSID first within each INSTYPE and ABC pair.
                tTable.CreateIndex("INSDET_INSTYPE", "INSTYPE;ABC;DESC(INSID)", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Inspection Detail Index File 6"
                lblMsg.Refresh()

                ' INSID then INSDETIDPLUS gives a second per-inspection order alongside
                ' INSDET_INSLINE.
                tTable.CreateIndex("INSDET_INSPLUS", "INSID;INSDETIDPLUS", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Inspection Detail Index File 7"
                lblMsg.Refresh()

                ' This is the same order as INSDET_INSTYPE, but narrowed to one customer first.
                tTable.CreateIndex("INSDET_CUSTID", "CUST_ID;INSTYPE;ABC;DESC(INSID)", False, False)

                tTable.Post()
                tTable.Close()

                ' INSDET makes no UpDateIndDate call.
                PBar.PerformStep()
            End If

            ' INSPECT has six indexes, Step 17 and seven calls, 7 × 17 = 119.
            PBar.Step = 17
            PBar.Value = 0
            PBar.Text = "Inspection Header File"

            If OpenExcFile("INSPECT") Then
                PBar.PerformStep()

                lblMsg.Text = "Indexing Inspection Header Index File 1"
                lblMsg.Refresh()

                DropIndexes("INSPECT")
                tTable.CreateIndex("INSPECT_INSID", "INSID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Inspection Header Index File 2"
                lblMsg.Refresh()

                tTable.CreateIndex("INSPECT_TRUCKID", "TRUCKID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Inspection Header Index File 3"
                lblMsg.Refresh()

                ' CUST_ID then INSDATE lists one customer's inspections by date.
                tTable.CreateIndex("INSPECT_CUSTID", "CUST_ID;INSDATE", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Inspection Header Index File 4"
                lblMsg.Refresh()

                tTable.CreateIndex("INSPECT_EMPID", "EMPID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Inspection Header Index File 5"
                lblMsg.Refresh()

                tTable.CreateIndex("INSPECT_PLATENO", "PLATENO;CUST_ID", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Inspection Header Index File 6"
                lblMsg.Refresh()

                tTable.CreateIndex("INSPECT_UNITNO", "UNITNO;CUST_ID", False, False)

                tTable.Post()
                tTable.Close()

                ' INSPECT has seven characters, passes through FillInSpace, and is in
                ' UpDateIndDate's list.
                UpDateIndDate("INSPECT")
                PBar.PerformStep()
            End If

            ' INSTAB has two indexes with Step 50 and three calls, 3 × 50 = 150.
            PBar.Step = 50
            PBar.Value = 0
            PBar.Text = "Inspection File"


            If OpenExcFile("INSTAB") = True Then
                PBar.PerformStep()
                lblMsg.Text = "Indexing Inspection Index File 1"
                lblMsg.Refresh()

                DropIndexes("INSTAB")
                tTable.CreateIndex("INSTAB_DETDATA", "DETDATA", False, False)
                PBar.PerformStep()
                lblMsg.Text = "Indexing Inspection Index File 2"
                lblMsg.Refresh()
                tTable.CreateIndex("INSTAB_LINENUM", "LINENUM", False, False)

                tTable.Post()
                ' INSTAB makes no UpDateIndDate call.
                tTable.Close()
                PBar.PerformStep()
            End If
        End If

        ' APTYPE is the last table. After it the run goes on to closing and packing.
        If ChkApType.checked = True Then
            ' APTYPE has one index, Step 100 and two calls, so the bar is full after the open.
            PBar.Step = 100
            PBar.Value = 0
            PBar.Text = "A/P Payables Type"

            If OpenExcFile("APTYPE") Then
                PBar.PerformStep()

                lblMsg.Text = "Indexing A/P Payables Type Index File 1"
                lblMsg.Refresh()

                DropIndexes("APTYPE")
                tTable.CreateIndex("APTYPE_APCODE", "APCODE", False, False)

                tTable.Post()
                tTable.Close()

                ' APTYPE has six characters, passes through FillInSpace, and is in the box list.
                UpDateIndDate("APTYPE")
                PBar.PerformStep()

            End If
        End If

        'Close the un-encrypted then pack
        vDb.Close()

        'Pack the Non-Encrypted database
        If lIndexAllNow = False Then
            ' The database was closed just above because PackDatabase opens the file by path
            ' itself, and the exclusive connection would have kept it out. During a full re-index
            ' no pack is done here.
            lblMsg.Text = "Packing Database - Please Wait...."
            ' The refresh makes the pack message show before PackDatabase starts, because that
            ' call holds the UI thread until it returns.
            lblMsg.Refresh()

            ' Same path as the exclusive open, built the same way, so it carries the same
            ' separator rule. Nothing is passed as the key, matching the Nothing passed to
            ' OpenDatabase at the start.
            VistaDBEngine.Connections.OpenDDA().PackDatabase(SysVar.iDataFilePath.ToString & SysVar.iDataFileName.ToString,
                                                             Nothing,
                                                             False,
                                                             Nothing)
        End If

        ' The cursor is restored before the message box, so the box never shows under a wait
        ' cursor.
        Cursor.Current = Cursors.Default

        ' This text is set on every path that reaches the end, including the index-all path, where
        ' no message box follows.
        lblMsg.Text = "Re-Index Complete"
        lblMsg.Refresh()

        ' vDb is already closed at this point, so lClosed again matches the state of the
        ' connection.
        lClosed = True

        ' The completion box appears only for a run started from this screen, not during a full
        ' re-index.
        If lIndexAllNow = False Then
            ' The message box is modal, so the buttons below come back on only after the user
            ' dismisses it.
            MsgBox("Truck Repair Shop Invoicing System Files Re-Index Complete", , _
                "Re-Index Truck Repair Shop Invoicing System Data Files")

        End If

        ' Re-enabled before the optional close, so every run that reaches the end leaves both
        ' buttons usable.
        btnIndex.Enabled = True
        btnExit.Enabled = True

        ' lIndexAllNow is read here after the buttons are back on. The FormClosing handler resets
        ' it to False once the form closes.
        If lIndexAllNow = True Then
            ' During a full re-index the form closes itself through the Exit button's own handler,
            ' passing on this click's sender and arguments.
            btnExit_Click(sender, e)
        End If

    End Sub

    ''' <summary>
    ''' This handler serves both the button and the closing step of the index-all path.
    ''' </summary>
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Close raises FormClosing, which closes vDb only while lClosed is False. After a finished
        ' run the connection already closed above is not closed again. If the user leaves without
        ' running, lClosed is still False from Load, so the exclusive connection opened there is
        ' closed.
        Me.Close()
    End Sub

End Class
