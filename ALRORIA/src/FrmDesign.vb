' Hosts a report designer, a print preview and a property grid so that the report definitions held
' in one XML file can be edited and saved back. On load, OpenFile reads the report names from the
' file through GetReportInfo, loads each name into its own C1Report and wraps it in a ReportHolder
' in the list. Picking a list entry hands that report to the designer. Edits in the designer or
' the grid set the dirty flag and call UpdateUI, which keeps the toolbar in step with the
' designer's clipboard and undo state. Switching to preview copies the designer's report into the
' separate _c1r component and renders it, and SaveFile writes every listed report under one
' Reports root element.
Imports C1.C1Report
Imports C1.Win.C1ReportDesigner
Imports C1.Win.C1Preview
Imports System.Xml

Public Class FrmDesign


    '------------------------------------------------------------------------------------------------
    ' RDesignEx: Application to design/edit one or more C1Report objects and save
    ' them to XML report definition files.
    '------------------------------------------------------------------------------------------------

    '------------------------------------------------------------------------------------------------
    ' private data
    Private _fileName As String = ""
    ''' <summary>
    ''' Set by every designer or property-grid change and cleared only by NewFile and a completed
    ''' save; UpdateUI appends " *" to the status while it is set.
    ''' </summary>
    Private _dirty As Boolean
    ''' <summary>
    ''' Holds the report names that GetReportInfo returns for the file being opened; OpenFile then
    ''' loops over these names to load each report.
    ''' </summary>
    Private ReportsXML() As String


    '------------------------------------------------------------------------------------------------
    Private Sub FrmDesign_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' start the application in design view
        UpdateUI()

        ' Runs after UpdateUI, so the toolbar is already in a consistent state even if opening is
        ' cancelled and no report is loaded.
        OpenFile()

    End Sub

    ''' <summary>
    ''' Each button is tested on its own, so only the branch for the clicked button does its work;
    ''' Cut and Paste also share the undo snapshot step.
    ''' </summary>
    Private Sub _tb_ButtonClick(ByVal sender As Object, ByVal e As ToolBarButtonClickEventArgs) Handles _tb.ButtonClick

        ' tools
        If e.Button.Equals(_btnDesign) Then
            SetDesignMode(True)
        End If
        If e.Button.Equals(_btnPreview) Then
            SetDesignMode(False)
        End If

        ' files
        If e.Button.Equals(_btnOpen) Then
            OpenFile()
        End If
        If e.Button.Equals(_btnSave) Then
            SaveFile()
        End If

        ' clipboard
        If e.Button.Equals(_btnCut) Or e.Button.Equals(_btnPaste) Then
            ' save state before executing
            _c1rd.UndoStack.SaveState()
        End If
        If e.Button.Equals(_btnCut) Then
            _c1rd.ClipboardHandler.Cut()
        End If
        If e.Button.Equals(_btnCopy) Then
            _c1rd.ClipboardHandler.Copy()
        End If
        If e.Button.Equals(_btnPaste) Then
            _c1rd.ClipboardHandler.Paste()
        End If

        ' undo
        If e.Button.Equals(_btnUndo) Then
            _c1rd.UndoStack.Undo()
        End If
        If e.Button.Equals(_btnRedo) Then
            _c1rd.UndoStack.Redo()
        End If

    End Sub

    Private Sub _list_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) _
    Handles _list.SelectedIndexChanged

        ' select report in design view and property grid
        SetDesignMode(True)
        ' Clearing the designer report and the preview document first means that an empty
        ' selection (index -1) leaves nothing shown instead of the previous report.
        _c1rd.Report = Nothing
        _c1ppv.Document = Nothing
        If _list.SelectedIndex > -1 Then
            ' SelectedItem is an Object, so this is a late-bound call; it assigns the list item's
            ' own C1Report, which is the same object SaveFile later iterates over.
            _c1rd.Report = _list.SelectedItem.Report
        End If

    End Sub

    Private Sub _ppg_PropertyValueChanged(ByVal s As Object, ByVal e As PropertyValueChangedEventArgs) _
    Handles _ppg.PropertyValueChanged

        ' let the rdesigner object update its member variables
        _c1rd.Refresh()

        ' track changes in order to warn the user
        _dirty = True
        UpdateUI()

    End Sub

    Private Sub _c1rd_ValuesChanged(ByVal sender As Object, ByVal e As EventArgs) _
    Handles _c1rd.ValuesChanged

        ' track changes in order to warn the user
        _c1rd.Refresh()
        _dirty = True
        UpdateUI()

    End Sub

    Private Sub _c1rd_SelectionChanged(ByVal sender As Object, ByVal e As EventArgs) _
    Handles _c1rd.SelectionChanged

        ' select report in design view and property grid
        Dim flds() As Object = _c1rd.SelectedFields
        ' The fields come first, then the section, then the whole report, so the grid shows the
        ' most specific selection; several fields go into SelectedObjects so they are edited
        ' together.
        If flds.Length > 0 Then
            _lblPropGrid.Text = "Field Properties"
            _ppg.SelectedObjects = flds

        ElseIf Not IsNothing(_c1rd.SelectedSection) Then
            _lblPropGrid.Text = "Section Properties"
            _ppg.SelectedObject = _c1rd.SelectedSection

        ElseIf Not IsNothing(_c1rd.Report) Then
            _lblPropGrid.Text = "Report Properties"
            _ppg.SelectedObject = _c1rd.Report

        Else
            _lblPropGrid.Text = "Properties"
            _ppg.SelectedObject = Nothing
        End If

        UpdateUI()

    End Sub

    '------------------------------------------------------------------------------------------------
    ' implementation
    Private Sub UpdateUI()

        ' update status
        Dim status As String = ""
        ' The status stays empty until a file name is set; for example, after opening
        ' D:\Data\CHEQ_VSI.XML and making an edit, it reads " - [D:\Data\CHEQ_VSI.XML] *".
        If _fileName.Length > 0 Then
            status = String.Format("{0} - [{1}]", "", _fileName)
            If _dirty Then status &= " *"
        End If

        ' update UI
        Dim design As Boolean = _c1rd.Visible AndAlso Not IsNothing(_c1rd.Report)
        ' With no report loaded, design is False, so Preview shows as pushed and the clipboard and
        ' undo buttons are disabled, even while the designer is visible.
        _btnDesign.Pushed = design
        _btnPreview.Pushed = Not design

        ' clipboard buttons
        _btnCut.Enabled = design AndAlso _c1rd.ClipboardHandler.CanCut
        _btnCopy.Enabled = design AndAlso _c1rd.ClipboardHandler.CanCut
        _btnPaste.Enabled = design AndAlso _c1rd.ClipboardHandler.CanPaste

        ' undo buttons
        _btnUndo.Enabled = design AndAlso _c1rd.UndoStack.CanUndo
        _btnRedo.Enabled = design AndAlso _c1rd.UndoStack.CanRedo

    End Sub

    Private Sub SetDesignMode(ByVal design As Boolean)

        ' toggle design vs. preview view
        _c1rd.Visible = design
        _c1ppv.Visible = Not design
        If Not design Then
            _lblPropGrid.Text = "Properties"
            _ppg.SelectedObject = Nothing
        End If

        ' update report
        If Not design AndAlso Not IsNothing(_c1rd.Report) Then

            ' copy report from designer
            _c1ppv.Document = Nothing
            ' Preview renders into _c1r, not into the designer's report object, so the report
            ' being edited is not the one that gets rendered.
            _c1r.CopyFrom(_c1rd.Report)

            ' render report into the built-in document
            Me.Cursor = Cursors.WaitCursor
            _c1r.Render()

            ' update the print preview control
            If _c1r.GetPageCount() > 0 Then
                _c1ppv.Document = _c1r.Document
            End If
            Me.Cursor = Cursors.Default
        End If

        ' update UI
        UpdateUI()

    End Sub

    ''' <summary>
    ''' OpenFile calls this only after the report names were read, so a cancelled or failed open
    ''' keeps the reports already in the list.
    ''' </summary>
    Private Sub NewFile()

        ' initialize with empty data
        _fileName = ""
        _dirty = False
        _list.Items.Clear()
        _c1ppv.Document = Nothing
        _c1rd.Report = Nothing
        UpdateUI()

    End Sub

    Public Function OpenFile() As Boolean

        Dim ReportDefinition As String = ""

        ' Strips one trailing backslash so that appending "\CHEQ_VSI.XML" gives a single
        ' separator; for example, "D:\Data\" becomes "D:\Data" and the path becomes
        ' "D:\Data\CHEQ_VSI.XML".
        If SysVar.iDataFilePath.ToString.EndsWith("\") Then
            ReportDefinition = Mid(SysVar.iDataFilePath.ToString(), 1, SysVar.iDataFilePath.ToString.Length - 1)
        End If

        Dim fn As String = ReportDefinition.ToString() + "\CHEQ_VSI.XML"
        Dim rptName As String

        ' The dialog appears only when the fixed file is missing, and its filter offers only files
        ' named CHEQ_VSI.XML.
        If Not System.IO.File.Exists(ReportDefinition.ToString() + "\CHEQ_VSI.XML") Then
            ' select one XML file
            Dim d As New OpenFileDialog()
            d.InitialDirectory = ReportDefinition.ToString()
            d.DefaultExt = "xml"
            d.Filter = "XML files (CHEQ_VSI.XML)|CHEQ_VSI.XML"
            d.FileName = "CHEQ_VSI.XML"
            d.Title = "Open Report Definition File"
            ' On cancel the method returns False, and no form state has been changed yet.
            If Not d.ShowDialog() = DialogResult.OK Then
                Return False
            End If
            fn = d.FileName
        End If

        ' get list of report names in the file
        ReportsXML = Nothing
        Try
            ReportsXML = _c1r.GetReportInfo(fn.ToString())
        Catch
            ' This check runs only when GetReportInfo throws. ReportsXML is cleared before the
            ' call, so any failure stops here.
            If IsNothing(ReportsXML) OrElse ReportsXML.Length = 0 Then
                MessageBox.Show("Invalid (or empty) report defintion file")
                Return False
            End If
        End Try

        ' initialize with empty data
        NewFile()

        ' load all reports in the file
        Me.Cursor = Cursors.WaitCursor
        _fileName = fn.ToString()
        ' Each name loads into a new C1Report; a failure is shown and that report is skipped, so
        ' the other reports in the file still load.
        For Each rptName In ReportsXML
            Try
                Dim report As New C1Report
                report.Load(_fileName, rptName)
                _list.Items.Add(New ReportHolder(report))
            Catch ex As Exception
                MessageBox.Show(String.Format("Error loading report {0}: {1}", rptName, ex.Message))
            End Try
        Next
        Me.Cursor = Cursors.Default

        ' show first one in UI
        If _list.Items.Count > 0 Then
            ' Setting the index raises _list_SelectedIndexChanged, which places the first report
            ' in the designer.
            _list.SelectedIndex = 0
        End If


        ReportDefinition = Nothing
        fn = Nothing

        Return True

    End Function

    Public Sub SaveFile()

        Dim d As New SaveFileDialog()

        ' Falls back to the fixed file name when nothing has been opened, so the dialog still
        ' proposes a name.
        If _fileName.ToString().Trim.Length = 0 Then
            _fileName = "CHEQ_VSI.XML"
        End If

        d.FileName = _fileName
        d.Title = "Save Report Definition File"
        ' Cancelling the dialog leaves _fileName and the dirty flag as they were.
        If d.ShowDialog() = DialogResult.OK Then

            ' save them to disk as a single XML file
            Dim w As New XmlTextWriter(d.FileName, System.Text.Encoding.Default)
            w.Formatting = Formatting.Indented
            w.Indentation = 2
            w.WriteStartDocument()
            Me.Cursor = Cursors.WaitCursor
            ' The reports are written in list order, one after another, inside a single Reports
            ' element.
            w.WriteStartElement("Reports")
            Dim r As ReportHolder
            For Each r In _list.Items
                r.Report.Save(w)
            Next
            w.WriteEndElement()
            Me.Cursor = Cursors.Default
            w.Close()

            ' update app status
            _fileName = d.FileName
            _dirty = False
            UpdateUI()

        End If

    End Sub

End Class
