' Provides a letter editor whose rich-text box can be opened from or saved to .LET files and then
' printed or e-mailed beneath a letterhead built from the system values table. Every toolbar click
' goes through TSMenu_ItemClicked. Printing and e-mailing both call PrintLHead, which sets
' margins, has MakeHeader build the page header and appends the letter's RTF to Pdoc's body. Pdoc
' is then either generated for preview or exported to PDF, and cleared afterwards. The logo image
' and the last opened file name are kept in fields between calls.
Imports VistaDB.Engine
Imports VistaDB.Engine.Core
Imports VistaDB.Engine.VistaDatabase
Imports VistaDB
Imports VistaDB.DDA
Imports C1
Imports C1.Win.C1Input
Imports System.IO
Imports C1.C1Zip
Imports C1.Framework
Imports C1.C1Excel
Imports System.Net.Mail
Imports C1.C1Preview
Imports C1.C1Preview.Export

Public Class PrLetterH
    ''' <summary>
    ''' Holds only the file name, without its folder, of the letter last opened. It is reset on load
    ''' and on each open attempt, and is offered as the default name when saving.
    ''' </summary>
    Dim cFileName As String
    ''' <summary>
    ''' Loaded by MakeHeader on the first print and reused for every later print or e-mail, then
    ''' disposed when the form closes.
    ''' </summary>
    Dim LogoImage As Image

