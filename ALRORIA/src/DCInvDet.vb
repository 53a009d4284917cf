' Declares the designer half of a Windows Forms dialog: the controls it lays out and the cleanup
' run when it is disposed. It holds labels, a notes text box, save and cancel buttons, a date
' editor and eight ComponentOne numeric editors. A few plain fields keep per-instance values for
' the form's other code. Dispose first releases the designer's component container, then always
' hands off to the base Form.
Imports VB = Microsoft.VisualBasic

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class DCInvDet
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base disposal run even if disposing the component container
        ' throws.
        Try
            ' The container is released only on an explicit Dispose (disposing True), not from a
            ' finalizer, and only if it was ever created, so a Nothing container is skipped.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Base Form disposal also disposes the child controls, so the fields below need no
            ' separate cleanup here.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses bind to each control's events, and rebinds them if the field
    ''' is reassigned. Friend exposes the controls to code in the same assembly.
    ''' </summary>
    Friend WithEvents lblFax As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents lblCellNo As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lblPlateNo As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lblUnitNo As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents lblDecal As System.Windows.Forms.Label
    Friend WithEvents lblMVDate As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents lblYear As System.Windows.Forms.Label
    Friend WithEvents lblPstNo As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents lblPstNoText As System.Windows.Forms.Label
    Friend WithEvents lblMake As System.Windows.Forms.Label
    Friend WithEvents lblHours As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents lblVeh_Id As System.Windows.Forms.Label
    Friend WithEvents lblKmMp As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents lblMileage As System.Windows.Forms.Label
    Friend WithEvents lblRegNo As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents lblPoNum As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblCredit As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents lblDebit As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox9 As System.Windows.Forms.GroupBox
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    ''' <summary>
    ''' These numeric editors come from the ComponentOne C1Input library and must be referenced by
    ''' the project.
    ''' </summary>
    Friend WithEvents C1NTotAdj As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents C1NPstAdj As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents C1NGstAdj As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents lblGSTADJ As System.Windows.Forms.Label
    Friend WithEvents C1NPartsAdj As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents C1DTransDate As C1.Win.C1Input.C1DateEdit
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents lblPstAdj As System.Windows.Forms.Label
    Friend WithEvents C1NLabourAdj As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents C1NSuppliesAdj As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents lblLabourAdjCap As System.Windows.Forms.Label
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents C1NOTax1Adj As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents C1NOTax2Adj As C1.Win.C1Input.C1NumericEdit
    Friend WithEvents lblOTax1Adj As System.Windows.Forms.Label
    Friend WithEvents lblOTax2Adj As System.Windows.Forms.Label

    ''' <summary>
    ''' Class-level Dim fields are Private. A Long starts at 0 until some code assigns it.
    ''' </summary>
    Dim nInvNum As Long
    ''' <summary>
    ''' In VB.NET the trailing As String applies to every name in the list, so all three fields are
    ''' Strings that start as Nothing.
    ''' </summary>
    Dim cWhich, cCust, cLabSpell As String
    ''' <summary>
    ''' A Date field holds the type's default value until assigned.
    ''' </summary>
    Dim dInvDate As Date

End Class
