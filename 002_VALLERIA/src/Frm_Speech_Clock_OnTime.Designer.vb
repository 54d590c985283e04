<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class Frm_Speech_Clock_OnTime
    Inherits System.Windows.Forms.Form

    Friend WithEvents BackgroundSound As AxWMPLib.AxWindowsMediaPlayer

    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Frm_Speech_Clock_OnTime))
        Me.BackgroundSound = New AxWMPLib.AxWindowsMediaPlayer()
        CType(Me.BackgroundSound, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BackgroundSound
        '
        Me.BackgroundSound.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BackgroundSound.Enabled = True
        Me.BackgroundSound.Location = New System.Drawing.Point(0, 0)
        Me.BackgroundSound.Name = "BackgroundSound"
        Me.BackgroundSound.OcxState = CType(resources.GetObject("BackgroundSound.OcxState"), System.Windows.Forms.AxHost.State)
        Me.BackgroundSound.Size = New System.Drawing.Size(253, 27)
        Me.BackgroundSound.TabIndex = 25
        Me.BackgroundSound.Visible = False
        '
        'Frm_Speech_Clock_OnTime
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 12.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(253, 27)
        Me.Controls.Add(Me.BackgroundSound)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Frm_Speech_Clock_OnTime"
        Me.Opacity = 0.01R
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.WindowState = System.Windows.Forms.FormWindowState.Minimized
        CType(Me.BackgroundSound, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
