' Declares, as one part of a partial Form class, the fields through which the form's controls are
' reached: three buttons, a TabControl with three TabPage fields, four GroupBoxes, three
' NumericUpDowns, a ComboBox, three CheckBoxes, many Label and TextBox pairs, a component
' container and a Boolean flag. Every control field is Friend WithEvents, so methods elsewhere in
' the class can bind to its events with Handles clauses, and each binding follows whatever
' instance the field currently holds. No field is assigned in this part, so each control field
' starts as Nothing and isLoaded starts as False. Any code that reads a control before it is
' created and assigned fails with a NullReferenceException. The DesignerGenerated attribute marks
' the class as maintained by the Windows Forms designer, which rewrites this declaration list when
' the form is edited visually, so hand edits to these lines can be lost.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Frm_Buy_Or_Rent_House
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds components that are not controls and so are not in the form's Controls collection. It
    ''' stays Nothing until something assigns a container, so any cleanup that walks it has to test
    ''' for Nothing first.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' The three Cmd buttons are plain Button fields. A click reaches code only through a handler
    ''' bound to the field's Click event, so renaming a field also means updating the Handles clause
    ''' that names it.
    ''' </summary>
    Friend WithEvents CmdClear As System.Windows.Forms.Button
    Friend WithEvents CmdClose As System.Windows.Forms.Button
    Friend WithEvents TabPageChangeHouse1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPageBuyHouse As System.Windows.Forms.TabPage
    Friend WithEvents TabPageRentOrBuy As System.Windows.Forms.TabPage
    ''' <summary>
    ''' Despite the TabPage prefix in its name, this is the only TabControl field here, while the
    ''' three fields above it are real TabPage objects. Code that switches pages has to go through
    ''' this field's SelectedTab or SelectedIndex, not through the TabPage fields.
    ''' </summary>
    Friend WithEvents TabPageBuyOrRentHouse As System.Windows.Forms.TabControl
    ''' <summary>
    ''' First of four GroupBox fields. A GroupBox has its own Controls collection, so a child
    ''' control's Location is measured from the box, not from the form or the tab page.
    ''' </summary>
    Friend WithEvents gbRentOrBuy As System.Windows.Forms.GroupBox
    Friend WithEvents CmdSave As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    ''' <summary>
    ''' NumericUpDown reports its Value as Decimal and clamps it to its Minimum and Maximum. Values
    ''' read from these three controls are therefore already numeric and bounded, unlike the text
    ''' box values.
    ''' </summary>
    Friend WithEvents NumericUpDown1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown2 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents NumericUpDown3 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    ''' <summary>
    ''' ComboBox1 is the only ComboBox field. Its SelectedIndex is -1 while nothing is chosen, so
    ''' code that indexes by it has to handle that case.
    ''' </summary>
    Friend WithEvents ComboBox1 As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' CheckBox1 and CheckBox2 expose a Boolean Checked value. CheckedChanged fires on every
    ''' change, including changes made from code, so a handler can run while other fields are still
    ''' being set.
    ''' </summary>
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox2 As System.Windows.Forms.CheckBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    ''' <summary>
    ''' From here on the inputs and results are TextBox fields. Text is always a String, so any
    ''' arithmetic on these values needs a parse step, and empty or non-numeric text has to be
    ''' handled by whatever reads it.
    ''' </summary>
    Friend WithEvents txtFuturePrice As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtYearAverageAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtTotalRentFee As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtIncreaseRateYear As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtMonthAmt As System.Windows.Forms.TextBox
    Friend WithEvents LabelSubject As System.Windows.Forms.Label
    Friend WithEvents txtYearRequired As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents txtAnnualAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtPaymentYear As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents txtDebtRate As System.Windows.Forms.TextBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents txtDebtAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents txtFirstRate As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtRentorbuyResult As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    ''' <summary>
    ''' TextBox11 through TextBox28 have generic numbered names, and each is declared straight after
    ''' a numbered Label. Declaration order has no effect on placement, which comes from each
    ''' control's Location and parent.
    ''' </summary>
    Friend WithEvents TextBox11 As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TextBox12 As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents TextBox13 As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents TextBox14 As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents TextBox15 As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents TextBox16 As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents TextBox17 As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents TextBox18 As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents TextBox19 As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents TextBox20 As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents TextBox21 As System.Windows.Forms.TextBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents TextBox22 As System.Windows.Forms.TextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents TextBox23 As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents TextBox24 As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents TextBox25 As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents TextBox26 As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents TextBox27 As System.Windows.Forms.TextBox
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents TextBox28 As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Second GroupBox. Moving a text box between group boxes changes its parent, and therefore the
    ''' point its coordinates are measured from.
    ''' </summary>
    Friend WithEvents gbBuy As System.Windows.Forms.GroupBox
    Friend WithEvents Label61 As System.Windows.Forms.Label
    Friend WithEvents txtDepositRate As System.Windows.Forms.TextBox
    Friend WithEvents Label62 As System.Windows.Forms.Label
    Friend WithEvents txtMonthAmtRequired As System.Windows.Forms.TextBox
    Friend WithEvents Label63 As System.Windows.Forms.Label
    Friend WithEvents txtOwnAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label64 As System.Windows.Forms.Label
    Friend WithEvents txtDebtYearRate As System.Windows.Forms.TextBox
    Friend WithEvents Label65 As System.Windows.Forms.Label
    Friend WithEvents txtBuyDebtAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label66 As System.Windows.Forms.Label
    Friend WithEvents txtFirstPayRate As System.Windows.Forms.TextBox
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents txtPresentTotalPrice As System.Windows.Forms.TextBox
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents txtPresentAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label70 As System.Windows.Forms.Label
    Friend WithEvents txtIncreaseNum As System.Windows.Forms.TextBox
    Friend WithEvents Label71 As System.Windows.Forms.Label
    Friend WithEvents txtIncreaseRateHouse As System.Windows.Forms.TextBox
    Friend WithEvents Label72 As System.Windows.Forms.Label
    Friend WithEvents txtBuyYear As System.Windows.Forms.TextBox
    Friend WithEvents Label73 As System.Windows.Forms.Label
    Friend WithEvents txtHouseAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label74 As System.Windows.Forms.Label
    Friend WithEvents txtCarPlaceAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label75 As System.Windows.Forms.Label
    ''' <summary>
    ''' The name is used as declared; handlers and any other code must spell it the same way,
    ''' because VB resolves the Handles clause and field references by exact identifier.
    ''' </summary>
    Friend WithEvents txtPrecentHouseAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label76 As System.Windows.Forms.Label
    Friend WithEvents txtPerSquare As System.Windows.Forms.TextBox
    Friend WithEvents Label77 As System.Windows.Forms.Label
    Friend WithEvents txtFamilyMember As System.Windows.Forms.TextBox
    Friend WithEvents Label43 As System.Windows.Forms.Label
    ''' <summary>
    ''' TextBox29 through TextBox46 follow the same pattern as TextBox11 through TextBox28: a
    ''' numbered Label is declared before each generic numbered text box.
    ''' </summary>
    Friend WithEvents TextBox29 As System.Windows.Forms.TextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents TextBox30 As System.Windows.Forms.TextBox
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents TextBox31 As System.Windows.Forms.TextBox
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents TextBox32 As System.Windows.Forms.TextBox
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents TextBox33 As System.Windows.Forms.TextBox
    Friend WithEvents Label48 As System.Windows.Forms.Label
    Friend WithEvents TextBox34 As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents TextBox35 As System.Windows.Forms.TextBox
    Friend WithEvents Label50 As System.Windows.Forms.Label
    Friend WithEvents TextBox36 As System.Windows.Forms.TextBox
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Friend WithEvents TextBox37 As System.Windows.Forms.TextBox
    Friend WithEvents Label52 As System.Windows.Forms.Label
    Friend WithEvents TextBox38 As System.Windows.Forms.TextBox
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents TextBox39 As System.Windows.Forms.TextBox
    Friend WithEvents Label54 As System.Windows.Forms.Label
    Friend WithEvents TextBox40 As System.Windows.Forms.TextBox
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents TextBox41 As System.Windows.Forms.TextBox
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents TextBox42 As System.Windows.Forms.TextBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents TextBox43 As System.Windows.Forms.TextBox
    Friend WithEvents Label58 As System.Windows.Forms.Label
    Friend WithEvents TextBox44 As System.Windows.Forms.TextBox
    Friend WithEvents Label59 As System.Windows.Forms.Label
    Friend WithEvents TextBox45 As System.Windows.Forms.TextBox
    Friend WithEvents Label60 As System.Windows.Forms.Label
    Friend WithEvents TextBox46 As System.Windows.Forms.TextBox
    Friend WithEvents Label78 As System.Windows.Forms.Label
    Friend WithEvents txtPresentCarPlaceAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label67 As System.Windows.Forms.Label
    Friend WithEvents txtBuyResult As System.Windows.Forms.TextBox
    ''' <summary>
    ''' This check box is declared among the buying fields. Its Checked state is a plain Boolean, so
    ''' code that reads it sees only the current state, not how it was reached.
    ''' </summary>
    Friend WithEvents cbCarPlaceInDebt As System.Windows.Forms.CheckBox
    ''' <summary>
    ''' Third GroupBox. Setting Enabled or Visible on a GroupBox also applies to every control
    ''' inside it, so one property on the box can switch a whole set of fields on or off.
    ''' </summary>
    Friend WithEvents gbDebt As System.Windows.Forms.GroupBox
    Friend WithEvents Label79 As System.Windows.Forms.Label
    Friend WithEvents txtBuyPaymentYear As System.Windows.Forms.TextBox
    Friend WithEvents Label80 As System.Windows.Forms.Label
    Friend WithEvents txtMonthPayInterest As System.Windows.Forms.TextBox
    Friend WithEvents Label81 As System.Windows.Forms.Label
    ''' <summary>
    ''' Result fields such as this one are ordinary TextBoxes. Unless ReadOnly is set on them, a
    ''' user can type into them, and code that later reads them back may get edited text instead of
    ''' the last computed value.
    ''' </summary>
    Friend WithEvents txtBuyDebtResult As System.Windows.Forms.TextBox
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents txtMonthPaymentAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label83 As System.Windows.Forms.Label
    Friend WithEvents txtChangeResult As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Fourth and last GroupBox field.
    ''' </summary>
    Friend WithEvents gbChangeHouse As System.Windows.Forms.GroupBox
    Friend WithEvents Label84 As System.Windows.Forms.Label
    Friend WithEvents txtMonthIncreaseDepositAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label85 As System.Windows.Forms.Label
    Friend WithEvents txtAnnualPaymentAmt As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Unlike the other text boxes from here on, this one is declared with no Label field just
    ''' before it. That pairing only exists in declaration order, not in the controls themselves.
    ''' </summary>
    Friend WithEvents txtNewHousePayYear As System.Windows.Forms.TextBox
    Friend WithEvents Label87 As System.Windows.Forms.Label
    Friend WithEvents txtChangeHouseDebtRate As System.Windows.Forms.TextBox
    Friend WithEvents Label88 As System.Windows.Forms.Label
    Friend WithEvents txtChangeHouseDebtAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label89 As System.Windows.Forms.Label
    Friend WithEvents txtChangeHouseOwnAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label90 As System.Windows.Forms.Label
    Friend WithEvents txtChangeHouseFirstRate As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Last control field. No text box follows it in the declarations, so it does not belong to any
    ''' label and text box pair.
    ''' </summary>
    Friend WithEvents Label91 As System.Windows.Forms.Label
    ''' <summary>
    ''' The only non-control state in this part. It is a plain Private Boolean that starts as False,
    ''' and nothing in this part sets or reads it.
    ''' </summary>
    Private isLoaded As Boolean

End Class
