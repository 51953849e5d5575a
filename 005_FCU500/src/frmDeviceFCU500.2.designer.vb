Partial Class frmDeviceFCU500
    Inherits System.Windows.Forms.Form

    Friend WithEvents TC As System.Windows.Forms.TabControl
    Friend WithEvents ProcessValues As System.Windows.Forms.TabPage
    Friend WithEvents ChkBxHBReset As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBxHBVentilation As System.Windows.Forms.CheckBox
    Friend WithEvents ChkBxHBStart As System.Windows.Forms.CheckBox
    Friend WithEvents RTBxTemp As System.Windows.Forms.RichTextBox
    Friend WithEvents RTBxAnzeige As System.Windows.Forms.RichTextBox
    Friend WithEvents TxtBxFCode As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxWCode As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxBetriebsStatus As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxGeraeteStatus As System.Windows.Forms.TextBox
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TbPgParameters As System.Windows.Forms.TabPage

#Region "Tabs"

    Friend WithEvents TCParameter As System.Windows.Forms.TabControl
    Friend WithEvents TbPgLimits As System.Windows.Forms.TabPage
    Friend WithEvents TbPgTemps As System.Windows.Forms.TabPage
    Friend WithEvents TbPgAir As System.Windows.Forms.TabPage
#Region "Limits"
    Friend WithEvents TxtBxP47 As System.Windows.Forms.TextBox
    Friend WithEvents LblP47 As System.Windows.Forms.Label
    Friend WithEvents LblP46 As System.Windows.Forms.Label
    Friend WithEvents CbbxP46 As System.Windows.Forms.ComboBox
    Friend WithEvents TxtBxP45 As System.Windows.Forms.TextBox
    Friend WithEvents LblP45 As System.Windows.Forms.Label
    Friend WithEvents TxtBxP44 As System.Windows.Forms.TextBox
    Friend WithEvents LblP44 As System.Windows.Forms.Label
    Friend WithEvents TxtBxP42 As System.Windows.Forms.TextBox
    Friend WithEvents LblP42 As System.Windows.Forms.Label
    Friend WithEvents TxtBxP37 As System.Windows.Forms.TextBox
    Friend WithEvents LblP37 As System.Windows.Forms.Label
#End Region
#Region "Temps"
    Friend WithEvents TxtBxP34 As System.Windows.Forms.TextBox
    Friend WithEvents LblP34 As System.Windows.Forms.Label
    Friend WithEvents TxtBxP30 As System.Windows.Forms.TextBox
    Friend WithEvents LblP30 As System.Windows.Forms.Label
#End Region
#Region "Air"
    Friend WithEvents LblP41 As System.Windows.Forms.Label
    Friend WithEvents CbbxP41 As System.Windows.Forms.ComboBox
    Friend WithEvents LblP40 As System.Windows.Forms.Label
    Friend WithEvents CbbxP40 As System.Windows.Forms.ComboBox
    Friend WithEvents LblP38 As System.Windows.Forms.Label
    Friend WithEvents CbbxP38 As System.Windows.Forms.ComboBox
    Friend WithEvents LblP35 As System.Windows.Forms.Label
    Friend WithEvents CbbxP35 As System.Windows.Forms.ComboBox
    Friend WithEvents LblP32 As System.Windows.Forms.Label
    Friend WithEvents CbbxP32 As System.Windows.Forms.ComboBox
    Friend WithEvents LblP31 As System.Windows.Forms.Label
    Friend WithEvents CbbxP31 As System.Windows.Forms.ComboBox
    Friend WithEvents LblP29 As System.Windows.Forms.Label
    Friend WithEvents CbbxP29 As System.Windows.Forms.ComboBox
#End Region
#End Region
    Friend WithEvents TbPgTC As System.Windows.Forms.TabPage
    Friend WithEvents TbPgCommon As System.Windows.Forms.TabPage
    Friend WithEvents Debug As System.Windows.Forms.TabPage
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TimerProzesswerte As System.Windows.Forms.Timer
    Friend WithEvents cbBxBetriebsStatus As System.Windows.Forms.ComboBox
    Friend WithEvents CbbxGeraeteStatus As System.Windows.Forms.ComboBox
    Friend WithEvents TbPgStat As System.Windows.Forms.TabPage
    Friend WithEvents TCStat As System.Windows.Forms.TabControl
    Friend WithEvents TbPgUserStat_ As System.Windows.Forms.TabPage
    Friend WithEvents TbPgStat_ges As System.Windows.Forms.TabPage
    Friend WithEvents TbPgStat_Hist As System.Windows.Forms.TabPage

#Region "Statistik"

    Friend WithEvents GrpBxHistorie As System.Windows.Forms.GroupBox
    Friend WithEvents LblAktuell As System.Windows.Forms.Label
    Friend WithEvents TxtBxHistAktBetriebstd As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxErrorHour2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxErrorHour3 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxErrorHour4 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxErrorHour5 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxErrorHour6 As System.Windows.Forms.TextBox
    Friend WithEvents TxtBxErrorHour7 As System.Windows.Forms.TextBox

#End Region

End Class
