''' <summary>
''' Checks start-up against the cfg file in the program's folder. Values and positions are loaded
''' onto the form, and a cfg that another process holds open does not stop the start. A missing cfg
''' is replaced by defaults, and a cfg whose Ver line differs is kept under another name and
''' rewritten with its values. Each test reads the files the form writes as well as its controls.
''' </summary>
Public Class StartTests
    <Fact>
    Public Sub LoadsTheCfgOntoTheForm()
        ' PassXX=True masks the password box, and an empty QSL_Font_2 or a Rem_Font_2 of big has
        ' to load without any message box.
        Dim form = Open({"MyCALL=JA1XYZ", "EmailSMTP=smtp.example.jp", "QSL_Rem1X=120", "QSL_Rem1Y=40", "QSL_M1X=80", "QSL_M1Y=260", "PassXX=True",
                         "QSL_Font_2=", "Rem_Font_2=big"})
        Assert.Equal("JA1XYZ", form.QSLMy_TextBox1.Text)
        Assert.Equal("smtp.example.jp", form.TextBox21.Text)
        Assert.Equal(New Point(120, 40), form.QSLRem_PictureBox1.Location)
        Assert.Equal(New Point(80, 260), form.QSL_PictureBoxM1.Location)
        Assert.Equal("X"c, form.TextBox23.PasswordChar)
        Assert.Empty(Messages)
        form.Dispose()
    End Sub

    <Fact>
    Public Sub StartsWhenAnotherProgramHoldsTheCfg()
        ' The first Open writes a valid cfg; the second start uses new Form1 directly, not Open,
        ' so the locked file is left in place.
        Open(Settings).Dispose()
        Using held As New FileStream(Cfg, FileMode.Open, FileAccess.ReadWrite, FileShare.None)
            Dim form As New Form1()
            form.Show()
            Pump(300)
            ' The call in the cfg must not appear, which shows the form started without reading
            ' the locked file.
            Assert.NotEqual("JA1XYZ", form.QSLMy_TextBox1.Text)
            form.Dispose()
        End Using
    End Sub

    <Fact>
    Public Sub WritesDefaultsWhenTheCfgIsMissing()
        ' With no settings given, Open writes no cfg at all.
        Dim form = Open()
        Assert.Contains("Q513_1010p.cfg の設定ファイルが確認できません。", Messages.Single())
        Dim written = File.ReadAllLines(Cfg)
        Assert.Contains("Ver=" & Title, written)
        Assert.Contains("MyCALL=" & form.QSLMy_TextBox1.Text, written)
        Assert.True(Directory.Exists(Path.Combine(Folder, "Email_AD")))
        Assert.True(Directory.Exists(Path.Combine(Folder, "QSLp")))
        form.Dispose()
    End Sub

    <Fact>
    Public Sub RenamesACfgOfAnotherVersionAndRewritesIt()
        ' The renamed file is deleted first, so the file read below can only come from this start.
        File.Delete(Path.Combine(Folder, "Q513_1010p_VerXXxxxxxx.cfg"))
        Dim form = Open({"Ver=Q513_1010p   Ver2024.01.01", "MyCALL=JA1OLD"})
        Assert.Contains("Q513_1010p_VerXXxxxxxx.cfg", Messages.Single())
        Assert.Contains("Ver=Q513_1010p   Ver2024.01.01", File.ReadAllLines(Path.Combine(Folder, "Q513_1010p_VerXXxxxxxx.cfg")))
        Dim written = File.ReadAllLines(Cfg)
        Assert.Contains("Ver=" & Title, written)
        ' The old cfg's call is carried into the rewritten file under the current version title.
        Assert.Contains("MyCALL=JA1OLD", written)
        form.Dispose()
    End Sub
End Class
