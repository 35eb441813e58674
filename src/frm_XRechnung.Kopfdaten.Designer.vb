Partial Class frm_XRechnung
    Inherits System.Windows.Forms.Form

    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents TabPage6 As TabPage
    Friend WithEvents TabPage7 As TabPage
    Friend WithEvents txt_BT_44 As TextBox
    Friend WithEvents txt_BT_28 As TextBox
    Friend WithEvents txt_BT_45 As TextBox
    Friend WithEvents txt_BT_29 As TextBox
    Friend WithEvents txt_BT_41 As TextBox
    Friend WithEvents txt_BT_43 As TextBox
    Friend WithEvents txt_BT_42 As TextBox
    Friend WithEvents txt_BT_38 As TextBox
    Friend WithEvents txt_BT_32 As TextBox
    Friend WithEvents txt_BT_31 As TextBox
    Friend WithEvents txt_BT_35 As TextBox
    Friend WithEvents txt_BT_37 As TextBox
    Friend WithEvents txt_BT_34 As TextBox
    Friend WithEvents txt_BT_27 As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents txt_BT_46 As TextBox
    Friend WithEvents txt_BT_56 As TextBox
    Friend WithEvents txt_BT_58 As TextBox
    Friend WithEvents txt_BT_57 As TextBox
    Friend WithEvents txt_BT_53 As TextBox
    Friend WithEvents txt_BT_48 As TextBox
    Friend WithEvents txt_BT_50 As TextBox
    Friend WithEvents txt_BT_52 As TextBox
    Friend WithEvents txt_BT_49 As TextBox
    Friend WithEvents txt_BT_73 As TextBox
    Friend WithEvents txt_BT_74 As TextBox
    Friend WithEvents txt_BT_72 As TextBox
    Friend WithEvents txt_BT_02 As TextBox
    Friend WithEvents txt_BT_26 As TextBox
    Friend WithEvents txt_BT_01 As TextBox
    Friend WithEvents txt_BT_10 As TextBox
    Friend WithEvents txt_BT_13 As TextBox
    Friend WithEvents txt_BT_25 As TextBox
    Friend WithEvents txt_BT_11 As TextBox
    Friend WithEvents cmb_BT_3 As ComboBox
    Friend WithEvents cmb_BT_20 As ComboBox
    Friend WithEvents cmb_BT_81 As ComboBox
End Class
