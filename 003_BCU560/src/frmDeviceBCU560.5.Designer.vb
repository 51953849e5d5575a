Partial Class frmDeviceBCU560
    Inherits System.Windows.Forms.Form

    Friend WithEvents TxtBxP01 As System.Windows.Forms.TextBox
    Friend WithEvents LblP01 As System.Windows.Forms.Label
    Friend WithEvents TxtBxP97 As System.Windows.Forms.TextBox
    Friend WithEvents LblP97 As System.Windows.Forms.Label
    Friend WithEvents LblP09 As System.Windows.Forms.Label
    Friend WithEvents cbbxP09_dyn As System.Windows.Forms.ComboBox
    Friend WithEvents TCStat As System.Windows.Forms.TabControl
    Friend WithEvents TbPgUserStat_ As System.Windows.Forms.TabPage
    Friend WithEvents GrpBxUserCounter1 As System.Windows.Forms.GroupBox
    Friend WithEvents GrpBxUserErrors1 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnResetUserStat As System.Windows.Forms.Button
    Friend WithEvents BtnReadUserStat As System.Windows.Forms.Button
    Friend WithEvents TbPgStat_ges As System.Windows.Forms.TabPage
    Friend WithEvents GrpBxCounter1 As System.Windows.Forms.GroupBox
    Friend WithEvents GrpBxErrors1 As System.Windows.Forms.GroupBox
    Friend WithEvents BtnReadStat As System.Windows.Forms.Button
    Friend WithEvents TbPgStat_Hist As System.Windows.Forms.TabPage
    Friend WithEvents BtnResetHistorie As System.Windows.Forms.Button
    Friend WithEvents BtnReadHistorie As System.Windows.Forms.Button
    Friend WithEvents GrpBxHistorie As System.Windows.Forms.GroupBox
    Friend WithEvents LblAktuell As System.Windows.Forms.Label
    Friend WithEvents TxtBxHistAktBetriebstd As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxErrorHour2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxErrorHour3 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxErrorHour4 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxErrorHour5 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxErrorHour6 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxErrorHour7 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxErrorHour8 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxErrorHour9 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxErrorHour10 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxErrorHour1 As System.Windows.Forms.TextBox
    Friend WithEvents LblBetriebsstd As System.Windows.Forms.Label
    Friend WithEvents TxtBxError10 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxError9 As System.Windows.Forms.TextBox
    Friend WithEvents LblError10 As System.Windows.Forms.Label
    Friend WithEvents LblError9 As System.Windows.Forms.Label
    Friend WithEvents TxtBxError8 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxError7 As System.Windows.Forms.TextBox
    Friend WithEvents LblError8 As System.Windows.Forms.Label
    Friend WithEvents LblError7 As System.Windows.Forms.Label
    Friend WithEvents TxtBxError6 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxError5 As System.Windows.Forms.TextBox
    Friend WithEvents LblError6 As System.Windows.Forms.Label
End Class
