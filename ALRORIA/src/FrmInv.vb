' Declares the fields of a Windows Forms form: mostly labels, plus group boxes, check boxes, a
' tool strip with four buttons and a help provider; the `WithEvents` fields let any method with a
' matching `Handles` clause receive their events.
Partial Public Class FrmInv
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Private to `FrmInv`, so only members of this class can read or set these two strings; like
    ''' any `String` field, each holds `Nothing` until a value is assigned.
    ''' </summary>
    Private cIndex As String
    Private cLabSpell As String
    ''' <summary>
    ''' `Friend` lets any code in the same assembly reach these controls directly, not just this
    ''' form. `WithEvents` ties `Handles`-bound handlers to the field rather than to one object:
    ''' assigning a new control moves those handlers to it, and a field still set to `Nothing`
    ''' raises no events.
    ''' </summary>
    Friend WithEvents lblUnitNo As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents lblDecal As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents lblYear As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents lblMake As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents lblVeh_Id As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents lblRegNo As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents lblPoNum As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents lblMileage As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents lblKmMp As System.Windows.Forms.Label
    Friend WithEvents lblHours As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents lblPstNo As System.Windows.Forms.Label
    Friend WithEvents lblMVDate As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents lblParts As System.Windows.Forms.Label
    ''' <summary>
    ''' A `GroupBox` is a container, so controls placed in its `Controls` collection move, hide and
    ''' disable along with it.
    ''' </summary>
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblLabourCap As System.Windows.Forms.Label
    Friend WithEvents lblLabour As System.Windows.Forms.Label
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents lblSupplies As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents lblDisCount As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents lblPstNoText As System.Windows.Forms.Label
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents lblSubTot As System.Windows.Forms.Label
    Friend WithEvents lblGstText As System.Windows.Forms.Label
    Friend WithEvents lblGst As System.Windows.Forms.Label
    Friend WithEvents lblPstText As System.Windows.Forms.Label
    Friend WithEvents lblPst As System.Windows.Forms.Label
    Friend WithEvents lblOtherTax1Text As System.Windows.Forms.Label
    Friend WithEvents lblOtherTax1 As System.Windows.Forms.Label
    Friend WithEvents lblOtherTax2Text As System.Windows.Forms.Label
    Friend WithEvents lblOtherTax2 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents lblInterest As System.Windows.Forms.Label
    ''' <summary>
    ''' A `CheckBox` raises `CheckedChanged` each time its `Checked` value flips, whether the user
    ''' clicks it or code sets it, so any handler bound through this field runs in both cases.
    ''' </summary>
    Friend WithEvents ChkChgPst As System.Windows.Forms.CheckBox
    Friend WithEvents lblAmt_Paid As System.Windows.Forms.Label
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents lblVoid As System.Windows.Forms.Label
    Friend WithEvents ChkSupYn As System.Windows.Forms.CheckBox
    Friend WithEvents lblMech As System.Windows.Forms.Label
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents ChkAcct As System.Windows.Forms.CheckBox
    Friend WithEvents lblBadDebt As System.Windows.Forms.Label
    Friend WithEvents lblOrderNum As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents lblServiceDue As System.Windows.Forms.Label
    Friend WithEvents lblKmMpDue As System.Windows.Forms.Label
    Friend WithEvents lblMileageDue As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents lblDueDate As System.Windows.Forms.Label
    Friend WithEvents lblHoursDue As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents lblSixId As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents lblModel As System.Windows.Forms.Label
    Friend WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' A `ToolStrip` hosts `ToolStripButton` items rather than child controls; the buttons declared
    ''' below are items, and each raises its own `Click` event.
    ''' </summary>
    Friend WithEvents ToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents TSFind As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSParts As System.Windows.Forms.ToolStripButton
    Friend WithEvents TSLabour As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' A `HelpProvider` is a component rather than a visible control; it shows help for a control
    ''' only after help text or a help keyword has been set for that control, and pressing F1 on it
    ''' then displays that help.
    ''' </summary>
    Friend WithEvents SyraLioHelpProvider As System.Windows.Forms.HelpProvider
End Class
