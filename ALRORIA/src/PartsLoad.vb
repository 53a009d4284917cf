''' <summary>
''' Copies the records of the shared parts table SysVar.TPartsTable into a new in-memory DataSet
''' holding one table, LKPARTS. LoadPartsRecs calls CreatePartsTable to build the twelve-column
''' schema, then walks the parts table in PARTS_PARTNO index order, reads each field through the
''' DBFOpen helpers and adds one row per record. The walk leaves the shared table's cursor at end of
''' table for any later user of TPartsTable. Column names used in the row assignments must match
''' those defined in the schema.
''' </summary>
Module PartsLoad


    ''' <summary>
    ''' Returns a fresh DataSet with LKPARTS as its only table; the passed DataSet is not used,
    ''' because dsParts is reassigned before the table is added.
    ''' </summary>
    Private Function CreatePartsTable(ByVal dsParts As DataSet) As DataSet
        Dim tblDataTable As New DataTable("LKPARTS")

        Dim tblDataColumn As DataColumn

        tblDataColumn = New DataColumn()
        tblDataColumn.DataType = System.Type.GetType("System.String")
        tblDataColumn.ColumnName = "PARTNO"
        ' ReadOnly only blocks changes once a row belongs to the table, so the load loop can still
        ' fill this column on a row that is not yet added.
        tblDataColumn.ReadOnly = True
        tblDataColumn.Unique = False
        ' A string longer than MaxLength is rejected with an ArgumentException when assigned, so a
        ' part number over 20 characters would stop the load.
        tblDataColumn.MaxLength = 20
        'Dodaj ovu dataColumn kolonu u table
        tblDataTable.Columns.Add(tblDataColumn)

        tblDataColumn = New DataColumn()
        tblDataColumn.DataType = System.Type.GetType("System.String")
        tblDataColumn.ColumnName = "DESCRIPT"
        tblDataColumn.ReadOnly = True
        tblDataColumn.Unique = False
        tblDataColumn.MaxLength = 200
        'Dodaj ovu dataColumn kolonu u table
        tblDataTable.Columns.Add(tblDataColumn)

        tblDataColumn = New DataColumn()
        tblDataColumn.DataType = System.Type.GetType("System.String")
        tblDataColumn.ColumnName = "FACTPARTNO"
        tblDataColumn.ReadOnly = True
        tblDataColumn.Unique = False
        tblDataColumn.MaxLength = 20
        'Dodaj ovu dataColumn kolonu u table
        tblDataTable.Columns.Add(tblDataColumn)

        tblDataColumn = New DataColumn()
        ' The load loop assigns QTY as a string, and the column converts it back to Int64 on
        ' assignment.
        tblDataColumn.DataType = System.Type.GetType("System.Int64")
        tblDataColumn.ColumnName = "QTY"
        tblDataColumn.ReadOnly = True
        tblDataColumn.Unique = False
        'Dodaj ovu dataColumn kolonu u table
        tblDataTable.Columns.Add(tblDataColumn)

        tblDataColumn = New DataColumn()
        tblDataColumn.DataType = System.Type.GetType("System.Double")
        tblDataColumn.ColumnName = "PRICE"
        ' PRICE is one of only two writable columns, along with ACTIVE, so these values can still
        ' be changed after the rows are added.
        tblDataColumn.ReadOnly = False
        tblDataColumn.Unique = False
        'Dodaj ovu dataColumn kolonu u table
        tblDataTable.Columns.Add(tblDataColumn)

        tblDataColumn = New DataColumn()
        tblDataColumn.DataType = System.Type.GetType("System.String")
        tblDataColumn.ColumnName = "CATCODE"
        tblDataColumn.ReadOnly = True
        tblDataColumn.Unique = False
        tblDataColumn.MaxLength = 20
        'Dodaj ovu dataColumn kolonu u table
        tblDataTable.Columns.Add(tblDataColumn)

        tblDataColumn = New DataColumn()
        tblDataColumn.DataType = System.Type.GetType("System.String")
        tblDataColumn.ColumnName = "MAKE"
        tblDataColumn.ReadOnly = True
        tblDataColumn.Unique = False
        tblDataColumn.MaxLength = 30
        'Dodaj ovu dataColumn kolonu u table
        tblDataTable.Columns.Add(tblDataColumn)

        tblDataColumn = New DataColumn()
        tblDataColumn.DataType = System.Type.GetType("System.String")
        tblDataColumn.ColumnName = "PRODCODE"
        tblDataColumn.ReadOnly = True
        tblDataColumn.Unique = False
        tblDataColumn.MaxLength = 20
        'Dodaj ovu dataColumn kolonu u table
        tblDataTable.Columns.Add(tblDataColumn)

        tblDataColumn = New DataColumn()
        tblDataColumn.DataType = System.Type.GetType("System.String")
        tblDataColumn.ColumnName = "BARCODE"
        tblDataColumn.ReadOnly = True
        tblDataColumn.Unique = False
        tblDataColumn.MaxLength = 25
        'Dodaj ovu dataColumn kolonu u table
        tblDataTable.Columns.Add(tblDataColumn)

        tblDataColumn = New DataColumn()
        tblDataColumn.DataType = System.Type.GetType("System.String")
        tblDataColumn.ColumnName = "UNIT"
        tblDataColumn.ReadOnly = True
        tblDataColumn.Unique = False
        tblDataColumn.MaxLength = 5
        'Dodaj ovu dataColumn kolonu u table
        tblDataTable.Columns.Add(tblDataColumn)

        tblDataColumn = New DataColumn()
        tblDataColumn.DataType = System.Type.GetType("System.String")
        tblDataColumn.ColumnName = "VENDOR"
        tblDataColumn.ReadOnly = True
        tblDataColumn.Unique = False
        tblDataColumn.MaxLength = 20
        'Dodaj ovu dataColumn kolonu u table
        tblDataTable.Columns.Add(tblDataColumn)

        tblDataColumn = New DataColumn()
        tblDataColumn.DataType = System.Type.GetType("System.Boolean")
        tblDataColumn.ColumnName = "ACTIVE"
        tblDataColumn.ReadOnly = False
        tblDataColumn.Unique = False
        'Dodaj ovu dataColumn kolonu u table
        tblDataTable.Columns.Add(tblDataColumn)

        ' The table can join only one DataSet, so it is added here to the new set that is
        ' returned.
        dsParts = New DataSet
        'Dodaj datatable u dataset
        dsParts.Tables.Add(tblDataTable)


        tblDataColumn = Nothing
        Return dsParts

    End Function


    Public Function LoadPartsRecs(ByVal dsData As DataSet) As DataSet
        dsData = CreatePartsTable(dsData)
        ' The index must be set before First, so the cursor starts and advances in part number
        ' order and the rows are added in that order.
        SysVar.TPartsTable.ActiveIndex = "PARTS_PARTNO"
        SysVar.TPartsTable.First()

        Dim row As DataRow
        ' If EndOfTable is already true after First, no rows are added and LKPARTS stays empty.
        Do Until SysVar.TPartsTable.EndOfTable
            ' NewRow gives a detached row with the LKPARTS schema, and Rows.Add later attaches it.
            row = dsData.Tables("LKPARTS").NewRow()
            row("PARTNO") = DBFOpen.GetStrData(SysVar.TPartsTable, "PartNo")
            row("DESCRIPT") = DBFOpen.GetStrData(SysVar.TPartsTable, "Descript").ToString()
            row("FACTPARTNO") = DBFOpen.GetStrData(SysVar.TPartsTable, "FactPartNo").ToString()
            ' Numeric fields are turned into strings here; QTY and PRICE convert them back to
            ' Int64 and Double, so the stored values stay numeric.
            row("QTY") = DBFOpen.GetInt64Data(SysVar.TPartsTable, "Qty").ToString()
            row("PRICE") = DBFOpen.GetDoubleData(SysVar.TPartsTable, "Price").ToString()
            row("CATCODE") = DBFOpen.GetStrData(SysVar.TPartsTable, "CatCode").ToString()
            row("MAKE") = DBFOpen.GetStrData(SysVar.TPartsTable, "Make").ToString()
            row("PRODCODE") = DBFOpen.GetStrData(SysVar.TPartsTable, "ProdCode").ToString()
            row("BARCODE") = DBFOpen.GetStrData(SysVar.TPartsTable, "BarCode").ToString()
            row("UNIT") = DBFOpen.GetStrData(SysVar.TPartsTable, "Unit").ToString()
            row("VENDOR") = DBFOpen.GetStrData(SysVar.TPartsTable, "Vendor").ToString()
            ' ACTIVE takes the Boolean directly, with no string round trip.
            row("ACTIVE") = DBFOpen.GetBooleanData(SysVar.TPartsTable, "Active")

            dsData.Tables("LKPARTS").Rows.Add(row)
            ' Next must follow Rows.Add; without it the cursor never reaches EndOfTable and the
            ' loop adds the same record forever.
            SysVar.TPartsTable.Next()
        Loop
        row = Nothing

        ' The DataSet returned is the one CreatePartsTable built, not the one the caller passed
        ' in.
        Return dsData
    End Function


End Module
