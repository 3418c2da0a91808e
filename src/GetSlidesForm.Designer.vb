<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class GetSlidesForm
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
    Friend WithEvents SlideList As System.Windows.Forms.ListBox
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Done As System.Windows.Forms.Button
    Friend WithEvents DeleteSlide As System.Windows.Forms.Button
    Friend WithEvents OpenNewSlide As System.Windows.Forms.Button
    Friend WithEvents DeleteCancel As System.Windows.Forms.Button
    Friend WithEvents SlowLiveSlide As System.Windows.Forms.CheckBox
    Friend WithEvents FastLiveSlide As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents SlideTimes As System.Windows.Forms.CheckBox
    Friend WithEvents AutoSlide As System.Windows.Forms.CheckBox
    Friend WithEvents AutoSlideTime As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Done = New System.Windows.Forms.Button
        Me.DeleteSlide = New System.Windows.Forms.Button
        Me.OpenNewSlide = New System.Windows.Forms.Button
        Me.SlideList = New System.Windows.Forms.ListBox
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        Me.Label2 = New System.Windows.Forms.Label
        Me.DeleteCancel = New System.Windows.Forms.Button
        Me.SlowLiveSlide = New System.Windows.Forms.CheckBox
        Me.FastLiveSlide = New System.Windows.Forms.CheckBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.AutoSlideTime = New System.Windows.Forms.TextBox
        Me.AutoSlide = New System.Windows.Forms.CheckBox
        Me.SlideTimes = New System.Windows.Forms.CheckBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Done
        '
        Me.Done.Location = New System.Drawing.Point(584, 240)
        Me.Done.Name = "Done"
        Me.Done.Size = New System.Drawing.Size(75, 24)
        Me.Done.TabIndex = 2
        Me.Done.Text = "Done"
        '
        'DeleteSlide
        '
        Me.DeleteSlide.Location = New System.Drawing.Point(584, 208)
        Me.DeleteSlide.Name = "DeleteSlide"
        Me.DeleteSlide.Size = New System.Drawing.Size(75, 24)
        Me.DeleteSlide.TabIndex = 3
        Me.DeleteSlide.Text = "Delete Slide"
        '
        'OpenNewSlide
        '
        Me.OpenNewSlide.Location = New System.Drawing.Point(584, 176)
        Me.OpenNewSlide.Name = "OpenNewSlide"
        Me.OpenNewSlide.Size = New System.Drawing.Size(75, 24)
        Me.OpenNewSlide.TabIndex = 4
        Me.OpenNewSlide.Text = "Browse"
        '
        'SlideList
        '
        Me.SlideList.Location = New System.Drawing.Point(8, 96)
        Me.SlideList.Name = "SlideList"
        Me.SlideList.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.SlideList.Size = New System.Drawing.Size(560, 199)
        Me.SlideList.Sorted = True
        Me.SlideList.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(8, 80)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(120, 16)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Time : Slide Name"
        '
        'DeleteCancel
        '
        Me.DeleteCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.DeleteCancel.Location = New System.Drawing.Point(584, 272)
        Me.DeleteCancel.Name = "DeleteCancel"
        Me.DeleteCancel.Size = New System.Drawing.Size(75, 24)
        Me.DeleteCancel.TabIndex = 8
        Me.DeleteCancel.Text = "Cancel"
        '
        'SlowLiveSlide
        '
        Me.SlowLiveSlide.Location = New System.Drawing.Point(296, 40)
        Me.SlowLiveSlide.Name = "SlowLiveSlide"
        Me.SlowLiveSlide.Size = New System.Drawing.Size(168, 16)
        Me.SlowLiveSlide.TabIndex = 9
        Me.SlowLiveSlide.Text = "Live Slide ( low participation)"
        '
        'FastLiveSlide
        '
        Me.FastLiveSlide.Location = New System.Drawing.Point(472, 40)
        Me.FastLiveSlide.Name = "FastLiveSlide"
        Me.FastLiveSlide.Size = New System.Drawing.Size(176, 16)
        Me.FastLiveSlide.TabIndex = 10
        Me.FastLiveSlide.Text = "Live Slide (high participation)"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.AutoSlideTime)
        Me.GroupBox1.Controls.Add(Me.AutoSlide)
        Me.GroupBox1.Controls.Add(Me.SlideTimes)
        Me.GroupBox1.Location = New System.Drawing.Point(8, 16)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(648, 56)
        Me.GroupBox1.TabIndex = 11
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Slide Control"
        '
        'AutoSlideTime
        '
        Me.AutoSlideTime.Location = New System.Drawing.Point(224, 22)
        Me.AutoSlideTime.Name = "AutoSlideTime"
        Me.AutoSlideTime.Size = New System.Drawing.Size(24, 20)
        Me.AutoSlideTime.TabIndex = 2
        Me.AutoSlideTime.Text = "0"
        '
        'AutoSlide
        '
        Me.AutoSlide.Location = New System.Drawing.Point(144, 24)
        Me.AutoSlide.Name = "AutoSlide"
        Me.AutoSlide.Size = New System.Drawing.Size(80, 16)
        Me.AutoSlide.TabIndex = 1
        Me.AutoSlide.Text = "Auto Slide"
        '
        'SlideTimes
        '
        Me.SlideTimes.Location = New System.Drawing.Point(16, 24)
        Me.SlideTimes.Name = "SlideTimes"
        Me.SlideTimes.Size = New System.Drawing.Size(112, 16)
        Me.SlideTimes.TabIndex = 0
        Me.SlideTimes.Text = "Use Slide Times"
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(576, 104)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(88, 56)
        Me.CheckBox1.TabIndex = 12
        Me.CheckBox1.Text = "Add password protection to Webcast"
        '
        'GetSlidesForm
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(666, 306)
        Me.ControlBox = False
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.FastLiveSlide)
        Me.Controls.Add(Me.SlowLiveSlide)
        Me.Controls.Add(Me.DeleteCancel)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.SlideList)
        Me.Controls.Add(Me.OpenNewSlide)
        Me.Controls.Add(Me.DeleteSlide)
        Me.Controls.Add(Me.Done)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "GetSlidesForm"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Load slides and times"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
