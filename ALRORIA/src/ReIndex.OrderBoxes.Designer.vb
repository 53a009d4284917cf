Partial Class ReIndex
    Inherits System.Windows.Forms.Form

    Friend WithEvents txtWorderDate As System.Windows.Forms.TextBox
    Friend WithEvents txtWorderUser As System.Windows.Forms.TextBox
    Friend WithEvents GroupBox19 As System.Windows.Forms.GroupBox
    Friend WithEvents ChkPO As System.Windows.Forms.CheckBox
    Friend WithEvents txtPODate As System.Windows.Forms.TextBox
    Friend WithEvents txtPOUser As System.Windows.Forms.TextBox
    Friend WithEvents ChkIns As System.Windows.Forms.CheckBox
    Friend WithEvents txtInsDate As System.Windows.Forms.TextBox
    Friend WithEvents txtInsUser As System.Windows.Forms.TextBox
End Class
