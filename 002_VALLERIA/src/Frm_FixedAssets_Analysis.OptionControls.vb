Partial Public Class Frm_FixedAssets_Analysis
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Because these fields are declared WithEvents, any method with a Handles clause on one of
    ''' them is attached when a control is assigned to the field and detached when the field is
    ''' reassigned or set to Nothing.
    ''' </summary>
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' RadioButtons that share a parent container uncheck each other automatically, so which
    ''' options exclude each other depends on the container each one is added to.
    ''' </summary>
    Friend WithEvents optMonth As System.Windows.Forms.RadioButton
    Friend WithEvents optYeas As System.Windows.Forms.RadioButton
    Friend WithEvents optSeason As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents optZCBF As System.Windows.Forms.RadioButton
    Friend WithEvents optZCZC As System.Windows.Forms.RadioButton
    Friend WithEvents optZCLX As System.Windows.Forms.RadioButton
    Friend WithEvents optZCZT As System.Windows.Forms.RadioButton
    Friend WithEvents lblJSKSCQ As System.Windows.Forms.Label
    Friend WithEvents dtpKSJ As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpJZJ As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpZZJSKS As System.Windows.Forms.DateTimePicker
    Friend WithEvents dtpLJSJ As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkBBQC As System.Windows.Forms.CheckBox
    Friend WithEvents cmbAreaFilter As System.Windows.Forms.ComboBox
    Friend WithEvents txtFilter As System.Windows.Forms.TextBox
    Friend WithEvents cmbSortType As System.Windows.Forms.ComboBox
    Friend WithEvents lblLED As System.Windows.Forms.Label
    ''' <summary>
    ''' Click handlers for these buttons bind through Handles on these fields.
    ''' </summary>
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents btnSearch As System.Windows.Forms.Button
End Class
