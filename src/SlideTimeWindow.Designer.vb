Option Strict Off
Option Explicit On
Partial Class SlideTimeWindow
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents SlideTime As System.Windows.Forms.TextBox
    Friend WithEvents OkButton As System.Windows.Forms.Button
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.SlideTime = New System.Windows.Forms.TextBox
        Me.OkButton = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'SlideTime
        '
        Me.SlideTime.Location = New System.Drawing.Point(8, 8)
        Me.SlideTime.MaxLength = 4
        Me.SlideTime.Name = "SlideTime"
        Me.SlideTime.Size = New System.Drawing.Size(72, 20)
        Me.SlideTime.TabIndex = 1
        Me.SlideTime.Text = ""
        '
        'OkButton
        '
        Me.OkButton.Location = New System.Drawing.Point(8, 40)
        Me.OkButton.Name = "OkButton"
        Me.OkButton.TabIndex = 2
        Me.OkButton.Text = "Set time"
        '
        'SlideTimeWindow
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(90, 72)
        Me.ControlBox = False
        Me.Controls.Add(Me.OkButton)
        Me.Controls.Add(Me.SlideTime)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "SlideTimeWindow"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Slide Time"
        Me.ResumeLayout(False)

    End Sub

End Class