#Region "ROUTINES TO HANDLE THE MENU OPTIONS"
    Private Sub PrLetterH_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Pdoc.Dispose()
        If LogoImage IsNot Nothing Then LogoImage.Dispose()
        GC.Collect()
    End Sub
    ''' <summary>
    ''' Makes Enter behave as Tab everywhere except in RLetter, where Enter must still start a new
    ''' line of the letter.
    ''' </summary>
    Private Sub PrLetterH_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If Me.ActiveControl.Name.ToString.ToUpper <> "RLETTER" Then
            If e.KeyCode = Keys.Return Then
                e.Handled = True
                SendKeys.Send("{Tab}")
            End If
        End If
    End Sub
    Private Sub PrLetterH_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim iDataDrive As String
        iDataDrive = ReturnUserDataPath.ToString
        ' Positions the system values table on its first record, which is the record MakeHeader
        ' later reads the company fields from.
        SysVar.TSysValueTable.First()

        'CHECK FOR AND LOAD LOGO
        LoadSysLogoFile()

        Cursor.Current = Cursors.Default
        cFileName = ""
    End Sub
    ''' <summary>
    ''' Callers must clear Pdoc after each use, because this appends to the existing body; a second
    ''' call without Clear would add the letter twice.
    ''' </summary>
    Protected Overridable Sub PrintLHead()
        Cursor.Current = Cursors.WaitCursor
        Pdoc.PageLayout.PageSettings.LeftMargin = ".4in"
        Pdoc.PageLayout.PageSettings.RightMargin = ".4in"
        Pdoc.PageLayout.PageSettings.TopMargin = ".4in"
        Pdoc.PageLayout.PageSettings.BottomMargin = ".4in"
        MakeHeader()

        ' The letter is rendered from its RTF, so fonts chosen through TBFONTS survive into the
        ' printed page.
        Dim xRichText As New RenderRichText(RLetter.Rtf)
        Pdoc.Body.Children.Add(xRichText)
        xRichText = Nothing
        Cursor.Current = Cursors.Default
    End Sub
    ''' <summary>
    ''' Builds a table and sets it as the page header, so it repeats on every page. Column 0 holds
    ''' the logo across four rows; column 1 holds the company name in row 0 and the contact block in
    ''' rows 1 to 3.
    ''' </summary>
    Private Sub MakeHeader()
        Dim iDataDrive As String
        Dim cCompanyName As String
        Dim cCompanyTitle As String
        Dim cCompanyAddress As String
        Dim cCompanySlogan As String
        Dim cCompanyPhone As String
        Dim cCompanyFax As String
        Dim cCompanyEMail As String
        Dim cCompanyWebSite As String
        Dim cCompanyAddress1 As String
        Dim cCompanyAddress2 As String
        Dim cCompanyCity As String
        Dim cCompanyProv As String
        Dim cCompanyPCode As String
        Dim RC1 As RenderTable
        Dim MyPic As RenderImage

        RC1 = New C1.C1Preview.RenderTable(Pdoc)
        Pdoc.PageLayout.PageHeader = RC1
        RC1.Style.Borders.Bottom = C1.C1Preview.LineDef.Default
        RC1.Style.Spacing.Bottom = "3mm"

        RC1.Cols(0).SizingMode = TableSizingModeEnum.Auto
        RC1.Cols(2).SizingMode = TableSizingModeEnum.Auto
        RC1.Cols(0).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        RC1.Cols(1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
        RC1.Style.MeasureTrailingSpaces = True

        iDataDrive = ReturnUserDataPath.ToString
        MyPic = New RenderImage
        ' The logo is read from Logo.Bmp in the user data path only when it has not been cached
        ' yet. If the file is missing, Image.FromFile throws and no header is built.
        If LogoImage Is Nothing Then
            LogoImage = Image.FromFile(iDataDrive.ToString + "Logo.Bmp")
        End If
        MyPic.Image = LogoImage
        MyPic.Height = "2cm"
        RC1.Cells(0, 0).RenderObject = MyPic
        RC1.Cells(0, 0).SpanRows = 4

        'ADD THE COMPANY NAME
        RC1.Cells(0, 1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        cCompanyName = DBFOpen.GetStrData(SysVar.TSysValueTable, "Company").ToString.Trim
        RC1.Cells(0, 1).Text = cCompanyName
        RC1.Cells(0, 1).Style.TextColor = System.Drawing.Color.Red
        RC1.Cells(0, 1).Style.FontSize = 18
        RC1.Cells(0, 1).Style.FontUnderline = True

        cCompanyAddress = ""
        cCompanyPhone = ""
        cCompanyFax = ""
        cCompanyEMail = ""
        cCompanyWebSite = ""
        cCompanyAddress1 = DBFOpen.GetStrData(SysVar.TSysValueTable, "Addr1").ToString.Trim
        ' Addr2 is joined with three spaces only when it is not blank. For example, "12 Main St"
        ' and "Unit 4" become "12 Main St   Unit 4".
        If DBFOpen.GetStrData(SysVar.TSysValueTable, "Addr2").ToString.Trim.Length > 0 Then
            cCompanyAddress1 = cCompanyAddress1.ToString + "   " + DBFOpen.GetStrData(SysVar.TSysValueTable, "Addr2").ToString.Trim
        End If
        cCompanyCity = DBFOpen.GetStrData(SysVar.TSysValueTable, "City").ToString.Trim
        cCompanyProv = DBFOpen.GetStrData(SysVar.TSysValueTable, "Province").ToString.Trim
        cCompanyPCode = DBFOpen.GetStrData(SysVar.TSysValueTable, "PostalCode").ToString.Trim
        ' The CityProv result is appended to the street line only when it is not blank, so an
        ' empty result adds no trailing spaces.
        cCompanyAddress2 = CityProv(cCompanyCity, cCompanyProv, cCompanyPCode)
        If cCompanyAddress2.ToString.Trim.Length > 0 Then
            cCompanyAddress1 = cCompanyAddress1.ToString.Trim + "   " + cCompanyAddress2.ToString.Trim
        End If

        ' The phone line always begins with "Telephone ", even when no phone is stored. The fax
        ' number is added only when one is present.
        cCompanyPhone = "Telephone " + ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TSysValueTable, "Phone").ToString)
        If DBFOpen.GetStrData(SysVar.TSysValueTable, "Fax").ToString.Trim.Length > 0 Then
            cCompanyPhone = cCompanyPhone.ToString + "   FAX  " + ReturnPhoneFormat(DBFOpen.GetStrData(SysVar.TSysValueTable, "Fax").ToString)
        End If
        If DBFOpen.GetStrData(SysVar.TSysValueTable, "EMail").ToString.Trim.Length > 0 Then
            cCompanyEMail = DBFOpen.GetStrData(SysVar.TSysValueTable, "EMail").ToString.Trim
        End If
        If DBFOpen.GetStrData(SysVar.TSysValueTable, "WebSite").ToString.Trim.Length > 0 Then
            cCompanyWebSite = DBFOpen.GetStrData(SysVar.TSysValueTable, "WebSite").ToString.Trim
        End If
        cCompanyEMail = cCompanyEMail.ToString.Trim

        RC1.Cells(1, 1).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Center
        ' The contact block has five lines: address, phone, a single-space spacer, e-mail and
        ' website. An empty e-mail or website still leaves its line, because both start as "".
        RC1.Cells(1, 1).Text = cCompanyAddress1.ToString + vbCrLf + cCompanyPhone.ToString + vbCrLf + " " + vbCrLf + cCompanyEMail.ToString + vbCrLf + cCompanyWebSite.ToString
        RC1.Cells(1, 1).Style.FontSize = 8
        ' Spanning rows 1 to 3 matches the logo's four-row span together with the name row, and
        ' the block is centred vertically beside the logo.
        RC1.Cells(1, 1).SpanRows = 3
        RC1.Cells(1, 1).Style.FontItalic = True
        RC1.Cells(1, 1).Style.TextAlignVert = C1.C1Preview.AlignVertEnum.Center
        RC1 = Nothing
        MyPic = Nothing
        cCompanyName = Nothing
        cCompanyTitle = Nothing
        cCompanyAddress = Nothing
        cCompanySlogan = Nothing
        cCompanyPhone = Nothing
        cCompanyFax = Nothing
        cCompanyEMail = Nothing
        cCompanyWebSite = Nothing
        cCompanyAddress1 = Nothing
        cCompanyAddress2 = Nothing
        cCompanyCity = Nothing
        cCompanyProv = Nothing
        cCompanyPCode = Nothing
        iDataDrive = Nothing
    End Sub
    Private Sub TSMenu_ItemClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles TSMenu.ItemClicked
        Dim MenuItemClicked As String

        'DETERMINE WHICH ITEM WAS CLICKED
        MenuItemClicked = e.ClickedItem.Name.ToString.TrimEnd.ToUpper
        ' Item names are compared after trimming and upper-casing, so the cases must be written in
        ' upper case.
        Select Case MenuItemClicked
            Case "TBOPENFILE"
                OpenRTFFile()
            Case "TBSAVE"
                SaveRTFFile()
            Case "TBFONTS"
                ' The chosen font is applied only to the current selection, and only when the
                ' dialog returns OK; focus then goes back to the letter.
                If FontShow.ShowDialog = DialogResult.OK Then
                    RLetter.SelectionFont = FontShow.Font
                End If
                RLetter.Show()
                RLetter.Focus()
            Case "TBPRINT"
                Cursor.Current = Cursors.WaitCursor
                PrintLHead()
                ' Generate lays out the body and header before the preview form receives Pdoc.
                ' Clearing it afterwards empties the body for the next print.
                Pdoc.Generate()
                Dim frm As PreviewNew = New PreviewNew(Pdoc, "Print Letter Head", True)
                frm.Show(Me)
                frm.Dispose()
                Pdoc.Clear()
                GC.Collect()
                Me.Focus()
                Cursor.Current = Cursors.Default
                Exit Sub
            Case "TBEMAIL"
                EMailDoc()
            Case "TBEXIT"
                Me.Close()
        End Select
    End Sub
    ''' <summary>
    ''' Runs only when the user answers Yes. It exports the letter with its letterhead to LETDOC.PDF
    ''' in the user data path, replacing any earlier export, then opens the mail form with that file
    ''' name.
    ''' </summary>
    Private Sub EMailDoc()
        Dim Msg As String
        Dim Style As MsgBoxStyle
        Dim Resp As MsgBoxResult
        Msg = "E-Mail in PDF format?"
        Style = MsgBoxStyle.YesNo
        Resp = MsgBox(Msg, Style, "E-Mail Document")
        If Resp = MsgBoxResult.Yes Then
            Dim iDataDrive As String

            iDataDrive = ReturnUserDataPath.ToString
            Cursor.Current = Cursors.WaitCursor
            Dim StatusForm As New frmStatus
            StatusForm.Show("Creating PDF File.... Please wait.....")
            Cursor.Current = Cursors.WaitCursor
            PrintLHead()
            Cursor.Current = Cursors.WaitCursor
            Pdoc.Export(iDataDrive.ToString + "LETDOC.PDF", True)
            StatusForm.Dispose()
            ' Pdoc is cleared right after the export so that a later print starts from an empty
            ' body.
            Pdoc.Clear()
            Dim cSendFrom As String
            Cursor.Current = Cursors.WaitCursor
            cSendFrom = ""
            Dim cBody As String
            Dim cSubject As String
            cBody = "Document Attached in PDF format"
            cSubject = "Re: Document"
            ' Only the bare file name "LETDOC.PDF" is passed, not the full path used for the
            ' export.
            Dim mail As New EMail(cSendFrom.ToString, " ", " ", cBody.ToString, "LETDOC.PDF", cSubject.ToString)
            mail.ShowDialog()
            mail.Dispose()
            Cursor.Current = Cursors.Default
            cBody = Nothing
            cSubject = Nothing
            cSendFrom = Nothing
            GC.Collect()
        End If
    End Sub
    Private Sub OpenRTFFile()
        Dim i As Integer
        Dim cTempFile As String

        ' Clearing the name first means that a cancelled dialog leaves it empty, so a later save
        ' defaults to Doc.LET.
        cFileName = ""
        OpenFileDialog.Filter = "Letter|*.LET"
        OpenFileDialog.Title = "Open Text File"
        ' The initial folder is iDataFilePath with its first character dropped.
        OpenFileDialog.InitialDirectory = iDataFilePath.ToString.Substring(1, iDataFilePath.ToString.Length - 1)
        If OpenFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' LoadFile with only a path expects RTF content, so a .LET file that is not RTF raises
            ' an exception here.
            RLetter.LoadFile(OpenFileDialog.FileName)
            cTempFile = ""
            cTempFile = OpenFileDialog.FileName.ToString
            i = cTempFile.ToString.Trim.Length
            ' Scans backwards for the last backslash and keeps the text after it. For example, for
            ' "C:\Data\Smith.LET" the scan stops at position 8, so cFileName becomes "Smith.LET".
            Do While i >= 1
                If Mid(cTempFile, i, 1) = "\" Then
                    Call Mid(cTempFile, 1, i)
                    cFileName = Mid(cTempFile, i + 1)
                    Exit Do
                End If
                i = i - 1
            Loop
            cTempFile = Nothing
            i = 0
        End If

    End Sub
    Private Sub SaveRTFFile()

        SaveFileDialog.Filter = "Letter|*.LET"
        SaveFileDialog.Title = "Save Text File"
        SaveFileDialog.InitialDirectory = iDataFilePath.ToString.Substring(1, iDataFilePath.ToString.Length - 1)

        cFileName = cFileName.ToString.Trim
        ' Offers the name of the last opened letter so a save overwrites it by default; otherwise
        ' it offers Doc.LET.
        If cFileName.ToString.Length > 0 Then
            SaveFileDialog.FileName = cFileName.ToString
        Else
            SaveFileDialog.FileName = "Doc.LET"
        End If
        If SaveFileDialog.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            If SaveFileDialog.FileName <> "" Then
                ' SaveFile with only a path writes RTF, the same format OpenRTFFile reads back.
                RLetter.SaveFile(SaveFileDialog.FileName.ToString)
            End If
        End If
    End Sub

#End Region

End Class
