Partial Class Form1
    Inherits System.Windows.Forms.Form

#Region "Code gerado pelo Windows Form Designer"

    Friend WithEvents text2_off_radio As System.Windows.Forms.RadioButton
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents RadioButton9 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton10 As System.Windows.Forms.RadioButton
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents RadioButton11 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton12 As System.Windows.Forms.RadioButton
    Friend WithEvents ShapeContainer3 As Microsoft.VisualBasic.PowerPacks.ShapeContainer
    Friend WithEvents RectangleShape3 As Microsoft.VisualBasic.PowerPacks.RectangleShape
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox
    Friend WithEvents RadioButton13 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButton14 As System.Windows.Forms.RadioButton
    Friend WithEvents TEC_83 As System.Windows.Forms.CheckBox
    Friend WithEvents TEC_85 As System.Windows.Forms.CheckBox
    Friend WithEvents TEC_86 As System.Windows.Forms.CheckBox
    Friend WithEvents Tec_11 As System.Windows.Forms.CheckBox
    Friend WithEvents TEC_82 As System.Windows.Forms.CheckBox
    Friend WithEvents Tec_12 As System.Windows.Forms.CheckBox
    Friend WithEvents TEC_84 As System.Windows.Forms.CheckBox
    Friend WithEvents TEC_13 As System.Windows.Forms.CheckBox
    Friend WithEvents TEC_76 As System.Windows.Forms.CheckBox
    Friend WithEvents TEC_14 As System.Windows.Forms.CheckBox
    Friend WithEvents TEC_75 As System.Windows.Forms.CheckBox
    Friend WithEvents TEC_15 As System.Windows.Forms.CheckBox
    Friend WithEvents TEC_74 As System.Windows.Forms.CheckBox
    Friend WithEvents TEC_16 As System.Windows.Forms.CheckBox
    Friend WithEvents TEC_73 As System.Windows.Forms.CheckBox
    Friend WithEvents TEC_21 As System.Windows.Forms.CheckBox
    Friend WithEvents TEC_72 As System.Windows.Forms.CheckBox
    Friend WithEvents TEC_24 As System.Windows.Forms.CheckBox
    Friend WithEvents TEC_81 As System.Windows.Forms.CheckBox
    Friend WithEvents TEC_22 As System.Windows.Forms.CheckBox
    Friend WithEvents TEC_71 As System.Windows.Forms.CheckBox
    Friend WithEvents TEC_25 As System.Windows.Forms.CheckBox
    Friend WithEvents TEC_66 As System.Windows.Forms.CheckBox
    Friend WithEvents TEC_23 As System.Windows.Forms.CheckBox
    Friend WithEvents TEC_63 As System.Windows.Forms.CheckBox
    Friend WithEvents TEC_26 As System.Windows.Forms.CheckBox
    Friend WithEvents TEC_65 As System.Windows.Forms.CheckBox
    Friend WithEvents TEC_31 As System.Windows.Forms.CheckBox
    Friend WithEvents TEC_62 As System.Windows.Forms.CheckBox
    Friend WithEvents TEC_41 As System.Windows.Forms.CheckBox
    Friend WithEvents TEC_64 As System.Windows.Forms.CheckBox
    Friend WithEvents TEC_32 As System.Windows.Forms.CheckBox
    Friend WithEvents TEC_61 As System.Windows.Forms.CheckBox
    Friend WithEvents TEC_33 As System.Windows.Forms.CheckBox
    Friend WithEvents TEC_56 As System.Windows.Forms.CheckBox
    Friend WithEvents TEC_34 As System.Windows.Forms.CheckBox
    Friend WithEvents TEC_55 As System.Windows.Forms.CheckBox
    Friend WithEvents TEC_35 As System.Windows.Forms.CheckBox
    Friend WithEvents TEC_54 As System.Windows.Forms.CheckBox

#End Region

End Class
