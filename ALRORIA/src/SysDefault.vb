Imports VistaDB.Provider
''' <summary>
''' Company and invoice defaults (System menu) over the first SYSVALUE row: one box per field of
''' cFields, each "COLUMN:TYPE:Caption:Tip" with TYPE a Char width, T (text), S (secret, 40),
''' P (phone, digits kept), M (money), N (number), I (Int32) or B (bit). PartDefault and
''' EMailDefault are the same screen over other fields. Also the System menu's jobs without a
''' screen of their own: logo, grid layouts, remote support.
''' </summary>
Public Class SysDefault
    ''' <summary>
    ''' Each entry is split by Fld into up to four parts, and entry i lines up with control i in
    ''' aCtl, because Load adds one control per entry in array order and Save reads them back by the
    ''' same index.
    ''' </summary>
    Protected cFields() As String
    ''' <summary>
    ''' Filled only in Load, which is why Save can cast aCtl(i) to CheckBox for "B" entries and read
    ''' Text for the rest.
    ''' </summary>
    Private aCtl As New List(Of Control)

    Public Sub New()
        ' The order of these entries is the order of the rows on the screen and the order Save
        ' writes them. Each entry needs all four parts, since Load reads a(3) for the tooltip.
        Me.New("Company and Invoice Defaults", { _
            "Company:50:Company Name:Company Name printed on Invoices and Reports", "Comp2:50:Company Name 2:Second Name Line", _
            "Addr1:40:Address:Street Address", "Addr2:40:Address 2:Second Address Line", "City:25:City:City", _
            "Province:2:Province / State:Province or State Code (e.g. ON); it decides Canada or USA", _
            "PostalCode:11:Postal / Zip Code:Postal or Zip Code", "Phone:P:Phone:Telephone Number (area code first)", _
            "Fax:P:Fax:Fax Number", "EMail:40:E-Mail:Company E-Mail Address", "WebSite:60:Web Site:Company Web Site", _
            "Terms:60:Invoice Terms:Terms printed on Invoices", "LegalInv:T:Invoice Legal Text:Legal text printed at the bottom of Invoices", _
            "ArCopy:B:Print Accounting Copy:Invoice printing checks the Accounting copy", _
            "OffCopy:B:Print Office Copy:Invoice printing checks the Office copy", _
            "ChkBalance:B:Print Outstanding Balance:Invoice printing checks the Outstanding Balance", _
            "PrCustIdOnInvoice:B:Print Customer Code on Invoice:Customer Code printed after the first address line", _
            "ColorPrint:B:Print Invoices in Colour:Coloured text and larger logo on Invoices", _
            "ShowDollarsWO:B:Show Amounts on Work Orders:Unchecked, Work Order amounts show as *****", _
            "DiscParts:B:Discount on Parts:Invoice discount applies to Parts", _
            "DiscLabour:B:Discount on Labour:Invoice discount applies to Labour", _
            "SupLabour:B:Shop Supplies on Labour only:Checked, Shop Supplies are a rate of Labour; else of Parts", _
            "SupRate:N:Shop Supplies Rate %:Shop Supplies percent (e.g. 5 for 5%)", _
            "MaxSupDoll:M:Shop Supplies Maximum $:Largest Shop Supplies amount on one Invoice"})
    End Sub

    ''' <summary>
    ''' Other screens reuse this form by passing their own title and list. The title also becomes
    ''' Text, which Save uses in the lock description and Load uses in the button tooltips.
    ''' </summary>
    Friend Sub New(ByVal cTitle As String, ByVal cFlds() As String)
        InitializeComponent()
        Text = cTitle
        cFields = cFlds
    End Sub

    Private Function Fld(ByVal i As Integer) As String()
        ' The limit of 4 keeps any colons inside the tip as one part. For example, "SupRate:N:Shop
        ' Supplies Rate %:Shop Supplies percent (e.g. 5 for 5%)" gives the parts SupRate, N, the
        ' caption and the whole tip.
        Return cFields(i).Split(New Char() {":"c}, 4)
    End Function

    Private Sub SysDefault_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim a() As String
        Dim c As Control
        ' An empty table gets one new row first, so First and the reads below always land on a
        ' record.
        If SysVar.TSysValueTable.RowCount = 0 Then
            SysVar.TSysValueTable.Insert()
            SysVar.TSysValueTable.Post()
        End If
        SysVar.TSysValueTable.First()
        For i As Integer = 0 To cFields.Length - 1
            a = Fld(i)
            ' The TYPE part picks the control. "B" becomes a check box, and every other code
            ' becomes a text box that starts 300 wide and is adjusted in the Select below.
            If a(1) = "B" Then
                c = New CheckBox With {.AutoSize = True, .Checked = DBFOpen.GetBooleanData(SysVar.TSysValueTable, a(0))}
            Else
                Dim t As New TextBox With {.Width = 300}
                Select Case a(1)
                    Case "T"
                        t.Multiline = True : t.MaxLength = 1700 : t.Height = 80 : t.Width = 340 : t.ScrollBars = ScrollBars.Vertical
                        t.Text = DBFOpen.GetStrData(SysVar.TSysValueTable, a(0)).ToString.Trim
                    Case "P"
                        t.MaxLength = 14 : t.Width = 120
                        t.Text = SysFunc.ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TSysValueTable, a(0)).ToString.Trim)
                    Case "M", "N"
                        t.Width = 100 : t.TextAlign = HorizontalAlignment.Right
                        t.Text = Format(DBFOpen.GetDoubleData(SysVar.TSysValueTable, a(0)), "0.00")
                    Case "I"
                        t.Width = 100 : t.TextAlign = HorizontalAlignment.Right
                        t.Text = DBFOpen.GetInt32Data(SysVar.TSysValueTable, a(0)).ToString
                    Case Else
                        ' Codes not matched above must be "S" or a number. "S" means 40 characters
                        ' shown as stars. A number sets the width: "Company:50" gives MaxLength 50
                        ' and width Min(300, 8*50+12 = 412) = 300, while "Province:2" gives 8*2+12
                        ' = 28. Any other letter makes CInt throw.
                        t.MaxLength = If(a(1) = "S", 40, CInt(a(1)))
                        If a(1) = "S" Then t.PasswordChar = "*"c
                        t.Width = Math.Min(300, 8 * t.MaxLength + 12)
                        t.Text = DBFOpen.GetStrData(SysVar.TSysValueTable, a(0)).ToString.Trim
                End Select
                c = t
            End If
            ' Names follow the column, as in ctlCompany.
            c.Name = "ctl" & a(0)
            ' The label is added before its control, so the two fill neighbouring cells of
            ' tlpFields in that order.
            tlpFields.Controls.Add(New Label With {.Text = a(2), .AutoSize = True, .Anchor = AnchorStyles.Left Or AnchorStyles.Top})
            tlpFields.Controls.Add(c)
            ToolTip.SetToolTip(c, a(3))
            aCtl.Add(c)
        Next
        ToolTip.SetToolTip(btnSave, "Save " & Text & " and Exit")
        ToolTip.SetToolTip(btnCancel, "Close and Exit " & Text & " Screen")
        ' Height shrinks to the fields' preferred height plus the button panel and 8 pixels. It
        ' never grows past the designed client height, so a long list keeps the designed size.
        ClientSize = New Size(ClientSize.Width, Math.Min(ClientSize.Height, tlpFields.PreferredSize.Height + pnlButtons.Height + 8))
    End Sub

    Private Sub SysDefault_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles MyBase.KeyPress
        ' Enter moves to the next field, except inside the multi-line legal text.
        If e.KeyChar = Chr(13) AndAlso Not (TypeOf ActiveControl Is TextBox AndAlso CType(ActiveControl, TextBox).Multiline) Then
            ' Marking the key handled keeps the Enter character from going any further before the
            ' Tab is sent.
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim a() As String
        ' This is the same first row that Load showed, and it must be current before it is locked.
        SysVar.TSysValueTable.First()
        ' Values are written only when the lock is obtained, as in EstDefault.
        If DBFOpen.LockRecord(SysVar.TSysValueTable, Text & " record") = True Then
            For i As Integer = 0 To cFields.Length - 1
                a = Fld(i)
                Select Case a(1)
                    Case "B"
                        SysVar.TSysValueTable.PutBoolean(a(0), CType(aCtl(i), CheckBox).Checked)
                    Case "M", "N"
                        ' Commas and dollar signs are stripped before Val, so "$1,250.50" saves
                        ' 1250.5. Val stops at the first character that isn't numeric, so "abc"
                        ' saves 0.
                        SysVar.TSysValueTable.PutDouble(a(0), Val(aCtl(i).Text.Replace(",", "").Replace("$", "")))
                    Case "I"
                        ' Val then CInt rounds to a whole number, so "12.6" saves 13.
                        SysVar.TSysValueTable.PutInt32(a(0), CInt(Val(aCtl(i).Text)))
                    Case "P"
                        ' Only digits are stored, so "(555) 123-4567" saves 5551234567. Load
                        ' formats the digits again through ReturnPhoneFormat.
                        SysVar.TSysValueTable.PutString(a(0), New String(aCtl(i).Text.Where(AddressOf Char.IsDigit).ToArray))
                    Case Else
                        SysVar.TSysValueTable.PutString(a(0), aCtl(i).Text.Trim)
                End Select
            Next
            ' The row is posted while still locked and unlocked by its RowId afterwards. When the
            ' lock is refused, nothing is written and the form stays open.
            SysVar.TSysValueTable.Post()
            SysVar.TSysValueTable.Unlock(SysVar.TSysValueTable.CurrentRow.RowId)
            SysFunc.LoadDefaults()
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Select Logo File: the chosen picture is stored as a bitmap in SYSVALUE Logo and written out
    ''' to Logo.Bmp for the printouts.
    ''' </summary>
    Friend Shared Sub SelectLogo(ByVal oOwner As IWin32Window)
        Dim fDlg As New OpenFileDialog With {.Title = "Select Logo File", .Filter = "Pictures (*.bmp;*.jpg;*.jpeg;*.png;*.gif)|*.bmp;*.jpg;*.jpeg;*.png;*.gif|All Files (*.*)|*.*"}
        If fDlg.ShowDialog(oOwner) = DialogResult.OK Then
            Try
                ' Whatever the source format, the picture is re-encoded as BMP into memory. Ending
                ' the Using block releases the file, and the stream keeps the bytes.
                Dim ms As New IO.MemoryStream
                Using img As Image = Image.FromFile(fDlg.FileName)
                    img.Save(ms, Imaging.ImageFormat.Bmp)
                End Using
                Dim iconn As New VistaDBConnection
                iconn.ConnectionString = DBFOpen.ConStr("W")
                iconn.Open()
                ' With no WHERE clause, the logo goes into every SYSVALUE row, including the first
                ' row this screen edits.
                Dim iCmd As New VistaDBCommand("UPDATE SYSVALUE SET LOGO = @Logo", iconn)
                iCmd.Parameters.AddWithValue("@Logo", ms.ToArray)
                iCmd.ExecuteNonQuery()
                iconn.Close()
                iconn.Dispose()
                ' The earlier Logo.Bmp is removed before LoadSysLogoFile runs. File.Delete raises
                ' no error when the file is already absent.
                IO.File.Delete(SysFunc.ReturnUserDataPath() & "Logo.Bmp")
                SysFunc.LoadSysLogoFile()
                MsgBox("Logo saved.", MsgBoxStyle.OkOnly, "Select Logo File")
            Catch ex As Exception
                ' Any failure along the way is shown here, including an unreadable picture or a
                ' database error, and the process carries on.
                MsgBox("Logo not saved: " & ex.Message, MsgBoxStyle.Critical, "Select Logo File")
            End Try
        End If
        fDlg.Dispose()
    End Sub

    ''' <summary>
    ''' Reset all Grid Layouts: the user's saved layouts (the GRLAYOUT rows and their files) go, so
    ''' each grid opens in its designed layout again.
    ''' </summary>
    Friend Shared Sub ResetGridLayouts()
        If MsgBox("Reset all Grid Layouts to the Default Settings?", MsgBoxStyle.YesNo, "Reset Grid Layouts") <> MsgBoxResult.Yes Then Exit Sub
        ' The same trimmed, upper-case user id is used for the SELECT and the DELETE, so both
        ' touch the same rows.
        Dim cUser As String = Convert.ToString(SysVar.iUserId).Trim.ToUpper
        Dim dt As DataTable = EditTable.SqlTable("SELECT GRIDNAME FROM GRLAYOUT WHERE USERID = @U", "@U", cUser)
        Dim cFile As String
        For Each r As DataRow In dt.Rows
            ' Each layout file is the grid name plus ".txt" in the user's data folder. Rows whose
            ' file is already gone are skipped.
            cFile = SysFunc.ReturnUserDataPath() & r(0).ToString.Trim & ".txt"
            If IO.File.Exists(cFile) Then IO.File.Delete(cFile)
        Next
        Dim iconn As New VistaDBConnection
        iconn.ConnectionString = DBFOpen.ConStr("W")
        iconn.Open()
        ' The rows are deleted only after their files, and the count reported below comes from the
        ' earlier SELECT.
        Dim iCmd As New VistaDBCommand("DELETE FROM GRLAYOUT WHERE USERID = @U", iconn)
        iCmd.Parameters.AddWithValue("@U", cUser)
        iCmd.ExecuteNonQuery()
        iconn.Close()
        iconn.Dispose()
        MsgBox(dt.Rows.Count & " Grid Layout(s) Reset.", MsgBoxStyle.OkOnly, "Reset Grid Layouts")
    End Sub

    ''' <summary>
    ''' Remote Support: starts the program whose path is the first line of REMOTE.TXT in the user's
    ''' data folder; where none is set up, says so.
    ''' </summary>
    Friend Shared Sub RemoteSupport()
        Dim cSet As String = SysFunc.ReturnUserDataPath() & "REMOTE.TXT"
        Dim cProg As String = ""
        ' FirstOrDefault gives Nothing for an empty file, and appending "" turns that into an
        ' empty string so Trim can't fail.
        If IO.File.Exists(cSet) Then cProg = (IO.File.ReadAllLines(cSet).FirstOrDefault & "").Trim
        ' A missing settings file, an empty first line and a path to a program that doesn't exist
        ' all lead to the same message.
        If cProg.Length = 0 OrElse Not IO.File.Exists(cProg) Then
            MsgBox("No Remote Support program is set up. Put the path of the remote support program in " & cSet, MsgBoxStyle.Exclamation, "Remote Support")
            Exit Sub
        End If
        Try
            ' Start errors are reported rather than thrown to the menu that called this.
            Process.Start(cProg)
        Catch ex As Exception
            MsgBox("Remote Support program could not start: " & ex.Message, MsgBoxStyle.Critical, "Remote Support")
        End Try
    End Sub
End Class
