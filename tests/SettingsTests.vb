''' <summary>
''' Checks the settings side of the form: closing writes the cfg that the next start reads, the
''' HAMLOG path dialog, the controls on the settings tab, and the key filter on the own-call box.
''' Feeding the written lines back through Open runs the same start-up a restart would, which is how
''' the round trip is tested.
''' </summary>
Public Class SettingsTests
    <Fact>
    Public Sub CloseWritesTheSettingsAndPositionsThatTheNextStartReads()
        Dim form = Open(Settings)
        form.TextBox21.Text = "smtp.example.jp"
        form.QSLRem_PictureBox1.Location = New Point(130, 45)
        ' QSLRem is moved and released with MouseUp while QSL_PictureBoxM1 is only moved; both
        ' positions are expected back after the restart.
        Mouse(form.QSLRem_PictureBox1, "MouseUp")
        form.QSL_PictureBoxM1.Location = New Point(60, 300)
        form.QSLRig_RadioButton2.Checked = True
        form.Close()
        Dim saved = File.ReadAllLines(Cfg)
        Assert.Contains("QSL_Rem1Y=45", saved)
        ' No Pass= line may contain the password as typed, yet the reopened form shows it again in
        ' TextBox23, so the cfg keeps it in another form.
        Assert.DoesNotContain(saved, Function(line) line.StartsWith("Pass=") And line.Contains("secret"))

        form = Open(saved)
        Assert.Equal("smtp.example.jp", form.TextBox21.Text)
        Assert.Equal("secret", form.TextBox23.Text)
        Assert.Equal(New Point(130, 45), form.QSLRem_PictureBox1.Location)
        Assert.Equal(New Point(60, 300), form.QSL_PictureBoxM1.Location)
        Assert.True(form.QSLRig_RadioButton2.Checked)
        form.Dispose()
    End Sub

    <Fact>
    Public Sub HamlogSetTakesTheChosenHdbAndCancelKeepsIt()
        Dim hdb As String = Path.Combine(Path.GetTempPath(), "Hamlogw.hdb")
        ' An empty file is enough; the watcher types this path into the dialog that Button1 opens.
        File.WriteAllText(hdb, "")
        Dim form = Open(Settings)
        Answer = hdb
        Click(form.Button1)
        ' The watcher answers a file dialog only once its list is filled, so the loop runs before
        ' the check.
        Pump(200)
        Assert.Equal(hdb, form.Hamlog_TextBox1.Text)
        ' Nothing makes the watcher press Cancel, and the path from the first choice has to
        ' remain.
        Answer = Nothing
        Click(form.Button1)
        Pump(200)
        Assert.Equal(hdb, form.Hamlog_TextBox1.Text)
        form.Dispose()
    End Sub

    <Fact>
    Public Sub SetTabControlsWorkAsLabelled()
        Dim form = Open(Settings)
        ' CheckBox5 is set without a click, so the mask is expected to follow the checked state
        ' itself.
        form.CheckBox5.Checked = True
        Assert.Equal("X"c, form.TextBox23.PasswordChar)
        form.CheckBox31.Checked = True
        Click(form.CheckBox31)
        Assert.True(form.TextBox169.Enabled And form.ComboBox9.Enabled)
        form.CheckBox31.Checked = False
        Click(form.CheckBox31)
        Assert.False(form.TextBox169.Enabled)

        form.ComboBox2.Text = "2525"
        ' Pressed twice with the same port text, Button2 has to add 2525 to the list only once.
        Click(form.Button2)
        Click(form.Button2)
        Assert.Equal(1, form.ComboBox2.Items.Cast(Of Object)().Count(Function(i) i.ToString() = "2525"))

        form.CheckBox62.Checked = True
        Click(form.CheckBox62)
        Assert.False(form.CheckBox60.Checked Or form.CheckBox61.Checked)

        ' Button37 is expected to reset the Get button to yellow and the progress bar to 0.
        Click(form.Button37)
        Assert.Equal(Color.Yellow, form.HamlogGet_Button1.BackColor)
        Assert.Equal(0, form.ProgressBar1.Value)
        form.Dispose()
    End Sub

    <Fact>
    Public Sub MyCallTakesCapitalsDigitsAndSlashOnly()
        Dim form = Open(Settings)
        ' Raises OnKeyPress as typing would and returns True when the key is let through; each
        ' refused key shows one message box, so two refusals leave two messages.
        Dim typed = Function(key As Char)
                        Dim press As New KeyPressEventArgs(key)
                        GetType(Control).GetMethod("OnKeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form.QSLMy_TextBox1, {press})
                        Return Not press.Handled
                    End Function
        Assert.True(typed("A"c) And typed("7"c) And typed("/"c))
        Assert.Empty(Messages)
        Assert.False(typed("a"c))
        Assert.False(typed("-"c))
        Assert.Equal(2, Messages.Count)
        form.Dispose()
    End Sub
End Class
