' Lets the user edit a timed slide list and choose one of four slide modes, exchanging both with
' the caller through public fields. The caller fills SlideNameArray with alternating time and file
' entries, each followed by a caret, and sets the mode flags and passwords before showing the
' form. Load parses that string into list rows of the form "tttt name". Done rebuilds the string
' from the rows, sets MyState to 1 and closes; cancel leaves MyState at 0. The mode checkboxes
' keep each other exclusive by unchecking the rest, which re-enters their handlers, so the order
' of steps inside each handler matters.
Partial Public Class GetSlidesForm
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Caret-delimited pairs, e.g. "0010^a.jpg^0030^b.swf"; on output, Done drops the final caret.
    ''' </summary>
    Public SlideNameArray As String

    ''' <summary>
    ''' Booleans held as the strings "True"/"False"; the If tests in Load and the Boolean
    ''' assignments in the handlers convert to and from that text.
    ''' </summary>
    Public IsSlowLiveSlide As String = CStr(False), IsFastLiveSlide As String = CStr(False), IsAutoSlide As String = CStr(False), IsSlideTime As String = CStr(False)
    Public MyPlayerPassword As String, MyPusherPassword As String
    Public JustOpening As Boolean
    ''' <summary>
    ''' Result code read by the caller: 1 after Done, 0 after cancel.
    ''' </summary>
    Public MyState = 0

    Private Sub GetSlidesForm_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        On Error Resume Next
        Dim SlideTime, SlideName As String
        SlideList.Items.Clear()
        ' Each pass takes a time and then a name. The last name may have no trailing caret, in
        ' which case the rest of the string is the name and the loop ends because no caret
        ' remains.
        While SlideNameArray.IndexOf("^") > -1
            SlideTime = SlideNameArray.Substring(0, SlideNameArray.IndexOf("^"))
            SlideNameArray = SlideNameArray.Substring(SlideNameArray.IndexOf("^") + 1)
            If SlideNameArray.IndexOf("^") > -1 Then
                SlideName = SlideNameArray.Substring(0, SlideNameArray.IndexOf("^"))
                SlideNameArray = SlideNameArray.Substring(SlideNameArray.IndexOf("^") + 1)
            Else
                SlideName = SlideNameArray
            End If
            SlideList.Items.Add(FormatData(SlideTime, SlideName))
        End While

        If IsFastLiveSlide Then
            FastLiveSlide.Checked = True
            AutoSlideTime.Enabled = False
        End If
        If IsSlowLiveSlide Then
            SlowLiveSlide.Checked = True
            AutoSlideTime.Enabled = False
        End If
        If IsSlideTime Then
            SlideTimes.Checked = True
            AutoSlideTime.Enabled = False
        End If
        If IsAutoSlide Then
            AutoSlide.Checked = True
            AutoSlideTime.Enabled = True
        End If
        ' Suppresses the password dialog while CheckBox1 is ticked only to reflect passwords that
        ' already exist.
        JustOpening = True
        If MyPlayerPassword.Length > 0 Or MyPusherPassword.Length > 0 Then
            CheckBox1.Checked = True
        End If
        JustOpening = False
    End Sub

    Private Sub OpenNewSlide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OpenNewSlide.Click
        On Error Resume Next
        Dim i As Integer = 0, FilesToWorkWith() As String, Filter As Object : Filter = "Image files (*.jpg)|*.jpg|"
        Filter = Filter & "Flash Movies (*.swf)|*.swf"
        OpenFileDialog1.Multiselect = True
        OpenFileDialog1.Filter = Filter
        OpenFileDialog1.FilterIndex = 1
        ' Only shows a notice when the stored registration setting differs from the expected
        ' value; the four-slide cap itself is applied in Done.
        If ("AOK" <> GetSetting("microgames", "wishlist", "mylist")) Then
            MsgBox("For only $49.95, you can register WebcastMaker.  Then you can use an unlimited number of slides.  Press OK to continue adding up to 4 slides.", MsgBoxStyle.Information, "Unregistered - 4 slide limitation")
        End If
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            ' New files start at time zero; FormatData leaves the four-character "0000" as is.
            Dim TimePart As Object = "0000"
            FilesToWorkWith = OpenFileDialog1.FileNames
            For i = 0 To FilesToWorkWith.Length - 1
                SlideList.Items.Add(FormatData(TimePart, FilesToWorkWith(i)))
            Next
        End If

    End Sub

    Private Sub SlideList_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SlideList.SelectedIndexChanged

    End Sub

    Private Sub SlideList_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles SlideList.Click
    End Sub

    Private Sub DeleteSlide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteSlide.Click
        On Error Resume Next
        Dim i As Integer
        ' Walks backwards because each removal shrinks SelectedItems, which would shift the items
        ' still to be visited.
        For i = SlideList.SelectedItems.Count - 1 To 0 Step -1
            SlideList.Items.Remove(SlideList.SelectedItems(i))
        Next
    End Sub

    Private Sub Done_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Done.Click
        On Error Resume Next
        Dim TempSlideTime, Temp_FTP_Name As String, i
        SlideNameArray = ""
        ' Unregistered with more than four rows: only rows 0 to 3 are written out and the rest are
        ' dropped from the result.
        If SlideList.Items.Count > 4 AndAlso ("AOK" <> GetSetting("microgames", "wishlist", "mylist")) Then
            MsgBox("When you purchase WebcastMaker for only $49.95, you will receive a registration code that will let you have more than 4 slides.", MsgBoxStyle.OKOnly + MsgBoxStyle.Critical, "Unregistered")
            For i = 0 To 3
                TempSlideTime = SlideList.Items(i)
                ' Rows are "tttt name", so the time is the first four characters and the name
                ' starts after the space at index 4; e.g. "0030 C:\a.jpg" adds "0030^C:\a.jpg^".
                TempSlideTime = TempSlideTime.Substring(0, 4)
                Temp_FTP_Name = SlideList.Items(i)
                Temp_FTP_Name = Temp_FTP_Name.Substring(5)
                SlideNameArray = SlideNameArray & TempSlideTime & "^" & Temp_FTP_Name & "^"
            Next
        Else
            For i = 0 To SlideList.Items.Count - 1
                TempSlideTime = SlideList.Items(i)
                TempSlideTime = TempSlideTime.Substring(0, 4)
                Temp_FTP_Name = SlideList.Items(i)
                Temp_FTP_Name = Temp_FTP_Name.Substring(5)
                SlideNameArray = SlideNameArray & TempSlideTime & "^" & Temp_FTP_Name & "^"
            Next
        End If

        ' Strips the trailing caret that the loop leaves after the last name; an empty list leaves
        ' the string empty.
        If SlideNameArray.IndexOf("^") > -1 Then SlideNameArray = SlideNameArray.Substring(0, SlideNameArray.Length - 1)
        MyState = 1
        Me.Close()
    End Sub

    ''' <summary>
    ''' Left-pads the time with zeros to four characters and joins it to the name with one space,
    ''' e.g. ("7", "b.swf") gives "0007 b.swf". Times already four or more characters long pass
    ''' through unchanged.
    ''' </summary>
    Function FormatData(ByVal TimePart As String, ByVal SlidePart As String) As String
        On Error Resume Next
        If TimePart.Length = 0 Then
            TimePart = "0000"
        ElseIf TimePart.Length = 1 Then
            TimePart = "000" & TimePart
        ElseIf TimePart.Length = 2 Then
            TimePart = "00" & TimePart
        ElseIf TimePart.Length = 3 Then
            TimePart = "0" & TimePart
        End If
        Return (TimePart & " " & SlidePart)
    End Function

    Private Sub SlideList_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles SlideList.DoubleClick
        On Error Resume Next
        ' A double-click on empty space leaves SelectedIndex at -1.
        If SlideList.SelectedIndex < 0 Then Exit Sub
        Dim ThisTime As New SlideTimeWindow
        Dim Tempdata, SlideTime, SlideName As String
        Tempdata = SlideList.SelectedItem
        SlideTime = Tempdata.Substring(0, 4)
        SlideName = Tempdata.Substring(5)
        ' The row is removed before the dialog opens and is re-added with Items.Add afterwards,
        ' not reinserted at its old index.
        SlideList.Items.RemoveAt(SlideList.SelectedIndex)

        ThisTime.SlideTime.Text = SlideTime
        ThisTime.ShowDialog()
        ' Whatever text the dialog leaves becomes the new time, padded by FormatData.
        SlideTime = ThisTime.SlideTime.Text
        ThisTime.Dispose()
        SlideList.Items.Add(FormatData(SlideTime, SlideName))
    End Sub

    Private Sub DeleteCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DeleteCancel.Click
        On Error Resume Next
        MyState = 0
        Me.Close()
    End Sub

    Private Sub SlowLiveSlide_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SlowLiveSlide.CheckedChanged
        On Error Resume Next
        ' Unchecking the other boxes fires their handlers, whose Else branches set IsSlideTime to
        ' True. Assigning this box's flags afterwards overwrites that, so these lines must stay
        ' after the unchecks.
        If SlowLiveSlide.Checked = True Then
            FastLiveSlide.CheckState = CheckState.Unchecked
            SlideTimes.CheckState = CheckState.Unchecked
            AutoSlide.CheckState = CheckState.Unchecked
            IsSlowLiveSlide = True
            IsFastLiveSlide = False
            IsAutoSlide = False
            IsSlideTime = False
            AutoSlideTime.Enabled = False
        Else
            IsSlowLiveSlide = False
            IsFastLiveSlide = False
            IsAutoSlide = False
            IsSlideTime = True
            AutoSlideTime.Enabled = False
        End If
    End Sub

    Private Sub FastLiveSlide_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FastLiveSlide.CheckedChanged
        On Error Resume Next
        ' As with SlowLiveSlide, the unchecks come first so their handlers cannot overwrite the
        ' flags set here.
        If FastLiveSlide.Checked Then
            SlowLiveSlide.CheckState = CheckState.Unchecked
            SlideTimes.CheckState = CheckState.Unchecked
            AutoSlide.CheckState = CheckState.Unchecked
            IsSlowLiveSlide = False
            IsAutoSlide = False
            IsSlideTime = False
            IsFastLiveSlide = True
            AutoSlideTime.Enabled = False
        Else
            IsSlowLiveSlide = False
            IsFastLiveSlide = False
            IsAutoSlide = False
            IsSlideTime = True
            AutoSlideTime.Enabled = False
        End If
    End Sub

    Private Sub SlideTimes_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SlideTimes.CheckedChanged
        On Error Resume Next
        ' The other handlers' Else branches also set IsSlideTime to True, so only the three
        ' unchecks here change the other flags.
        If SlideTimes.Checked = True Then
            SlowLiveSlide.CheckState = CheckState.Unchecked
            FastLiveSlide.CheckState = CheckState.Unchecked
            AutoSlide.CheckState = CheckState.Unchecked
            IsAutoSlide = False
            IsSlideTime = True
            IsSlowLiveSlide = False
            IsFastLiveSlide = False
            AutoSlideTime.Enabled = False
        Else
            IsSlowLiveSlide = False
            IsFastLiveSlide = False
            IsAutoSlide = False
            IsSlideTime = True
            AutoSlideTime.Enabled = False
        End If

    End Sub

    Private Sub AutoSlide_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AutoSlide.CheckedChanged
        On Error Resume Next
        ' This is the only mode that enables the AutoSlideTime field; every other path disables
        ' it.
        If AutoSlide.Checked = True Then
            SlowLiveSlide.CheckState = CheckState.Unchecked
            FastLiveSlide.CheckState = CheckState.Unchecked
            SlideTimes.CheckState = CheckState.Unchecked
            IsAutoSlide = True
            IsSlideTime = False
            IsSlowLiveSlide = False
            IsFastLiveSlide = False
            AutoSlideTime.Enabled = True
        Else
            IsSlowLiveSlide = False
            IsFastLiveSlide = False
            IsAutoSlide = False
            IsSlideTime = True
            AutoSlideTime.Enabled = False
        End If

    End Sub

    Private Sub CheckBox1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox1.CheckedChanged
        ' Ticking by the user opens the password dialog and copies both passwords back. Unticking
        ' clears both, so Load will leave the box unticked next time.
        If CheckBox1.Checked = True Then
            If JustOpening = False Then
                Dim TempPDialog As New PasswordDialog
                TempPDialog.ShowDialog()
                MyPlayerPassword = TempPDialog.LocalPlayerPassword
                MyPusherPassword = TempPDialog.LocalPusherPassword
                TempPDialog.Dispose()
            End If
        Else
            MyPlayerPassword = ""
            MyPusherPassword = ""
        End If
    End Sub
End Class
