' Declares ten link labels and eight plain labels as fields of the main home page form, which
' every part of this partial class can use.
Imports VALLERIA.Common.MsgBoxHelper
Imports VALLERIA.clsinitialization
Imports System.Data.SqlClient
Imports System
Imports System.Threading.Thread

Imports System.Net.Mail

Imports System.Management

Imports AxWMPLib


Partial Public Class Frm_Main_Home_Page
    Inherits System.Windows.Forms.Form

#Region "控件"

    ''' <summary>
    ''' These are declared WithEvents, so any method in the class can attach to their clicks with a
    ''' Handles clause. Assigning a new control to one of these fields moves those handlers onto the
    ''' new control.
    ''' </summary>
    Friend WithEvents eURdkrR9k4p As System.Windows.Forms.LinkLabel
    Friend WithEvents dYjdkydVnQJ As System.Windows.Forms.LinkLabel
    Friend WithEvents LIodk1kSSYt As System.Windows.Forms.LinkLabel
    Friend WithEvents GqJdkN2HOUF As System.Windows.Forms.LinkLabel
    Friend WithEvents ytsdkQK6RSb As System.Windows.Forms.LinkLabel
    Friend WithEvents sZfdkg69whn As System.Windows.Forms.LinkLabel
    Friend WithEvents nZddkHmsvSn As System.Windows.Forms.LinkLabel
    Friend WithEvents zBidkIpOvcR As System.Windows.Forms.LinkLabel
    Friend WithEvents d4vdk3RyBRp As System.Windows.Forms.LinkLabel
    Friend WithEvents ATXdkMpvhta As System.Windows.Forms.LinkLabel
    ''' <summary>
    ''' The plain labels are also WithEvents, so their events can be handled the same way. Friend
    ''' access lets other code in the same assembly reach them.
    ''' </summary>
    Friend WithEvents ULTdk4pmxdi As System.Windows.Forms.Label
    Friend WithEvents M5Ydka6xpB6 As System.Windows.Forms.Label
    Friend WithEvents XcXdkXnq4tn As System.Windows.Forms.Label
    Friend WithEvents T9Odkt8Nfpc As System.Windows.Forms.Label
    Friend WithEvents EoOdkBJa8tm As System.Windows.Forms.Label
    Friend WithEvents cYgdkFFFKUD As System.Windows.Forms.Label
    Friend WithEvents oxYdk9Bwxcy As System.Windows.Forms.Label
    Friend WithEvents M7wdki7W1c9 As System.Windows.Forms.Label
#End Region

End Class
