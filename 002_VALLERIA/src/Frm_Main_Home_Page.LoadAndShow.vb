' Shows a home page whose load handler writes an "Opened" audit entry, resets a tick counter,
' initialises controls, shows data, refreshes the page and then starts a timer. Each timer tick
' refreshes the page again and calls Timer_Update, while a refresh link reloads the data on
' demand. Show_Home_Page opens either the payout or the income manager child form, presets its
' date range and status filter from a sender key, and loads its data. Closing the form writes a
' "Closed" audit entry and closes the database only when the CloseDatabase flag is set.
Partial Public Class Frm_Main_Home_Page
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Counts timer ticks; set to 0 on load and wrapped back to 0 once it passes 99999999, so it
    ''' stays far below Integer.MaxValue.
    ''' </summary>
    Private m_value As Integer

#Region "Page functions"

    ''' <summary>
    ''' selected_mgr equal to "Frm_Payout_Mgr" picks the payout form and any other value picks the
    ''' income form; sender picks the preset. Any exception ends in a message box instead of
    ''' propagating.
    ''' </summary>
    Private Sub Show_Home_Page(ByVal selected_mgr As String, ByVal sender As String)

        Try
            Dim to_date As Date
            Dim is_picchecked As Boolean
            Dim text_value As String
            Dim from_date As Date

            Dim curr_frm As Frm_Payout_Mgr
            Dim cust_frm As Frm_Income_Mgr

            ' When the database cannot be opened, ReleaseDB runs and the method returns before the
            ' rights check or any form work.
            If Not OpenDB() Then
                MsgBox("You cannot view this form.  It belongs to older build.  Please get with Alex to unlock.", MsgBoxStyle.Exclamation, "Un authorized access on this form")
                ReleaseDB()
                Exit Sub
            End If

            ' The rights check uses the name of the form that selected_mgr picks.
            If Not module_Utility.userAccess.User_Operation_Allowed(If(selected_mgr = "Frm_Payout_Mgr", Frm_Payout_Mgr.Name, Frm_Income_Mgr.Name)) Then
                MsgBox("You cannot view this form. This form needs to be activated.", MsgBoxStyle.Exclamation, "Un authorized access on the form")
                Exit Sub
            End If

            LoadSettings()

            ' These defaults (today to today, picking checked, no status text) remain in effect
            ' when sender matches none of the cases below.
            from_date = Date.Today
            to_date = Date.Today
            is_picchecked = True
            text_value = ""

            Select Case sender
                Case "Option1"
                    from_date = Date.Today
                    to_date = from_date
                    is_picchecked = True
                    text_value = ""
                Case "Option2"
                    ' Month range: the first of this month plus one month is the first of next
                    ' month, and one day back is this month's last day, so a 30-day month gives
                    ' the 1st to the 30th without hard-coding month lengths.
                    from_date = DateSerial(Year(Date.Today), Month(Date.Today), 1)
                    to_date = DateAdd(DateInterval.Month, 1, from_date)
                    to_date = DateAdd(DateInterval.Day, -1, to_date)
                    is_picchecked = True
                    text_value = ""
                Case "Option3"
                    ' Same add-then-step-back pattern over a year gives January 1 to December 31
                    ' of the current year.
                    from_date = DateSerial(Year(Date.Today), 1, 1)
                    to_date = DateAdd(DateInterval.Year, 1, from_date)
                    to_date = DateAdd(DateInterval.Day, -1, to_date)
                    is_picchecked = True
                    text_value = ""
                Case "Option4"
                    ' Options 4 to 6 share the full-year range but clear the picking box and set a
                    ' status text, which later fills the status and search fields.
                    from_date = DateSerial(Year(Date.Today), 1, 1)
                    to_date = DateAdd(DateInterval.Year, 1, from_date)
                    to_date = DateAdd(DateInterval.Day, -1, to_date)
                    is_picchecked = False
                    text_value = "Status1"
                Case "Option5"
                    from_date = DateSerial(Year(Date.Today), 1, 1)
                    to_date = DateAdd(DateInterval.Year, 1, from_date)
                    to_date = DateAdd(DateInterval.Day, -1, to_date)
                    is_picchecked = False
                    text_value = "Status2"
                Case "Option6"
                    from_date = DateSerial(Year(Date.Today), 1, 1)
                    to_date = DateAdd(DateInterval.Year, 1, from_date)
                    to_date = DateAdd(DateInterval.Day, -1, to_date)
                    is_picchecked = False
                    text_value = "Status3"
            End Select

            If selected_mgr = "Frm_Payout_Mgr" Then
                Show_Child_Form(Frm_Payout_Mgr)
                curr_frm = Frm_Payout_Mgr

                ' All filter controls are set before GetDataFromDb, which is called last.
                curr_frm.fromCalFrm.Value = from_date
                curr_frm.toCalFrm.Value = to_date
                curr_frm.chkPicking.Checked = is_picchecked
                curr_frm.txtFilter1.Text = ""
                curr_frm.txtFilter2.Text = ""
                curr_frm.txtFilter3.Text = ""
                curr_frm.txtFilter4.Text = ""
                curr_frm.txtStatusValue.Text = text_value
                curr_frm.txtSearchText.Text = module_Utility.modulutil.GetSubjectViewText(text_value)
                ' The search list box is ticked only when a status text was set, which happens
                ' only for Options 4 to 6.
                curr_frm.chkSearchList.Checked = IIf(IsFieldEmpty(text_value), False, True)
                curr_frm.txtFilter5.Text = ""
                curr_frm.txtFilter6.Text = ""
                ' With Panel4 hidden and the date, status and search groups disabled, the user
                ' sees the results but cannot edit the preset filters.
                curr_frm.Panel4.Visible = False
                curr_frm.pnlResults.Visible = True
                curr_frm.grpDates.Enabled = False
                curr_frm.grpStatus.Enabled = False
                curr_frm.grpSearch.Enabled = False
                curr_frm.GetDataFromDb()
                curr_frm = Nothing
            Else
                ' Mirrors the payout branch control by control, so a change to one branch normally
                ' needs the same change here.
                Show_Child_Form(Frm_Income_Mgr)
                cust_frm = Frm_Income_Mgr

                cust_frm.fromCalFrm.Value = from_date
                cust_frm.toCalFrm.Value = to_date
                cust_frm.chkPicking.Checked = is_picchecked
                cust_frm.txtFilter1.Text = ""
                cust_frm.txtFilter2.Text = ""
                cust_frm.txtFilter3.Text = ""
                cust_frm.txtFilter4.Text = ""
                cust_frm.txtStatusValue.Text = text_value
                cust_frm.txtSearchText.Text = module_Utility.modulutil.GetSubjectViewText(text_value)
                cust_frm.chkSearchList.Checked = IIf(IsFieldEmpty(text_value), False, True)
                cust_frm.txtFilter5.Text = ""
                cust_frm.txtFilter6.Text = ""
                cust_frm.Panel4.Visible = False
                cust_frm.pnlResults.Visible = True
                cust_frm.grpDates.Enabled = False
                cust_frm.grpStatus.Enabled = False
                cust_frm.grpSearch.Enabled = False
                cust_frm.GetDataFromDb()
                cust_frm = Nothing
            End If

        Catch ex As Exception
            MsgBox("Error. Objects on the form are not activate so can't load the screen filters." & ex.Message, MsgBoxStyle.Exclamation, "Error")

        End Try
    End Sub


#End Region

    Private Sub Frm_Main_Home_Page_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Try
            Me.Icon = Frm_Main.Icon

            module_Utility.auditLog.Insert(module_Utility.auditLog.Get_module_name(Me.Name), "Opened")
            m_value = 0
            ' Controls are initialised before Show_Data and Refresh_Page, and the timer starts
            ' only after this first refresh.
            Init_Controls()
            Show_Data()
            Refresh_Page()
            myTimer.Start()
            Me.AutoScroll = True

        Catch ex As Exception
            MsgBox("Error. Objects on " & "Home page" & " form are not activate so can't load the screen filters." & ex.Message, MsgBoxStyle.Exclamation, "Error")
        End Try


    End Sub

    Private Sub Frm_Main_Home_Page_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed

        module_Utility.auditLog.Insert(module_Utility.auditLog.Get_module_name(Me.Name), "Closed")

        ' The database stays open unless the CloseDatabase flag is True.
        If CloseDatabase = True Then
            Call CloseDB()
        End If
    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llbRefresh.LinkClicked
        ' Reloads the data without touching the tick counter or the timer.
        Show_Data()
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles myTimer.Tick

        ' The reset runs before the increment: a tick at 99999999 raises it to 100000000, and the
        ' next tick resets it to 0 and then raises it to 1.
        If m_value > 99999999 Then
            m_value = 0
        End If

        Refresh_Page()
        Timer_Update()
        m_value = m_value + 1
    End Sub

End Class
