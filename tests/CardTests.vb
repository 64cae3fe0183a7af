''' <summary>
''' Drives the card picture's context menu and the address-book buttons through the Ui helpers, then
''' checks what Form1 leaves behind: text boxes, the picture box image, the clipboard image and
''' files in the program's folder. Each test opens a fresh form with Open(Settings), which empties
''' the folder's working directories, and disposes the form at the end.
''' </summary>
Public Class CardTests
    <Fact>
    Public Sub LoadPicShowsTheChosenPictureAndCopiesItToTheDefault()
        ' The source picture is written to the temp folder, outside the program's folder, and its
        ' 320 by 211 size differs from the 640 by 422 drawn card, so the size check shows which
        ' picture is displayed.
        Dim chosen As String = Path.Combine(Path.GetTempPath(), "card-blue.png")
        Using blue As New Bitmap(320, 211)
            Graphics.FromImage(blue).Clear(Color.Blue)
            blue.Save(chosen, Imaging.ImageFormat.Png)
        End Using
        Dim form = Open(Settings)
        ' The dialog watcher that Open started reads Answer, types this path into the file dialog
        ' the menu item opens, and presses its open button.
        Answer = chosen
        Menu(form, form.PictureBox1, "Load_Pic")
        ' The file dialog is answered on a timer tick, so the message loop has to run before the
        ' text box holds the path.
        Pump(500)
        Assert.Equal(chosen, form.TextBox2.Text)
        Assert.Equal(New Size(320, 211), form.PictureBox1.Image.Size)
        Using copied As New Bitmap(Path.Combine(Folder, "Q513_QSL.jpg"))
            ' The copy is a JPEG, so its colour is checked by range, strong blue and little red,
            ' rather than as exact pure blue.
            Assert.True(copied.GetPixel(100, 100).B > 200 And copied.GetPixel(100, 100).R < 60)
        End Using
        form.Dispose()
    End Sub

    <Fact>
    Public Sub PicCopyPutsTheDrawnCardOnTheClipboard()
        Dim form = Open(Settings)
        ' Getting the HAMLOG contact first gives the card its fields; (200, 250) lies on the mode
        ' field's default ruling grid, so a brightness below 0.8 shows the card was drawn.
        Click(form.HamlogGet_Button1)
        Clipboard.Clear()
        Menu(form, form.PictureBox1, "Pic_Copy")
        Dim card = ClipboardImage()
        Assert.Equal(New Size(640, 422), card.Size)
        Assert.True(CType(card, Bitmap).GetPixel(200, 250).GetBrightness() < 0.8)
        form.Dispose()
    End Sub

    <Fact>
    Public Sub AddressBookSavesPastesAndClears()
        Dim form = Open(Settings)
        Dim stored As String = Path.Combine(Folder, "Email_AD", "JA1ABC")
        form.TextBox3.Text = "JA1ABC"
        Clipboard.SetText("ja1abc@example.jp")
        ' The test expects Button33 to paste the clipboard text into the address box, Button66 to
        ' store it as a Shift_JIS file named by the call in TextBox3, and Button22 to clear the
        ' box.
        Click(form.Button33)
        Assert.Equal("ja1abc@example.jp", form.TextBox16.Text)
        Click(form.Button66)
        Assert.Equal("ja1abc@example.jp", File.ReadAllText(stored, Text.Encoding.GetEncoding("Shift_JIS")))
        Click(form.Button22)
        Assert.Equal("", form.TextBox16.Text)

        ' Three saves are refused in turn, with an empty address, a call with a slash and an empty
        ' call, each with one message box in that order; none may overwrite the stored file.
        Click(form.Button66)
        form.TextBox16.Text = "other@example.jp"
        form.TextBox3.Text = "JA1ABC/1"
        Click(form.Button66)
        form.TextBox3.Text = ""
        Click(form.Button66)
        Assert.Collection(Messages, Sub(m) Assert.StartsWith("Pse Email Address", m),
                          Sub(m) Assert.StartsWith("JA9XYZ/3 = NO!", m), Sub(m) Assert.StartsWith("Pse CALL", m))
        Assert.Equal("ja1abc@example.jp", File.ReadAllText(stored))
        form.Dispose()
    End Sub
End Class
