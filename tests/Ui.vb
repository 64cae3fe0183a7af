Imports System.Reflection

<Assembly: CollectionBehavior(DisableTestParallelization:=True, MaxParallelThreads:=1)>

''' <summary>
''' Opens Form1 as the program does, in the program's folder (Application.StartupPath, which under
''' `dotnet test` is the test host's), and works it as a user does: mouse events on its controls,
''' and answers to the message boxes and dialogs it opens.
''' </summary>
Friend Module Ui
    Public ReadOnly Folder As String = Application.StartupPath
    Public ReadOnly Cfg As String = Path.Combine(Folder, "Q513_1010p.cfg")
    Public ReadOnly Qso As String = Path.Combine(Folder, "qso.txt")
    Public Const Title As String = "Q513_1010p   Ver2025.05.25"
    ''' <summary>The cfg lines most tests start from: a call sign, a HAMLOG path and a mail password.</summary>
    Public ReadOnly Settings As String() = {"MyCALL=JA1XYZ", "Hamlog_hdb=/home/ham/Hamlogw.hdb", "Pass=secret"}

    ''' <summary>The text of every message box the program showed since Open.</summary>
    Public ReadOnly Messages As New List(Of String)
    ''' <summary>What the next dialog gets: a file path, a Color, or Nothing to cancel it.</summary>
    Public Answer As Object

    ''' <summary>
    ''' Clears the program's folder, writes the cfg from the given lines (none: no cfg at all), lets
    ''' HAMLOG run with the given contact lines, and shows a new Form1.
    ''' </summary>
    Public Function Open(Optional settings As String() = Nothing, Optional contact As String() = Nothing) As Form1
        For Each made In {"Email_AD", "QSLp"}
            If Directory.Exists(Path.Combine(Folder, made)) Then Directory.Delete(Path.Combine(Folder, made), True)
        Next
        File.Delete(Cfg)
        If settings IsNot Nothing Then File.WriteAllLines(Cfg, {"Ver=" & Title}.Concat(settings))
        File.Copy(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "Q513_QSL.jpg"), Path.Combine(Folder, "Q513_QSL.jpg"), True)
        File.WriteAllLines(Qso, If(contact, {"JA1ABC", "JA1ABC/1", "24/12/23", "1212J", "599", "579", "7.041", "CW",
                                              "100110", "PM95", "J", "Taro", "Tokyo", "r1", "r2", "*"}))
        Environment.SetEnvironmentVariable("HAMLOG_QSO", Qso)
        Messages.Clear()
        Answer = Nothing
        Dim watcher As New Timer With {.Interval = 50}
        AddHandler watcher.Tick, AddressOf AnswerDialogs
        watcher.Start()
        Dim form As New Form1()
        form.Show()
        Pump(300)
        Return form
    End Function

    ''' <summary>Runs the message loop for a while, so loads, paints and timers happen.</summary>
    Public Sub Pump(milliseconds As Integer)
        Dim until As Date = Date.Now.AddMilliseconds(milliseconds)
        Do While Date.Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Loop
    End Sub

    Private Function Field(target As Object, name As String) As Object
        Dim type As Type = target.GetType()
        Do Until type.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance) IsNot Nothing
            type = type.BaseType
        Loop
        Return type.GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(target)
    End Function

    Private ReadOnly Answered As New Dictionary(Of Form, Date)

    Private Sub AnswerDialogs(sender As Object, e As EventArgs)
        ' A message box is answered once; a dialog again while it stays open, as it may still be filling itself.
        For Each dialog As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) Not TypeOf f Is Form1 And f.Modal).ToArray()
            If Answered.ContainsKey(dialog) AndAlso (dialog.GetType().Name = "MessageBoxForm" OrElse Date.Now < Answered(dialog).AddMilliseconds(500)) Then Continue For
            If dialog.GetType().Name = "DialogForm" AndAlso TypeOf Field(dialog, "owner") Is FileDialog AndAlso Not Filled(CType(Field(dialog, "owner"), FileDialog)) Then Continue For
            Answered(dialog) = Date.Now
            If dialog.GetType().Name = "MessageBoxForm" Then
                Messages.Add(CStr(Field(dialog, "msgbox_text")))
                Press(dialog, CType(Field(dialog, "buttons"), Button())(0))
            ElseIf dialog.GetType().Name = "DialogForm" Then
                Dim owner As Object = Field(dialog, "owner")
                If Answer Is Nothing Then
                    Press(dialog, Field(owner, "cancelButton"))
                ElseIf TypeOf owner Is ColorDialog Then
                    CType(Field(owner, "selectedColorPanel"), Panel).BackColor = CType(Answer, Color)
                    Press(dialog, Field(owner, "okButton"))
                Else
                    CType(Field(owner, "fileNameComboBox"), ComboBox).Text = CStr(Answer)
                    Press(dialog, Field(owner, "openSaveButton"))
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Whether a file dialog is done filling itself: its list is made and each picture in it has its
    ''' thumbnail, drawn by a thread of Mono's that holds a lock while it waits for this one. A button
    ''' pressed before that waits for the same lock, and the two never go on.
    ''' </summary>
    Private Function Filled(dialog As FileDialog) As Boolean
        Dim view As ListView = CType(Field(dialog, "mwfFileView"), ListView)
        Dim thumbnails As Object = Field(view, "thumbCreator")
        Dim entry As Type = GetType(Form).Assembly.GetType("System.Windows.Forms.FSEntry")
        Dim waiting = Function(item As Object) CBool(entry.GetMethod("IsImageFile", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(item.FSEntry, Nothing)) AndAlso
                          Field(item.FSEntry, "<Image>k__BackingField") Is Nothing
        If thumbnails Is Nothing OrElse view.Items.Cast(Of Object)().Any(waiting) Then Return False
        Dim drawing As Object = Field(thumbnails, "lockobject")
        If Not Threading.Monitor.TryEnter(drawing) Then Return False
        Threading.Monitor.Exit(drawing)
        Return True
    End Function

    ''' <summary>The picture this process put on the X clipboard: Mono offers it to other programs but cannot read it back.</summary>
    Public Function ClipboardImage() As Image
        Dim x11 As Type = GetType(Form).Assembly.GetType("System.Windows.Forms.XplatUIX11")
        Return CType(Field(x11.GetField("Clipboard", BindingFlags.NonPublic Or BindingFlags.Static).GetValue(Nothing), "image_source"), Image)
    End Function

    Private Declare Function dup Lib "libc" (fd As Integer) As Integer
    Private Declare Function dup2 Lib "libc" (fd As Integer, fd2 As Integer) As Integer

    ''' <summary>What native code, such as HAMLOG's stand-in, writes on stderr while the action runs.</summary>
    Public Function StandardError(action As Action) As String
        Dim file As String = Path.GetTempFileName()
        Dim saved As Integer = dup(2)
        Using capture As New FileStream(file, FileMode.Append)
            dup2(capture.SafeFileHandle.DangerousGetHandle().ToInt32(), 2)
            Try
                action()
            Finally
                dup2(saved, 2)
            End Try
        End Using
        Return IO.File.ReadAllText(file)
    End Function

    ''' <summary>Clicks a dialog's button after this tick, so that a box the click opens is answered too.</summary>
    Private Sub Press(dialog As Form, button As Object)
        dialog.BeginInvoke(New Action(AddressOf CType(button, Button).PerformClick))
    End Sub

    ''' <summary>Raises a mouse event ("MouseClick", "MouseDown", "MouseMove", "MouseUp") on a control.</summary>
    Public Sub Mouse(control As Control, kind As String, Optional button As MouseButtons = MouseButtons.Left, Optional x As Integer = 5, Optional y As Integer = 5)
        GetType(Control).GetMethod("On" & kind, BindingFlags.NonPublic Or BindingFlags.Instance).
            Invoke(control, {New MouseEventArgs(button, 1, x, y, 0)})
    End Sub

    Public Sub Click(control As Control)
        Mouse(control, "MouseClick")
    End Sub

    ''' <summary>Right-presses a text area of the card and clicks the item of its menu that starts with the text.</summary>
    Public Sub Menu(form As Form1, area As Control, item As String)
        Mouse(area, "MouseDown", MouseButtons.Right)
        form.ContextMenuStrip1.Items.Cast(Of ToolStripItem)().First(Function(i) i.Text.StartsWith(item)).PerformClick()
    End Sub
End Module
