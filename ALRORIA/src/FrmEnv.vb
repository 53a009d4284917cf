' Prints one envelope for a customer or a vendor through a C1Report layout read from ENV.XML. The
' constructor stores the id, invoice number and mode. Load sets the caption and opens the logo
' file stream, which stays open until the form closes. The Print button runs PrEnv, which picks
' the layout from the checked size box, fills the return address from the system value table and
' the recipient from the customer, invoice or vendor table, then prints through the print dialog.
' The three size boxes behave as a group where exactly one stays checked, defaulting to size 10.
Option Explicit On
Imports System.IO
Imports C1.C1Report
Public Class FrmEnv
    ''' <summary>
    ''' Customer or vendor id; PrEnv trims it, pads it to 20 characters and writes it back to this
    ''' field before the lookup.
    ''' </summary>
    Dim cCustId As String
    ''' <summary>
    ''' Used only in customer mode when the customer id is empty, to take the address from an
    ''' invoice instead.
    ''' </summary>
    Dim nInvoice As Long
    ''' <summary>
    ''' Exactly "CUSTOMER" selects the customer branches; any other value prints a vendor envelope.
    ''' </summary>
    Dim cWhich As String
    ''' <summary>
    ''' Opened in Load, read by PrEnv for the logo picture, and closed in FormClosing.
    ''' </summary>
    Dim fs As System.IO.FileStream

    Public Sub New(ByVal cId As String, ByVal nInv As Long, ByVal cW As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        cCustId = cId.ToString
        nInvoice = nInv
        cWhich = cW.ToString
    End Sub
    Private Sub FrmEnv_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        cCustId = Nothing
        nInvoice = Nothing
        cWhich = Nothing
        ' Releases the logo file stream that Load opened.
        fs.Close()
        fs = Nothing
    End Sub
    Private Sub FrmEnv_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Enter moves focus to the next control, as Tab would.
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            SendKeys.Send("{Tab}")
        End If
    End Sub
    Private Sub FrmEnv_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim Dir As String
        If cWhich = "CUSTOMER" Then
            Me.Text = "Print Customer Address on Envelope"
        Else
            Me.Text = "Print Vendor Address on Envelope"
        End If
        Dir = SysFunc.ReturnUserDataPath.ToString
        SysVar.TSysValueTable.First()
        SysFunc.LoadSysLogoFile()
        ' Dir is joined to "Logo.Bmp" with no separator, so the user data path must already end
        ' with one. The file is opened only after LoadSysLogoFile has run.
        fs = New System.IO.FileStream(Dir.ToString & "Logo.Bmp", System.IO.FileMode.Open, System.IO.FileAccess.Read)
        Dir = Nothing
        ToolTip.SetToolTip(btnExit, "Close and Exit Print Envelope")
        ToolTip.SetToolTip(btnPrint, "Print Envelope directly to Printer")
        ToolTip.SetToolTip(ChkCom10, "Check To print on Size 10 Envelope")
        ToolTip.SetToolTip(ChkB5, "Check To print on - (7.5 inch x 10.5 inch) Envelope")
        ToolTip.SetToolTip(ChkUs, "Check To print on US Letter - (8.5 inch x 11 inch) Envelope")
        ToolTip.SetToolTip(ChkRetAddr, "Check To print Return Address on Envelope")
        ' Checking ChkCom10 raises its CheckedChanged handler, which clears the other two size
        ' boxes.
        ChkRetAddr.Checked = True
        ChkCom10.Checked = True
        Cursor.Current = Cursors.Default
    End Sub
    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        ' Setting DialogResult closes the form when it is shown modally.
        DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub
    Private Sub PrEnv()
        Dim cCty As String = ""
        ' The handlers keep one size box checked, so only one Load runs. If several were checked,
        ' the later Load would replace the earlier one, so US wins over B5 and B5 over size 10.
        If ChkCom10.Checked = True Then
            C1RepEnv.Load(Application.StartupPath & "\ENV.XML", "ENVNO10")
        End If
        If ChkB5.Checked = True Then
            C1RepEnv.Load(Application.StartupPath & "\ENV.XML", "B5")
        End If
        If ChkUs.Checked = True Then
            C1RepEnv.Load(Application.StartupPath & "\ENV.XML", "USLETT")
        End If
        Dim rpt As New C1Report
        ' rpt now refers to the form's C1RepEnv control, so the field changes below change that
        ' loaded report. The new C1Report created above is dropped.
        rpt = C1RepEnv
        If ChkRetAddr.Checked = True Then
            SysVar.TSysValueTable.First()
            rpt.Fields("Logo").Picture = System.Drawing.Image.FromStream(fs)
            ' Builds the city line with two spaces after the comma and three before the postal
            ' code, e.g. "Toronto", "ON", "M5V 1A1" gives "Toronto,  ON   M5V 1A1".
            cCty = DBFOpen.GetStrData(SysVar.TSysValueTable, "City").ToString.Trim
            cCty = cCty.ToString & ",  " & DBFOpen.GetStrData(SysVar.TSysValueTable, "Province").ToString.Trim
            cCty = cCty.ToString & "   " & DBFOpen.GetStrData(SysVar.TSysValueTable, "PostalCode").ToString.Trim
            rpt.Fields("CompAddr3").Text = cCty.ToString.Trim
            ' With a second address line, the company name goes in CompName and both address lines
            ' follow. Without one, the company moves up into CompAddr1 with red, bold, underlined
            ' styling, and Addr1 moves to CompAddr2. CompAddr3 always holds the city line.
            If DBFOpen.GetStrData(SysVar.TSysValueTable, "Addr2").ToString.Trim.Length > 0 Then
                rpt.Fields("CompName").Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
                rpt.Fields("CompName").ForeColor = Color.Red
                rpt.Fields("CompName").Font.Size = 10
                rpt.Fields("CompName").Font.Bold = True
                rpt.Fields("CompAddr1").Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Addr1").ToString.Trim
                rpt.Fields("CompAddr2").Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Addr2").ToString.Trim
            Else
                rpt.Fields("CompAddr1").Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
                rpt.Fields("CompAddr1").Font.Underline = True
                rpt.Fields("CompAddr1").Font.Size = 10
                rpt.Fields("CompAddr1").Font.Bold = True
                rpt.Fields("CompAddr1").ForeColor = Color.Red
                rpt.Fields("CompAddr2").Text = DBFOpen.GetStrData(SysVar.TSysValueTable, "Addr1").ToString.Trim
            End If
        Else
            ' Without a return address, only the logo is blanked, set to a single space.
            rpt.Fields("Logo").Picture = " "
        End If
        cCustId = cCustId.ToString.Trim
        If cWhich = "CUSTOMER" Then
            If cCustId.ToString.Length > 0 Then
                If cCustId.ToString.Length < 20 Then
                    ' Pads the id to 20 characters before building the search key.
                    cCustId = SysFunc.FillInSpace(cCustId.ToString, 20)
                End If
                ' If no record matches, the recipient fields keep whatever text the loaded layout
                ' holds.
                If SysVar.TCustomerTable.Find("CUST_ID:" & SysFunc.PrepareStr(cCustId.ToString), "CUSTOMER_CUSTID", False, False) = True Then
                    ' CONTACT is reset to a space first. It gets "Attn: " plus the contact only
                    ' when the contact is not blank.
                    rpt.Fields("CONTACT").Text = " "
                    If DBFOpen.GetStrData(SysVar.TCustomerTable, "Contact").ToString.Trim.Length > 0 Then
                        rpt.Fields("CONTACT").Text = "Attn: " & DBFOpen.GetStrData(SysVar.TCustomerTable, "Contact").ToString.Trim
                    End If
                    rpt.Fields("Name").Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Company").ToString.Trim
                    rpt.Fields("Addr1").Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Addr1").ToString.Trim
                    rpt.Fields("Addr2").Text = DBFOpen.GetStrData(SysVar.TCustomerTable, "Addr2").ToString.Trim
                    cCty = SysFunc.CityProv(DBFOpen.GetStrData(SysVar.TCustomerTable, "City").ToString, DBFOpen.GetStrData(SysVar.TCustomerTable, "Province").ToString, DBFOpen.GetStrData(SysVar.TCustomerTable, "PostalCode").ToString)
                    rpt.Fields("City").Text = cCty.ToString.Trim
                End If
            Else
                ' With no customer id, the address comes from the invoice record keyed by
                ' nInvoice. This branch sets no CONTACT text.
                If SysVar.TInvoiceTable.Find("INVOICE:" & nInvoice, "INVOICE_INVOICE", False, False) = True Then
                    rpt.Fields("Name").Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Company").ToString.Trim
                    rpt.Fields("Addr1").Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Addr1").ToString.Trim
                    rpt.Fields("Addr2").Text = DBFOpen.GetStrData(SysVar.TInvoiceTable, "Addr2").ToString.Trim
                    cCty = SysFunc.CityProv(DBFOpen.GetStrData(SysVar.TInvoiceTable, "City").ToString, DBFOpen.GetStrData(SysVar.TInvoiceTable, "Province").ToString, DBFOpen.GetStrData(SysVar.TInvoiceTable, "PostalCode").ToString)
                    rpt.Fields("City").Text = cCty.ToString.Trim
                End If
            End If
        Else
            ' Mirrors the customer branch but reads the vendor table and its "Name" column. An
            ' empty vendor id has no invoice fallback, so no recipient is filled.
            If cCustId.ToString.Length > 0 Then
                If cCustId.ToString.Length < 20 Then
                    cCustId = SysFunc.FillInSpace(cCustId.ToString, 20)
                End If
                If SysVar.TVendorTable.Find("VENDOR:" & SysFunc.PrepareStr(cCustId.ToString), "VENDOR_VENDOR", False, False) = True Then
                    rpt.Fields("CONTACT").Text = " "
                    If DBFOpen.GetStrData(SysVar.TVendorTable, "Contact").ToString.Trim.Length > 0 Then
                        rpt.Fields("CONTACT").Text = "Attn: " & DBFOpen.GetStrData(SysVar.TVendorTable, "Contact").ToString.Trim
                    End If
                    rpt.Fields("Name").Text = DBFOpen.GetStrData(SysVar.TVendorTable, "Name").ToString.Trim
                    rpt.Fields("Addr1").Text = DBFOpen.GetStrData(SysVar.TVendorTable, "Addr1").ToString.Trim
                    rpt.Fields("Addr2").Text = DBFOpen.GetStrData(SysVar.TVendorTable, "Addr2").ToString.Trim
                    cCty = SysFunc.CityProv(DBFOpen.GetStrData(SysVar.TVendorTable, "City").ToString, DBFOpen.GetStrData(SysVar.TVendorTable, "Province").ToString, DBFOpen.GetStrData(SysVar.TVendorTable, "PostalCode").ToString)
                    rpt.Fields("City").Text = cCty.ToString.Trim
                End If
            End If
        End If
        ' The print dialog works on the report's own PrintDocument, so the printer chosen there is
        ' the one Print uses. Cancelling prints nothing.
        Dim doc As System.Drawing.Printing.PrintDocument = rpt.Document
        PrDialog.Document = doc
        If PrDialog.ShowDialog = DialogResult.OK Then
            doc.Print()
        End If
        rpt = Nothing
        cCty = Nothing
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        Cursor.Current = Cursors.WaitCursor
        ' Both buttons stay disabled while PrEnv runs, so the form cannot be closed or printed
        ' again during the print dialog and printing.
        btnExit.Enabled = False
        btnPrint.Enabled = False
        Cursor.Current = Cursors.WaitCursor
        PrEnv()
        Cursor.Current = Cursors.Default
        btnExit.Enabled = True
        btnPrint.Enabled = True
    End Sub

    ''' <summary>
    ''' Checking a box clears the other two. Those changes re-enter the other handlers, but there
    ''' only the all-unchecked test runs, and it fails because this box is still checked. Unchecking
    ''' the only checked box leaves all three false, so ChkCom10 is checked again.
    ''' </summary>
    Private Sub ChkB5_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkB5.CheckedChanged
        If ChkB5.Checked = True Then
            ChkUs.Checked = False
            ChkCom10.Checked = False
        End If
        If ChkCom10.Checked = False And ChkUs.Checked = False And ChkB5.Checked = False Then
            ChkCom10.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Same rule as ChkB5: checking ChkCom10 clears the others. Unchecking it while it is the only
    ''' checked box re-checks it immediately.
    ''' </summary>
    Private Sub ChkCom10_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkCom10.CheckedChanged
        If ChkCom10.Checked = True Then
            ChkUs.Checked = False
            ChkB5.Checked = False
        End If
        If ChkCom10.Checked = False And ChkUs.Checked = False And ChkB5.Checked = False Then
            ChkCom10.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Same rule for US letter. Unchecking it as the last checked box falls back to size 10.
    ''' </summary>
    Private Sub ChkUs_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkUs.CheckedChanged
        If ChkUs.Checked = True Then
            ChkB5.Checked = False
            ChkCom10.Checked = False
        End If
        If ChkCom10.Checked = False And ChkUs.Checked = False And ChkB5.Checked = False Then
            ChkCom10.Checked = True
        End If
    End Sub
End Class
