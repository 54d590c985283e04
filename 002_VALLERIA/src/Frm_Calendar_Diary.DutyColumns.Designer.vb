Partial Class Frm_Calendar_Diary
    Inherits System.Windows.Forms.Form

    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents DgvOutPatientSet As System.Windows.Forms.DataGridView
    Friend WithEvents Splitter1 As System.Windows.Forms.Splitter
    Friend WithEvents Duty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DutyDoctor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Schedule As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ScheduleDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents PackageType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Registration As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ScheduleID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DoctorID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Group As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OutPatientsType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SupervisorID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Specialty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents BtnAlter As System.Windows.Forms.Button
    Friend WithEvents BtnCopy As System.Windows.Forms.Button
    Friend WithEvents BtnClear As System.Windows.Forms.Button
    Friend WithEvents LabDate As System.Windows.Forms.Label
    Friend WithEvents BtnClose As System.Windows.Forms.Button
    Friend WithEvents LabDescription As System.Windows.Forms.Label
    Friend WithEvents CmsDgvLabItem As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ClearTheCurrentLine As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BtnSave As System.Windows.Forms.Button

End Class
