Imports System.IO
Imports System.Reflection

''' <summary>
''' Answers the program's modal dialogs for a test: each queued answer runs on the next dialog
''' that opens, from a timer of the form thread. A dialog left unanswered is closed after ten
''' seconds, so a broken job fails instead of hanging.
''' </summary>
Module Ui
    Private ReadOnly Answers As New Queue(Of Action(Of Form))
    Private ReadOnly Answered As New HashSet(Of Form)
    Private WithEvents Ticker As New Timer With {.Interval = 50}
    Private Waited As Integer
    Public Home As String = MakeHome()

    ''' <summary>A temporary home folder holding the install files, as the README's start makes it.</summary>
    Private Function MakeHome() As String
        Dim dir As String = Path.Combine(Path.GetTempPath(), "webcast-tests-" & Guid.NewGuid.ToString("N"))
        Directory.CreateDirectory(Path.Combine(dir, "melsanex", "webcasts"))
        Directory.CreateDirectory(Path.Combine(dir, "melsanex", "templates"))
        Dim install As String = Path.Combine(dir, "melsanex", "install_files")
        Directory.CreateDirectory(install)
        For Each f As String In Directory.GetFiles(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "..", "install_files"))
            File.Copy(f, Path.Combine(install, Path.GetFileName(f)))
        Next
        Environment.SetEnvironmentVariable("HOME", dir)
        Return dir
    End Function

    Sub Answer(ByVal act As Action(Of Form))
        Answers.Enqueue(act)
        Ticker.Start()
    End Sub

    Private Sub Ticker_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Ticker.Tick
        Dim dialog As Form = Nothing
        For Each f As Form In Application.OpenForms
            If f.Modal AndAlso f.Visible AndAlso Not Answered.Contains(f) Then dialog = f
        Next
        If dialog Is Nothing Then Return
        Waited += 1
        ' A person takes a moment before answering, and Mono's file dialog needs it: an answer in
        ' its first instants deadlocks with the thread that draws its thumbnails.
        If Waited < 6 OrElse Answers.Count = 0 Then
            If Waited > 200 Then
                Console.WriteLine("Unanswered dialog closed: " & dialog.Text & " " & If(dialog.GetType().Name = "MessageBoxForm", Message(dialog), ""))
                dialog.Close()
            End If
            Return
        End If
        Waited = 0
        Answered.Add(dialog)
        AddHandler dialog.VisibleChanged, AddressOf Hidden
        Dim act As Action(Of Form) = Answers.Dequeue()
        dialog.BeginInvoke(New MethodInvoker(Sub() act(dialog)))
    End Sub

    ''' <summary>Mono shows a file dialog's one form again for each ShowDialog: it is answered
    ''' anew once hidden.</summary>
    Private Sub Hidden(ByVal sender As Object, ByVal e As EventArgs)
        If CType(sender, Form).Visible Then Return
        Answered.Remove(sender)
        RemoveHandler CType(sender, Form).VisibleChanged, AddressOf Hidden
    End Sub

    ''' <summary>Form1 as the start opens it, past the Registration dialog by "Register Later".</summary>
    Function StartForm1() As Form1
        Dim main As New Form1
        Answer(Sub(d) Click(d, "Register Later"))
        main.Show()
        Return main
    End Function

    Sub Click(ByVal dialog As Form, ByVal text As String)
        All(Of Button)(dialog).First(Function(b) b.Text.Replace("&", "") = text).PerformClick()
    End Sub

    ''' <summary>The text of a message box.</summary>
    Function Message(ByVal box As Form) As String
        Return box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)
    End Function

    ''' <summary>Queues an answer that notes a message box's text and closes it.</summary>
    Sub Note(ByVal seen As List(Of String))
        Answer(Sub(d)
                   seen.Add(Message(d))
                   d.Close()
               End Sub)
    End Sub

    ''' <summary>Queues an answer that picks files in an open file dialog.</summary>
    Sub Pick(ParamArray ByVal files() As String)
        Answer(Sub(d)
                   Dim box As ComboBox = Nothing
                   For Each c As ComboBox In All(Of ComboBox)(d)
                       If c.DropDownStyle = ComboBoxStyle.DropDown AndAlso c.GetType() Is GetType(ComboBox) Then box = c
                   Next
                   box.Text = If(files.Length = 1, files(0), """" & String.Join(""" """, files) & """")
                   Click(d, "Open")
               End Sub)
    End Sub

    Function All(Of T As Control)(ByVal parent As Control) As List(Of T)
        Dim found As New List(Of T)
        For Each c As Control In parent.Controls
            If TypeOf c Is T Then found.Add(c)
            found.AddRange(All(Of T)(c))
        Next
        Return found
    End Function

    ''' <summary>A private field of the program's form, for what no control shows.</summary>
    Function Field(ByVal owner As Object, ByVal name As String) As Object
        Return owner.GetType().GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(owner)
    End Function

    ''' <summary>Raises a control's protected event, as a user's click or double-click does.</summary>
    Sub Raise(ByVal c As Control, ByVal method As String)
        c.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {GetType(EventArgs)}, Nothing).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>A small JPEG image made for a test.</summary>
    Function MakeJpeg(ByVal file As String) As String
        Directory.CreateDirectory(Path.GetDirectoryName(file))
        Using b As New Bitmap(40, 30)
            b.Save(file, Imaging.ImageFormat.Jpeg)
        End Using
        Return file
    End Function
End Module
