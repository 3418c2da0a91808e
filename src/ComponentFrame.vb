''' <summary>
''' Lets the user move and size this form by typing coordinates, and keeps those boxes and the title
''' in step with the form's actual bounds. Typed positions are measured from an origin 127 pixels
''' right and 90 pixels down; SetButton adds these offsets before SetBounds, while the move, resize
''' and focus handlers subtract them.
''' </summary>
Public Class ComponentFrame

    Private DontMoveMe


    Private OriginalTitle

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    Private Sub SetButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetButton.Click
        Dim TopValid As Boolean
        Dim LeftValid As Boolean
        ' Because the text is converted to an integer, adding 90 and comparing with 89 accepts any
        ' Top of zero or more; height must also stay below 500.
        If (CInt(TopCoord.Text) + 90) > 89 And CInt(HeightCoord.Text) < 500 Then
            TopValid = True
        End If
        If (CInt(LeftCoord.Text) + 127) > 126 And CInt(WidthCoord.Text) < 750 Then
            LeftValid = True
        End If
        If TopValid And LeftValid Then
        ' Entering Left 10 and Top 5 puts the form at screen position (137, 95), and the
        ' LocationChanged handler then writes 10 and 5 back into the boxes.
        SetBounds(CInt(LeftCoord.Text) + 127, CInt(TopCoord.Text) + 90, CInt(WidthCoord.Text), CInt(HeightCoord.Text))
        Else MsgBox("The coordinants or size ther you entered are invalid")
        End If
    End Sub

    Private Sub ComponentFrame_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.LocationChanged
        TopCoord.Text = Top - 90
        LeftCoord.Text = Left - 127
        WidthCoord.Text = Width
        HeightCoord.Text = Height
        ' The title lists top before left, the reverse of the SetBounds argument order.
        Text = "(" & (Top - 90) & "," & (Left - 127) & ")" & "(" & Width & "," & Height & ")"
    End Sub

    Private Sub ComponentFrame_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        TopCoord.Text = Top - 90
        LeftCoord.Text = Left - 127
        WidthCoord.Text = Width
        HeightCoord.Text = Height
        Text = "(" & (Top - 90) & "," & (Left - 127) & ")" & "(" & Width & "," & Height & ")"
    End Sub

    Private Sub ComponentFrame_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.GotFocus
        Text = "(" & (Top - 90) & "," & (Left - 127) & ")" & "(" & Width & "," & Height & ")"
    End Sub

End Class
