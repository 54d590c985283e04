' Holds the form's menu entries as private fields, some clickable ToolStripMenuItem objects and
' some ToolStripSeparator dividers, each declared WithEvents so that methods of the form marked
' with a Handles clause on a field receive that control's events. Every field starts as Nothing
' and raises nothing until a control is assigned to it. Assigning a new control to a field
' detaches those handlers from the old control and attaches them to the new one.
Partial Public Class Frm_Main
    Inherits System.Windows.Forms.Form

    Private WithEvents RefreshMsg As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents SendMsg As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents SendMsgStop As System.Windows.Forms.ToolStripSeparator
    Private WithEvents CallList As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents CallPatient As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ReSendCall As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ToolStripSeparator15 As System.Windows.Forms.ToolStripSeparator
    Private WithEvents RepeatCall As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents EnTiaoQuery As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ChangeDoc As System.Windows.Forms.ToolStripSeparator
    Private WithEvents ZhongCanYinPian As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ChangeRoom As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ChangeRoomStop As System.Windows.Forms.ToolStripSeparator
    Private WithEvents JiaoZhenBanShi_P As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents NoComeIn As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents NoComeInStop As System.Windows.Forms.ToolStripSeparator
    Private WithEvents BackPatient As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents RebackPatient As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents Hosp_AP_Patient As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents zxguahao As System.Windows.Forms.ToolStripMenuItem

End Class
