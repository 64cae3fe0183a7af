' Saves the form's settings to Q513_1010p.cfg in the startup folder, refreshes the UTC and local
' time fields on each timer tick, and lets the user load and frame the QSL card picture in
' PictureBox1. On closing, the locations of the picture boxes over the card are copied into the
' QSL_ coordinate fields, the settings file is written from those fields and the controls, and
' then processes named Q513_1010p are killed. PictureBox1's Paint handler takes the border colour
' from P1_W_TextBox1.BackColor and the width from P1_W_NumericUpDown1. The context menu handlers
' change these and then invalidate the box. The table grid drawn on the card is placed at
' QSL_PictureBoxM1's location.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes every setting as Key=Value lines grouped under bracketed section names, and each
    ''' group ends with an [EOF] line. Check boxes and radio buttons are written through string
    ''' concatenation, so they appear as True or False. Numeric up-downs are written through their
    ''' Text. The QSL_ coordinate fields are written as they stand, so FormClosed refreshes them
    ''' before calling this.
    ''' </summary>
    Private Sub SAVE_ini_File()
        Dim fname As String
        fname = Application.StartupPath & "\Q513_1010p.cfg" 'file name
        Dim objWriter As System.IO.StreamWriter = Nothing
        Try
            ' This constructor replaces any existing file, so every key the program expects must
            ' be written on each save.
            objWriter = New System.IO.StreamWriter(fname)
            objWriter.WriteLine("[Window_Position]")
            objWriter.WriteLine("Left=" & Me.Left)
            objWriter.WriteLine("Top=" & Me.Top)
            objWriter.WriteLine("[EOF]")

            objWriter.WriteLine("[Ver]")
            ' The window caption is stored as the version string.
            objWriter.WriteLine("Ver=" & Me.Text)
            objWriter.WriteLine("[EOF]")

            objWriter.WriteLine("[MyCALL]")
            objWriter.WriteLine("MyCALL=" & QSLMy_TextBox1.Text)
            objWriter.WriteLine("[EOF]")

            objWriter.WriteLine("[Hamlog_hdb]")
            objWriter.WriteLine("Hamlog_hdb=" & Hamlog_TextBox1.Text)
            objWriter.WriteLine("[EOF]")

            objWriter.WriteLine("[E_Mail_Data]")
            objWriter.WriteLine("EmailAD=" & TextBox22.Text)
            objWriter.WriteLine("EmailSMTP=" & TextBox21.Text)
            objWriter.WriteLine("EmailPOP3=" & TextBox169.Text)
            objWriter.WriteLine("SMTP_No=" & ComboBox2.Text)
            objWriter.WriteLine("POP_No=" & ComboBox9.Text)
            objWriter.WriteLine("SSL_ON_OFF=" & ComboBox3.Text)
            objWriter.WriteLine("EmailUser=" & TextBox28.Text)
            ' The password is kept encrypted for this user account (DPAPI).
            objWriter.WriteLine("Pass=" & Convert.ToBase64String(System.Security.Cryptography.ProtectedData.Protect(System.Text.Encoding.UTF8.GetBytes(TextBox23.Text), Nothing, System.Security.Cryptography.DataProtectionScope.CurrentUser)))
            objWriter.WriteLine("PassXX=" & CheckBox5.Checked)
            objWriter.WriteLine("POP3CH=" & CheckBox31.Checked)
            ' The folder and file of the card picture, kept in TextBox1 and TextBox2 by
            ' P1_Image_Click, are saved in the e-mail section.
            objWriter.WriteLine("Pic1_Pic1=" & TextBox1.Text)
            objWriter.WriteLine("Pic1_Pic2=" & TextBox2.Text)
            objWriter.WriteLine("[EOF]")

            objWriter.WriteLine("[QSL_GL_JCC]")
            objWriter.WriteLine("QSL_GL=" & QSLGL_TextBox1.Text)
            objWriter.WriteLine("QSL_QTH_JA=" & QTH_TextBox1.Text)
            objWriter.WriteLine("QSL_QTH_DX=" & QTH_TextBox2.Text)
            objWriter.WriteLine("[EOF]")

            objWriter.WriteLine("[QSL_Rig_Text]")
            objWriter.WriteLine("QSL_Rig1=" & QSLRIG_TextBox1.Text)
            objWriter.WriteLine("QSL_Rig2=" & QSLRIG_TextBox2.Text)
            objWriter.WriteLine("QSL_Rig3=" & QSLRIG_TextBox3.Text)
            objWriter.WriteLine("[EOF]")

            objWriter.WriteLine("[QSL_Rem_Text]")
            objWriter.WriteLine("QSL_Rem1=" & QSLRem_TextBox2.Text)                          'QSL_Rem-1
            objWriter.WriteLine("QSL_Rem2=" & QSLRem_TextBox3.Text)                          'QSL_Rem-2
            objWriter.WriteLine("[EOF]")

            objWriter.WriteLine("[QSL_RadioB]")
            objWriter.WriteLine("QSL_Rig_RB1=" & QSLRig_RadioButton1.Checked)
            objWriter.WriteLine("QSL_Rig_RB2=" & QSLRig_RadioButton2.Checked)
            objWriter.WriteLine("QSL_Rig_RB3=" & QSLRig_RadioButton3.Checked)
            objWriter.WriteLine("[EOF]")

            objWriter.WriteLine("[QSL_XY]")
            ' These ten values are the X and Y locations of the five picture boxes placed on the
            ' card.
            objWriter.WriteLine("QSL_M1X=" & QSL_M1X)
            objWriter.WriteLine("QSL_M1Y=" & QSL_M1Y)
            objWriter.WriteLine("QSL_My1X=" & QSL_My1X)
            objWriter.WriteLine("QSL_My1Y=" & QSL_My1Y)
            objWriter.WriteLine("QSL_JCC1X=" & QSL_JCC1X)
            objWriter.WriteLine("QSL_JCC1Y=" & QSL_JCC1Y)
            objWriter.WriteLine("QSL_GL1X=" & QSL_GL1X)
            objWriter.WriteLine("QSL_GL1Y=" & QSL_GL1Y)
            objWriter.WriteLine("QSL_Rem1X=" & QSL_Rem1X)
            objWriter.WriteLine("QSL_Rem1Y=" & QSL_Rem1Y)
            objWriter.WriteLine("[EOF]")

            objWriter.WriteLine("[P1]")
            ' P1_W_Color holds the "R,G,B" text set by P1_Waku_Color_Click, and P1_Waku_W holds
            ' the border width, from 0 to 8, that PictureBox1_Paint draws.
            objWriter.WriteLine("P1_W_Color=" & P1_W_TextBox1.Text)
            objWriter.WriteLine("P1_Waku_W=" & P1_W_NumericUpDown1.Text)
            objWriter.WriteLine("[EOF]")

            objWriter.WriteLine("[My_Font]")
            objWriter.WriteLine("My_Font_1=" & QSL_M_TextBox1.Text)
            objWriter.WriteLine("My_Font_2=" & QSL_M_TextBox2.Text)
            objWriter.WriteLine("My_Font_3=" & QSL_M_TextBox3.Text)
            objWriter.WriteLine("My_Font_4=" & QSL_M_TextBox4.Text)
            objWriter.WriteLine("My_Font_5=" & QSL_M_TextBox5.Text)
            objWriter.WriteLine("My_Font_6=" & QSL_M_TextBox6.Text)
            objWriter.WriteLine("My_Font_7=" & QSL_M_TextBox7.Text)
            objWriter.WriteLine("My_Font_9=" & QSL_M_TextBox9.Text)
            objWriter.WriteLine("My_Font_10=" & QSL_M_TextBox10.Text)
            objWriter.WriteLine("My_Font_W=" & QSLMy_NumericUpDown1.Text)
            objWriter.WriteLine("[EOF]")

            objWriter.WriteLine("[QSL_Font]")
            objWriter.WriteLine("QSL_Font_1=" & QSL_F_TextBox1.Text)
            objWriter.WriteLine("QSL_Font_2=" & QSL_F_TextBox2.Text)
            objWriter.WriteLine("QSL_Font_3=" & QSL_F_TextBox3.Text)
            objWriter.WriteLine("QSL_Font_4=" & QSL_F_TextBox4.Text)
            objWriter.WriteLine("QSL_Font_5=" & QSL_F_TextBox5.Text)
            objWriter.WriteLine("QSL_Font_6=" & QSL_F_TextBox6.Text)
            objWriter.WriteLine("QSL_Font_7=" & QSL_F_TextBox7.Text)
            objWriter.WriteLine("QSL_Font_9=" & QSL_F_TextBox9.Text)
            objWriter.WriteLine("QSL_Font_10=" & QSL_F_TextBox10.Text)
            objWriter.WriteLine("QSL_Font_W=" & QSL_F_NumericUpDown1.Text)
            objWriter.WriteLine("[EOF]")

            objWriter.WriteLine("[Rem_Font]")
            objWriter.WriteLine("Rem_Font_1=" & QSL_R_TextBox1.Text)
            objWriter.WriteLine("Rem_Font_2=" & QSL_R_TextBox2.Text)
            objWriter.WriteLine("Rem_Font_3=" & QSL_R_TextBox3.Text)
            objWriter.WriteLine("Rem_Font_4=" & QSL_R_TextBox4.Text)
            objWriter.WriteLine("Rem_Font_5=" & QSL_R_TextBox5.Text)
            objWriter.WriteLine("Rem_Font_6=" & QSL_R_TextBox6.Text)
            objWriter.WriteLine("Rem_Font_7=" & QSL_R_TextBox7.Text)
            objWriter.WriteLine("Rem_Font_9=" & QSL_R_TextBox9.Text)
            objWriter.WriteLine("Rem_Font_10=" & QSL_R_TextBox10.Text)
            objWriter.WriteLine("Rem_Font_W=" & QSL_R_NumericUpDown1.Text)
            objWriter.WriteLine("[EOF]")

            objWriter.WriteLine("[JCC_Font]")
            objWriter.WriteLine("JCC_Font_1=" & QSL_J_TextBox1.Text)
            objWriter.WriteLine("JCC_Font_2=" & QSL_J_TextBox2.Text)
            objWriter.WriteLine("JCC_Font_3=" & QSL_J_TextBox3.Text)
            objWriter.WriteLine("JCC_Font_4=" & QSL_J_TextBox4.Text)
            objWriter.WriteLine("JCC_Font_5=" & QSL_J_TextBox5.Text)
            objWriter.WriteLine("JCC_Font_6=" & QSL_J_TextBox6.Text)
            objWriter.WriteLine("JCC_Font_7=" & QSL_J_TextBox7.Text)
            objWriter.WriteLine("JCC_Font_9=" & QSL_J_TextBox9.Text)
            objWriter.WriteLine("JCC_Font_10=" & QSL_J_TextBox10.Text)
            objWriter.WriteLine("JCC_Font_W=" & QSL_J_NumericUpDown1.Text)
            objWriter.WriteLine("[EOF]")

            objWriter.Dispose()
            objWriter.Close()
            ' Blocks the UI thread for one second after the file is closed.
            System.Threading.Thread.Sleep(1000)
        Catch ex As Exception
            ' A failure at any write is reported in a warning box, so the file may be left holding
            ' only the sections written before the error.
            Dim msgd As DialogResult = MessageBox.Show("SAVE_ini_File()   " & vbCrLf & "Error:" & ex.Message, "Q513_Save_cfg",
                                                       MessageBoxButtons.OK,
                                                       MessageBoxIcon.Warning,
                                                       MessageBoxDefaultButton.Button1)
        Finally
            ' Runs on both the success path and the error path, so the writer is released even
            ' when a write throws.
            If objWriter IsNot Nothing Then objWriter.Dispose()
        End Try
    End Sub

    Private Sub Form1_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        ' Lets pending window messages run before the control locations are read.
        My.Application.DoEvents()

        Try
            ' Each picture box location is copied into its field so that SAVE_ini_File writes the
            ' positions the user left them in.
            QSL_M1X = QSL_PictureBoxM1.Location.X
            QSL_M1Y = QSL_PictureBoxM1.Location.Y
            QSL_My1X = QSLMy_PictureBox1.Location.X
            QSL_My1Y = QSLMy_PictureBox1.Location.Y
            QSL_JCC1X = QTH_PictureBox1.Location.X
            QSL_JCC1Y = QTH_PictureBox1.Location.Y
            QSL_GL1X = QSLGL_PictureBox1.Location.X
            QSL_GL1Y = QSLGL_PictureBox1.Location.Y
            QSL_Rem1X = QSLRem_PictureBox1.Location.X
            QSL_Rem1Y = QSLRem_PictureBox1.Location.Y

        Catch ex As Exception
        End Try

        ' The catch above is empty, so the settings are still saved even if reading the locations
        ' fails.
        SAVE_ini_File()
        System.Threading.Thread.Sleep(1000)

        Try
            Dim myProcess1() As Process
            Dim proc1 As Process
            'プロセスを取得する
            myProcess1 = Process.GetProcessesByName("Q513_1010p")
            For Each proc1 In myProcess1
                proc1.Kill()
            Next
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Lets the user pick the log's .hdb file, starting in C:\Hamlog\, and puts its full path into
    ''' Hamlog_TextBox1, which is saved as Hamlog_hdb.
    ''' </summary>
    Private Sub Button1_MouseClick(sender As Object, e As MouseEventArgs) Handles Button1.MouseClick
        Try
            Dim result1 As DialogResult

            OpenFileDialog1.InitialDirectory = "C:\Hamlog\"
            OpenFileDialog1.Filter = "Hamlogw.hdb  Files (*.hdb)|*.hdb"
            OpenFileDialog1.Multiselect = False
            ' Clearing the name stops a file from an earlier use of the shared dialog from being
            ' preselected.
            OpenFileDialog1.FileName = ""
            result1 = OpenFileDialog1.ShowDialog() 'SHOW 画面

            ' Cancelling the dialog keeps the path chosen before.
            If result1 = DialogResult.OK Then
                Hamlog_TextBox1.Text = OpenFileDialog1.FileName    '選択されたファイル（フルパス）を取得する
            End If

        Catch ex As Exception
            Dim msgdr As DialogResult = MessageBox.Show("Hamlog_HDB         Error !!  Button1.MouseClick     " & vbCrLf & "Error:" & ex.Message, "Q513_Button1_Mouse_Click",
                                                         MessageBoxButtons.OK,
                                                         MessageBoxIcon.Warning,
                                                         MessageBoxDefaultButton.Button1)
        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the shared time strings from the clock on each tick: the Tim…u fields from UTC and
    ''' the Tim…j fields from local time.
    ''' </summary>
    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick

        Try
            ' The stamp is 14 digits, year through second, and TextBox17 becomes the callsign, an
            ' underscore and those digits.
            TimUTC_YMDHMS = DateTime.UtcNow.ToString("yyyyMMddHHmmss")
            TextBox17.Text = QSLMy_TextBox1.Text & "_" & TimUTC_YMDHMS
            TimYMD = TimUTC_YMDHMS
            ' Each field reads the clock again, so a tick that crosses a second boundary can leave
            ' the fields one second apart.
            TimY = DateTime.UtcNow.ToString("yy")
            TimYu = DateTime.UtcNow.ToString("yyyy")
            TimMu = DateTime.UtcNow.ToString("MM")
            TimDu = DateTime.UtcNow.ToString("dd")
            TimHu = DateTime.UtcNow.ToString("HH")
            TimMmu = DateTime.UtcNow.ToString("mm")
            TimSu = DateTime.UtcNow.ToString("ss")

            Dim dt As DateTime = DateTime.Now
            Console.WriteLine(dt.ToString("yyyy/MM/dd   HH:mm:ss   "))
            ' The local-time fields follow the same layout as the UTC ones.
            TimYj = DateTime.Now.ToString("yyyy")
            TimMj = DateTime.Now.ToString("MM")
            TimDj = DateTime.Now.ToString("dd")
            TimHj = DateTime.Now.ToString("HH")
            TimMmj = DateTime.Now.ToString("mm")
            TimSj = DateTime.Now.ToString("ss")

        Catch ex As Exception
        End Try

        ' The reminder appears only on ticks whose UTC second is 11. How often it repeats within
        ' that second depends on the timer interval.
        If TimSu = "11" Then
            If QSLMy_TextBox1.Text = "" Then
                MessageBox.Show("ERROR＝MyCALL の記入が必要です。" & vbCrLf &
                                "SetUPの設定画面から自分のコールを記入してください。")
            End If
        End If

    End Sub

    ''' <summary>
    ''' Only the digits 0 to 9, the capitals A to Z, "/" and Backspace pass. The character
    ''' comparisons are ordinal, so lower-case letters fall above "Z" and are rejected.
    ''' </summary>
    Private Sub QSLMy_TextBox1_KeyPress(sender As Object, e As KeyPressEventArgs) Handles QSLMy_TextBox1.KeyPress
        ' The 12-character limit is reapplied on every key press.
        QSLMy_TextBox1.MaxLength = 12
        If e.KeyChar < "0" Or e.KeyChar > "9" Then              '0～9しか入力できない
            If e.KeyChar < "A" Or e.KeyChar > "Z" Then          'A～Zしか入力できない
                If e.KeyChar <> "/" Then                        '/のみ
                    If e.KeyChar <> vbBack Then
                        ' Each rejected key shows its own message box before it is blocked. This
                        ' includes control characters other than Backspace.
                        MessageBox.Show("[ a b c d ]  小文字は X" & vbCrLf &
                                        "[ - @ ( _  ]  英数文字以外 X" & vbCrLf &
                                        " [ A B C D 1 2 3  /  ]  ---OK", "ERROR ! !",
                        MessageBoxButtons.OK, MessageBoxIcon.Error)
                        ' Setting Handled keeps the character out of the text box.
                        e.Handled = True                        ' 無効な入力を遮る 
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Draws the card border and the table grid each time PictureBox1 is painted. Pic1W and Pic1H
    ''' are refreshed from the current size first.
    ''' </summary>
    Private Sub PictureBox1_Paint(sender As Object, e As PaintEventArgs) Handles PictureBox1.Paint
        Try
            Pic1W = PictureBox1.Width
            Pic1H = PictureBox1.Height
            Dim color1 As Color = P1_W_TextBox1.BackColor
            Dim W1 As Integer = P1_W_NumericUpDown1.Value
            Dim p As New Pen(color1, W1)
            ' For widths 1 to 8 the rectangle is inset by half the width, rounded down, and shrunk
            ' by the full width. For example, width 4 on a 640-pixel box starts at 2 and spans
            ' 636, ending at 638. Width 0 is drawn from -5,-5, so its left and top edges fall
            ' outside the box. Widths above 8 draw no border.
            If W1 = 0 Then
                e.Graphics.DrawRectangle(p, -5, -5, Pic1W + 5, Pic1H - 5)
            End If
            If W1 = 1 Then
                e.Graphics.DrawRectangle(p, 0, 0, Pic1W - 1, Pic1H - 1)
            End If
            If W1 = 2 Then
                e.Graphics.DrawRectangle(p, 1, 1, Pic1W - 2, Pic1H - 2)
            End If
            If W1 = 3 Then
                e.Graphics.DrawRectangle(p, 1, 1, Pic1W - 3, Pic1H - 3)
            End If
            If W1 = 4 Then
                e.Graphics.DrawRectangle(p, 2, 2, Pic1W - 4, Pic1H - 4)
            End If
            If W1 = 5 Then
                e.Graphics.DrawRectangle(p, 2, 2, Pic1W - 5, Pic1H - 5)
            End If
            If W1 = 6 Then
                e.Graphics.DrawRectangle(p, 3, 3, Pic1W - 6, Pic1H - 6)
            End If
            If W1 = 7 Then
                e.Graphics.DrawRectangle(p, 3, 3, Pic1W - 7, Pic1H - 7)
            End If
            If W1 = 8 Then
                e.Graphics.DrawRectangle(p, 4, 4, Pic1W - 8, Pic1H - 8)
            End If
            ' The pen is created on every paint, so it is released here. If a draw call throws,
            ' the catch is reached before this line.
            p.Dispose()
        Catch ex As Exception
            MessageBox.Show("PictureBox1.Paint" & vbCrLf &
                            "Error" & ex.Message)
        End Try

        Try
            ' The grid is placed at QSL_PictureBoxM1's location, used as coordinates on
            ' PictureBox1. This also keeps the saved QSL_M1X and QSL_M1Y values current.
            QSL_M1X = QSL_PictureBoxM1.Location.X
            QSL_M1Y = QSL_PictureBoxM1.Location.Y
            Dim brush4 As New SolidBrush(Kisen_TextBox1.BackColor)
            Dim w4 As Integer = Kisen_NumericUpDown1.Value
            Dim myPen As New Pen(brush4, w4)
            e.Graphics.DrawLine(myPen, QSL_M1X, QSL_M1Y - 28, QSL_M1X + 200, QSL_M1Y - 28)
            e.Graphics.DrawRectangle(myPen, QSL_M1X, QSL_M1Y + 0, 380, 78)
            e.Graphics.DrawLine(myPen, QSL_M1X, QSL_M1Y + 25, QSL_M1X + 380, QSL_M1Y + 25)
            e.Graphics.DrawLine(myPen, QSL_M1X, QSL_M1Y + 50, QSL_M1X + 380, QSL_M1Y + 50)
            e.Graphics.DrawLine(myPen, QSL_M1X + 87, QSL_M1Y + 0, QSL_M1X + 87, QSL_M1Y + 50)
            e.Graphics.DrawLine(myPen, QSL_M1X + 153, QSL_M1Y + 0, QSL_M1X + 153, QSL_M1Y + 50)
            e.Graphics.DrawLine(myPen, QSL_M1X + 213, QSL_M1Y + 0, QSL_M1X + 213, QSL_M1Y + 50)
            e.Graphics.DrawLine(myPen, QSL_M1X + 310, QSL_M1Y + 0, QSL_M1X + 310, QSL_M1Y + 50)
            myPen.Dispose()
            brush4.Dispose()

        Catch ex As Exception
            MessageBox.Show("P1_QSL_Waku    作画Error:" & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' A right click rebuilds ContextMenuStrip1 with the five card actions and attaches it to the
    ''' box. A left click does nothing.
    ''' </summary>
    Private Sub PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles PictureBox1.MouseDown
        Try
            If e.Button = MouseButtons.Left Then
            End If

            If e.Button = MouseButtons.Right Then
                ContextMenuStrip1.Items.Clear()
                ContextMenuStrip1.Items.AddRange(New ToolStripItem() {P1_Image, P1_Copy, P1_Waku_Color, P1_Waku_P,
                                                                      P1_Waku_M})
                PictureBox1.ContextMenuStrip = ContextMenuStrip1
            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Lets the user choose the card picture and shows it full size in PictureBox1 at 640×422. A
    ''' JPEG copy is also kept in the startup folder.
    ''' </summary>
    Private Sub P1_Image_Click(sender As Object, e As EventArgs)

        Try
            ' An empty field is set to the default folder or file and shown in the text box.
            ' Otherwise the text box wins, so a path typed into TextBox1 or TextBox2 is used.
            If Pic1_AD = "" Then
                Pic1_AD = Application.StartupPath & "\"
                TextBox1.Text = Application.StartupPath & "\"
            Else
                Pic1_AD = TextBox1.Text
            End If
            If Pic1_JPG = "" Then
                Pic1_JPG = Application.StartupPath & "\Q513_QSL.jpg"
                TextBox2.Text = Application.StartupPath & "\Q513_QSL.jpg"
            Else
                Pic1_JPG = TextBox2.Text
            End If

            ' If the folder no longer exists, both values fall back to the defaults. The text
            ' boxes keep their old text until a file is chosen.
            Dim bo1 As Boolean = IO.Directory.Exists(Pic1_AD)
            If bo1 = True Then


            Else
                Pic1_AD = Application.StartupPath & "\"
                Pic1_JPG = Application.StartupPath & "\Q513_QSL.jpg"
            End If
            OpenFileDialog1.InitialDirectory = Pic1_AD
            OpenFileDialog1.FileName = Pic1_JPG
            OpenFileDialog1.Filter = "Picture Files |*.jpg;*.bmp;*png"
            OpenFileDialog1.Multiselect = False
            Dim result1 As DialogResult = OpenFileDialog1.ShowDialog() 'SHOW 画面
            If result1 = DialogResult.OK Then
                ' Nothing changes unless the dialog returns OK.
                PictureBox1.Image = Nothing

                Dim jyufil1 As String = OpenFileDialog1.FileName
                Pic1_JPG = jyufil1
                ' The parent folder of the chosen file becomes the start folder for the next pick,
                ' and both paths go back into the text boxes for saving.
                Pic1_AD = IO.Directory.GetParent(jyufil1).ToString
                TextBox1.Text = Pic1_AD
                TextBox2.Text = Pic1_JPG
                With PictureBox1
                    .Visible = True
                    .Width = 640
                    .Height = 422
                    .SizeMode = PictureBoxSizeMode.StretchImage
                    ' LoadAsync reads the file in the background, so the image may appear after
                    ' this handler has returned.
                    .LoadAsync(Pic1_JPG)              'ファイル名を指定して読み込む
                    .Location = New System.Drawing.Point(0, 0)
                    .BringToFront()
                    .Invalidate()
                End With
                Dim F11 As String = Pic1_JPG
                Dim F22 As String = Application.StartupPath & "\Q513_QSL.jpg"
                ' The chosen picture is re-encoded as JPEG into Q513_QSL.jpg in the startup
                ' folder, which is the default file offered above.
                ' The picture is read from a copy in memory, so the file stays free when it is
                ' Q513_QSL.jpg itself and is saved over.
                Dim b_image As New Bitmap(New IO.MemoryStream(IO.File.ReadAllBytes(F11)))    'イメージを保存する
                ' Replace leaves the path as it is where the separator is already a backslash.
                b_image.Save(F22.Replace("\", IO.Path.DirectorySeparatorChar), System.Drawing.Imaging.ImageFormat.Jpeg)
                b_image.Dispose()
                ' Forces an immediate repaint so the border and grid are drawn over the new
                ' picture.
                Refresh()
            End If

        Catch ex As Exception
            MessageBox.Show("Pic1_LOAD_PIC()" & vbCrLf &
                            "Error" & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Calls QSLp_Print_SET, waits half a second, then puts whatever image PictureBox1 holds onto
    ''' the clipboard and clears it from the box.
    ''' </summary>
    Private Sub P1_Copy_Click(sender As Object, e As EventArgs)
        QSLp_Print_SET()
        System.Threading.Thread.Sleep(500)

        With PictureBox1
            If .Image IsNot Nothing Then
                ' The True argument keeps the image on the clipboard after the program exits.
                Clipboard.SetDataObject(.Image, True)
                .Image = Nothing
            End If
        End With
    End Sub

    ''' <summary>
    ''' Lets the user pick the border colour. It is held in P1_W_TextBox1.BackColor, which Paint
    ''' reads.
    ''' </summary>
    Private Sub P1_Waku_Color_Click(sender As Object, e As EventArgs)
        Try
            RadioButton1.Checked = True

            Using dlg As New ColorDialog
                With dlg
                    .AllowFullOpen = True
                    .FullOpen = True
                    .Color = P1_W_TextBox1.BackColor    '初期表示の設定
                End With
                If dlg.ShowDialog() = DialogResult.OK Then
                    P1_W_TextBox1.BackColor = dlg.Color
                    Dim color1 As Color = dlg.Color
                    ' The text form is decimal "R,G,B", for example "255,0,0" for pure red. This
                    ' is the value saved as P1_W_Color.
                    Dim RGB3 As String = color1.R & "," & color1.G & "," & color1.B
                    P1_W_TextBox1.Text = RGB3
                End If
                ' The box is repainted whether the dialog was confirmed or cancelled.
                PictureBox1.Invalidate()
                PictureBox1.BringToFront()
            End Using
        Catch ex As Exception

        End Try
    End Sub

    Private Sub P1_W_NumericUpDown1_ValueChanged(sender As Object, e As EventArgs) Handles P1_W_NumericUpDown1.ValueChanged
        ' Every width change triggers a repaint, including changes made by the +/- menu items.
        PictureBox1.Invalidate()
        PictureBox1.BringToFront()
    End Sub

    ''' <summary>
    ''' Raises the border width by one, up to 8. The checks run from high to low, so a value raised
    ''' by one test is never matched by a later one. For example, 3 matches only the test for 3 and
    ''' becomes 4.
    ''' </summary>
    Private Sub P1_Waku_P_Click(sender As Object, e As EventArgs)
        Try
            If P1_W_NumericUpDown1.Value = 8 Then
                P1_W_NumericUpDown1.Value = 8
            End If
            If P1_W_NumericUpDown1.Value = 7 Then
                P1_W_NumericUpDown1.Value = 8
            End If
            If P1_W_NumericUpDown1.Value = 6 Then
                P1_W_NumericUpDown1.Value = 7
            End If
            If P1_W_NumericUpDown1.Value = 5 Then
                P1_W_NumericUpDown1.Value = 6
            End If
            If P1_W_NumericUpDown1.Value = 4 Then
                P1_W_NumericUpDown1.Value = 5
            End If
            If P1_W_NumericUpDown1.Value = 3 Then
                P1_W_NumericUpDown1.Value = 4
            End If
            If P1_W_NumericUpDown1.Value = 2 Then
                P1_W_NumericUpDown1.Value = 3
            End If
            If P1_W_NumericUpDown1.Value = 1 Then
                P1_W_NumericUpDown1.Value = 2
            End If
            If P1_W_NumericUpDown1.Value = 0 Then
                P1_W_NumericUpDown1.Value = 1
            End If

            PictureBox1.Invalidate()
            PictureBox1.BringToFront()

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Lowers the border width by one, down to 0. The checks run from low to high, so each value is
    ''' matched once. For example, 3 becomes 2, and 2 is never tested again because its test has
    ''' already run.
    ''' </summary>
    Private Sub P1_Waku_M_Click(sender As Object, e As EventArgs)
        Try
            If P1_W_NumericUpDown1.Value = 0 Then
                P1_W_NumericUpDown1.Value = 0
            End If
            If P1_W_NumericUpDown1.Value = 1 Then
                P1_W_NumericUpDown1.Value = 0
            End If
            If P1_W_NumericUpDown1.Value = 2 Then
                P1_W_NumericUpDown1.Value = 1
            End If
            If P1_W_NumericUpDown1.Value = 3 Then
                P1_W_NumericUpDown1.Value = 2
            End If
            If P1_W_NumericUpDown1.Value = 4 Then
                P1_W_NumericUpDown1.Value = 3
            End If
            If P1_W_NumericUpDown1.Value = 5 Then
                P1_W_NumericUpDown1.Value = 4
            End If
            If P1_W_NumericUpDown1.Value = 6 Then
                P1_W_NumericUpDown1.Value = 5
            End If
            If P1_W_NumericUpDown1.Value = 7 Then
                P1_W_NumericUpDown1.Value = 6
            End If
            If P1_W_NumericUpDown1.Value = 8 Then
                P1_W_NumericUpDown1.Value = 7
            End If
            PictureBox1.Invalidate()
            PictureBox1.BringToFront()

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Fills the box white and draws a red "Q" in 12-point Microsoft Sans Serif at its top-left
    ''' corner on each paint. The font is created and released on every paint.
    ''' </summary>
    Private Sub QSL_PictureBoxM1_Paint(sender As Object, e As PaintEventArgs) Handles QSL_PictureBoxM1.Paint
        Try
            Dim fstl1 As FontStyle = System.Drawing.FontStyle.Regular
            Dim fon1 As String = "Microsoft Sans Serif"
            Dim fotyp1 As Single = 12.0F
            QSL_PictureBoxM1.BackColor = Color.White
            Dim font111 As New Font(fon1, fotyp1, fstl1)
            e.Graphics.DrawString("Q", font111, Brushes.Red, 0, 0)
            font111.Dispose()

        Catch ex As Exception

        End Try
    End Sub


End Class
