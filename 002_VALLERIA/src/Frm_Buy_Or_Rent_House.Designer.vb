Partial Class Frm_Buy_Or_Rent_House
    Inherits System.Windows.Forms.Form

    Friend WithEvents W7yMhgc9sum As System.Windows.Forms.Button
    Friend WithEvents aEMMD8RtLxB As System.Windows.Forms.Button
    Friend WithEvents FkIM8X3IQSf As System.Windows.Forms.TabPage
    Friend WithEvents UDRM8OESaZK As System.Windows.Forms.TabPage
    Friend WithEvents De2M8EbeBcr As System.Windows.Forms.TabPage
    Friend WithEvents wMAM8QmUvxT As System.Windows.Forms.TabControl
    Friend WithEvents NdsM8WnhEn6 As System.Windows.Forms.GroupBox
    Friend WithEvents DCAM8DdD2Te As System.Windows.Forms.Button
    Friend WithEvents BMRMb3CcH9P As System.Windows.Forms.Label
    Friend WithEvents nmlM8LOKqNA As System.Windows.Forms.NumericUpDown
    Friend WithEvents yGbMLopyRYR As System.Windows.Forms.Label
    Friend WithEvents x4PMbiVNQQE As System.Windows.Forms.Label
    Friend WithEvents zQNM8hVVhX0 As System.Windows.Forms.NumericUpDown
    Friend WithEvents o4hMbaSBy3c As System.Windows.Forms.Label
    Friend WithEvents KtmMDWJqiZb As System.Windows.Forms.Label
    Friend WithEvents dWcM85M0r5y As System.Windows.Forms.NumericUpDown
    Friend WithEvents QOpM5DdGIjp As System.Windows.Forms.Label
    Friend WithEvents vogMAMXMy04 As System.Windows.Forms.Label
    Friend WithEvents A7TMdBd9BTi As System.Windows.Forms.ComboBox
    Friend WithEvents gVtM8VCEstP As System.Windows.Forms.CheckBox
    Friend WithEvents xwIM8dWloXX As System.Windows.Forms.CheckBox
    Friend WithEvents APJMDXixWox As System.Windows.Forms.Label
    Friend WithEvents JRVM8IagowJ As System.Windows.Forms.TextBox
    Friend WithEvents yg8MDLiDwed As System.Windows.Forms.Label
    Friend WithEvents WrYM8lsKb7k As System.Windows.Forms.TextBox
    Friend WithEvents HQSM18Y0Xgw As System.Windows.Forms.Label
    Friend WithEvents gxYM88aZLLc As System.Windows.Forms.TextBox
    Friend WithEvents kGLMD5EAEIq As System.Windows.Forms.Label
    Friend WithEvents wK6M8cVPfYA As System.Windows.Forms.TextBox
    Friend WithEvents TL7MjMnXSJd As System.Windows.Forms.Label
End Class
