' Fills three combo boxes on the options form by splitting delimited text from HiddenStringTable
' and binding each resulting array as that box's DataSource.
Imports VALLERIA.StringLookup
Partial Public Class Frm_System_Option
    Inherits System.Windows.Forms.Form

    Private Sub LoadComboBoxItems()
        Dim imageList As String

        Dim items() As String


        Dim cboOpenWindow As ComboBox

        Dim cboBackupImage As ComboBox

        Dim cboBackupDataFile As ComboBox


        imageList = HiddenStringTable.GetHiddenText(744816)


        cboBackupImage = Me.cbDefaultBackupImage
        ' Begin/EndUpdate pair suppresses repainting while the list is replaced.
        cboBackupImage.BeginUpdate()

        ' Split builds a new array on each call, so reusing items never makes two boxes share one
        ' list.
        items = Split(imageList, HiddenStringTable.GetHiddenText(744848))

        cboBackupImage.DataSource = items

        cboBackupImage.EndUpdate()
        ' Clearing the local only drops this reference; the control stays on the form.
        cboBackupImage = Nothing


        cboOpenWindow = txtDefaultOpenWindow
        cboOpenWindow.BeginUpdate()

        items = Split(HiddenStringTable.GetHiddenText(744854), HiddenStringTable.GetHiddenText(744904))

        cboOpenWindow.DataSource = items

        cboOpenWindow.EndUpdate()
        cboOpenWindow = Nothing


        cboBackupDataFile = Me.cbDefaultBackupDataFile
        cboBackupDataFile.BeginUpdate()

        items = Split(HiddenStringTable.GetHiddenText(744910), HiddenStringTable.GetHiddenText(744924))

        cboBackupDataFile.DataSource = items

        cboBackupDataFile.EndUpdate()
        cboBackupDataFile = Nothing
    End Sub


End Class
