''' <summary>
''' Checks the Get button, which reads the current HAMLOG contact onto the card, and the button that
''' sends HAMLOG a command. Open writes the contact as lines to the file named by the HAMLOG_QSO
''' environment variable. The tests then read the form's fields to see how each line became card
''' text, which radio buttons were picked for a Japanese or a foreign contact, and which message
''' boxes appeared.
''' </summary>
Public Class HamlogTests
    <Fact>
    Public Sub GetPutsAJapaneseContactOnTheCardWithItsStoredAddress()
        Dim form = Open(Settings)
        ' The address file is written after Open, because Open deletes Email_AD; Get is expected
        ' to fill the address box from the file named by the call that ends up in TextBox3.
        Directory.CreateDirectory(Path.Combine(Folder, "Email_AD"))
        File.WriteAllText(Path.Combine(Folder, "Email_AD", "JA1ABC"), "ja1abc@example.jp", Text.Encoding.GetEncoding("Shift_JIS"))
        Dim painted As New List(Of String)
        ' The Paint handler records the call text at each repaint, proving the card was redrawn
        ' while the new call was in the box, not only that the text changed.
        AddHandler form.QSLUr_PictureBox1.Paint, Sub() painted.Add(form.QSLUr_TextBox1.Text)
        Click(form.HamlogGet_Button1)
        Pump(200)
        Assert.Contains("JA1ABC/1", painted)
        Assert.Equal("JA1ABC/1", form.QSLUr_TextBox1.Text)
        Assert.Equal("JA1ABC", form.TextBox3.Text)
        ' The date gains a four-digit year, a space is put before the time's zone letter, the
        ' first report is used, and MHz is added to the frequency.
        Assert.Equal("2024/12/23", form.QSL_TextBox11.Text)
        Assert.Equal("1212 J", form.QSL_TextBox12.Text)
        Assert.Equal("599", form.QSL_TextBox13.Text)
        Assert.Equal("7.041 MHz", form.QSL_TextBox14.Text)
        Assert.Equal("CW", form.QSL_TextBox15.Text)
        Assert.True(form.RadioButton3.Checked And form.QTH_RadioButton1.Checked And form.QSL_Rem_RadioButton1.Checked)
        Assert.Equal("ja1abc@example.jp", form.TextBox16.Text)
        Assert.Empty(Messages)
        form.Dispose()
    End Sub

    <Fact>
    Public Sub GetChoosesTheDxTextsAndAddsDbToAnFt8Report()
        ' Compared with Open's default contact, this one has the zone letter U, signed reports,
        ' FT8 and different later fields; a space before U, dB after the first report and the DX
        ' radio buttons are expected.
        Dim form = Open(Settings, {"DL1ABC", "DL1ABC", "25/01/02", "0930U", "-10", "-12", "14.074", "FT8",
                                   "", "JO62", "", "", "", "", "", ""})
        Click(form.HamlogGet_Button1)
        Assert.Equal("0930 U", form.QSL_TextBox12.Text)
        Assert.Equal("-10dB", form.QSL_TextBox13.Text)
        Assert.True(form.RadioButton4.Checked And form.QTH_RadioButton2.Checked And form.QSL_Rem_RadioButton2.Checked)
        form.Dispose()
    End Sub

    <Fact>
    Public Sub GetNeedsTheHamlogPathAndHamlogRunning()
        ' Hamlog_hdb is given empty, so Get stops at the unregistered-path message and the call
        ' box keeps its initial UrCALL text.
        Dim form = Open({"MyCALL=JA1XYZ", "Hamlog_hdb="})
        Click(form.HamlogGet_Button1)
        Assert.Contains("Hamlogw.exe のアドレスが未登録です。", Messages.Single())
        Assert.Equal("UrCALL", form.QSLUr_TextBox1.Text)
        form.Dispose()

        form = Open(Settings)
        ' HAMLOG_QSO is reset after Open, which had pointed it at a real contact file; a file that
        ' does not exist is what makes HAMLOG count as not running.
        Environment.SetEnvironmentVariable("HAMLOG_QSO", Path.Combine(Folder, "no-such-contact.txt"))
        Click(form.HamlogGet_Button1)
        Assert.Contains("HamLog が起動されていません", Messages.First())
        Assert.Equal("", form.QSL_TextBox11.Text)
        Assert.Equal("", form.TextBox3.Text)
        form.Dispose()
    End Sub

    <Fact>
    Public Sub QslInSendsCommand21ToHamlogAndBringsItForward()
        Dim form = Open(Settings)
        form.ComboBox1.Text = "P"
        ' StandardError captures what native code writes to descriptor 2 during the click; the
        ' command receiver logs there, so the log shows command 21 with the combo box text and the
        ' window being raised.
        Dim log = StandardError(Sub() Click(form.Button25))
        Assert.Contains("TThwin: command 21 ""%(l)P""", log)
        Assert.Contains("TThwin: brought to the front", log)
        form.Dispose()
    End Sub
End Class
