' Builds the QSL card image from PictureBox1, saves it as a JPEG under the startup folder's QSLp
' subfolder, and mails it as an attachment, with optional FTP helpers and settings-tab UI
' handlers. QSLpEmailStart drives the send: it runs QSLp_Print_SET, then QSLp_SAVE_SET, which
' writes the file and sets E_QSLp_Name, then either POP3_MAIL or SMTP_MAIL; POP3_MAIL itself calls
' SMTP_MAIL after a successful connect. SMTP_MAIL and TO_MAIL rebuild the attachment path from
' E_QSLp_Name and read server, port, credential and priority settings straight from the form
' controls, so the save step must run before either send. The FTP routines share the ftpCredential
' field, and SMTP_CH and Mail_CH1 report missing settings through the MailTX_NO field.
Imports System.IO
Imports System.Text
Imports System.Runtime.InteropServices
Imports System.Threading
Imports System.Data.SqlClient
Imports System.Net
Imports System.Windows


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Windows フォーム デザイナーで必要です。

#Region "QSLp Email"

    ''' <summary>
    ''' Steps ProgressBar1 through 6 to 10 around each stage; every step runs on the UI thread, so
    ''' each Refresh repaints the bar before the next blocking call.
    ''' </summary>
    Private Sub QSLpEmailStart()

        Me.ProgressBar1.Value = 6
        ProgressBar1.Refresh()

        QSLp_Print_SET()

        Me.ProgressBar1.Value = 7
        ProgressBar1.Refresh()

        ' Must come before the send, because SMTP_MAIL attaches the file named by E_QSLp_Name,
        ' which this call sets.
        QSLp_SAVE_SET()

        Me.ProgressBar1.Value = 8

        ProgressBar1.Refresh()
        ' This Try only guards the progress-bar update; a Value above the bar's Maximum throws
        ' here and is reported without stopping the send below.
        Try

            Me.ProgressBar1.Value = 9
            ProgressBar1.Refresh()

            ' Pauses for 100 ms so the progress bar is seen before the blocking
            ' send.
            System.Threading.Thread.Sleep(100)
        Catch ex As Exception
            MessageBox.Show("QSLp Email START            Error ! !" & "QSLpEmailStart()" & vbCrLf & "Error:" & ex.Message)
        End Try

        ' When checked, the POP3 route runs instead; it calls SMTP_MAIL itself only after the POP
        ' connect succeeds, so the mail is sent once on either path and not at all if POP fails.
        If CheckBox31.Checked = True Then
            Call POP3_MAIL()
        Else
            Call SMTP_MAIL()
        End If

        Me.ProgressBar1.Value = 10
        Me.Refresh()
        System.Threading.Thread.Sleep(100)

    End Sub

    ''' <summary>
    ''' Opens a POP3 session with the SMTP user name and password and closes it straight away; it
    ''' serves only as a check before sending by SMTP.
    ''' </summary>
    Private Sub POP3_MAIL()

        Try

            ' POP3 接続設定
            Dim POP_Host As String = TextBox169.Text  'pop.***.***.jp
            ' A non-numeric port makes CInt throw, as does a failed DNS lookup of the host; both
            ' are caught below and no mail is sent. Only the first resolved address is used.
            Dim Proto_Port As Integer = CInt(ComboBox9.Text)  '995
            Dim User As String = TextBox28.Text       'User 
            Dim Pwd As String = TextBox23.Text        'PassWord 

            ' サーバー IPアドレス検索
            Dim ServAdd As System.Net.IPAddress =
                System.Net.Dns.GetHostEntry(POP_Host).AddressList(0)
            ' ログオン設定
            Dim PopLog As New TKMP.Net.BasicPopLogon(User, Pwd)
            ' POPクライアント設定
            Dim Pop As New TKMP.Net.PopClient(PopLog, ServAdd, Proto_Port)

            ' 接続
            If Pop.Connect() = False Then
                MessageBox.Show("[POP3 Error ] 接続失敗")
                Pop.Close()
                Exit Sub
            Else
                ' The POP session is closed before sending, and the 500 ms pause gives the server
                ' time before the SMTP connection opens.
                Pop.Close()
                Threading.Thread.Sleep(500)
                Call SMTP_MAIL()
            End If

        Catch ex As Exception
            ' A single handler covers host lookup, logon object creation and the connect;
            ' SMTP_MAIL errors are reported inside SMTP_MAIL itself and do not reach here.
            MessageBox.Show("POP3_Mail             Error ! !" & "POP3_MAIL() " & vbCrLf & "Error:" & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Sends the saved card from TextBox22 to TextBox16, optionally sends a copy to the sender
    ''' through TO_MAIL, and then tries to delete a folder at the attachment path.
    ''' </summary>
    Private Sub SMTP_MAIL()

        Dim sndMessage As System.Net.Mail.MailMessage = Nothing
        Try

            ' The constructor order is from, to, subject and body. The subject is TextBox14, which
            ' QSLp_SAVE_SET fills, e.g. "ABC_001_QSLp", and the body is "de_" plus QSLMy_TextBox1.
            sndMessage = New System.Net.Mail.MailMessage( _
                TextBox22.Text, TextBox16.Text, TextBox14.Text, "de_" & QSLMy_TextBox1.Text)

            ' The Attachment constructor opens this file; if no file exists at this name, it
            ' throws and the send is skipped.
            Dim fss As String = Application.StartupPath & "\QSLp\" & E_QSLp_Name

            '添付ファイル名を設定して、MailMessageに追加する

            Dim objAttch As New System.Net.Mail.Attachment(fss)
            sndMessage.Attachments.Add(objAttch)

            ' The three checks run in order, so if several boxes are checked the last one wins
            ' (Low over Normal over High); with none checked the message keeps its default Normal
            ' priority.
            If CheckBox60.Checked Then
                sndMessage.Priority = System.Net.Mail.MailPriority.High
            End If

            If CheckBox61.Checked Then
                sndMessage.Priority = System.Net.Mail.MailPriority.Normal
            End If

            If CheckBox62.Checked Then
                sndMessage.Priority = System.Net.Mail.MailPriority.Low
            End If

            ' Asks the server for delivery notices only on failure or delay, never on success.
            sndMessage.DeliveryNotificationOptions =
                Net.Mail.DeliveryNotificationOptions.OnFailure Or
                Net.Mail.DeliveryNotificationOptions.Delay

            ' Only "ON" (SSL) and "OFF" (plain) send anything; any other ComboBox3 text skips
            ' sending, yet the code still goes on to the copy and the folder cleanup. The SMTP
            ' login reuses the POP user and password boxes, and the 10000 ms timeout is 10
            ' seconds.
            If ComboBox3.Text = "ON" Then
                'SMTP クラスのインスタンスを作成
                Dim sc As New System.Net.Mail.SmtpClient()

                'ホスト名(または IP アドレス) と ポート番号を指定する
                sc.Host = TextBox21.Text
                ' A non-numeric port throws here, and the Catch below shows the error.
                sc.Port = CInt(ComboBox2.Text)

                sc.Credentials = New System.Net.NetworkCredential(TextBox28.Text, TextBox23.Text)

                '必要なら  SMTP 認証 (詳細略)
                '暗号化する 
                sc.EnableSsl = True

                'TimeOut するまでの秒数//デフォルトは100秒
                sc.Timeout = 10000

                'メッセージの送信
                sc.Send(sndMessage) '
                sc.Dispose()
            End If

            If ComboBox3.Text = "OFF" Then
                'SMTP クラスのインスタンスを作成
                Dim sc As New System.Net.Mail.SmtpClient()

                'ホスト名(または IP アドレス) と ポート番号を指定する
                sc.Host = TextBox21.Text
                sc.Port = CInt(ComboBox2.Text)

                sc.Credentials = New System.Net.NetworkCredential(TextBox28.Text, TextBox23.Text)

                '必要なら  SMTP 認証 (詳細略)
                sc.EnableSsl = False

                'TimeOut するまでの秒数//デフォルトは100秒
                sc.Timeout = 10000

                'メッセージの送信
                sc.Send(sndMessage) '
                sc.Dispose()
            End If

            ' Disposing releases the attachment's open handle on the JPEG. If Send throws, the
            ' copy to the sender is skipped and Finally releases it.
            sndMessage.Dispose()

            System.Threading.Thread.Sleep(500)

            ' Reached only if the main send did not throw, so no copy is sent for a failed mail.
            If Me.CheckBox48.Checked Then
                Call TO_MAIL()
            End If

        Catch ex As Exception
            MessageBox.Show("SMTP MAIL()          Error ! !" & "SMTP_MAIL()" & vbCrLf & "Error:" & ex.Message)
        Finally
            If sndMessage IsNot Nothing Then sndMessage.Dispose()
        End Try

        ' Runs whether or not the send succeeded, and deletes recursively only when a directory,
        ' not a file, exists at that path.
        Try
            Dim sfff As Boolean

            'フォルダ作成
            sfff = IO.Directory.Exists(Application.StartupPath & "\QSLp\" & E_QSLp_Name)
            If sfff = True Then
                IO.Directory.Delete(Application.StartupPath & "\QSLp\" & E_QSLp_Name, True)
            End If

        Catch ex As Exception
            MessageBox.Show("SMTP MAIL()          Error ! !" & "SMTP_MAIL()" & vbCrLf & "Error:" & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Sends the same saved image to the sender's own address (TextBox22) under the display name
    ''' "My Check". It builds a new message because SMTP_MAIL has already disposed its own, and with
    ''' it the file handle.
    ''' </summary>
    Private Sub TO_MAIL()

        ' Lets pending window messages, such as repaints, run before the blocking send.
        My.Application.DoEvents()

        Dim sndMessage As System.Net.Mail.MailMessage = Nothing
        Try
            sndMessage = New System.Net.Mail.MailMessage() _
            With {
                .From = New System.Net.Mail.MailAddress(
                TextBox22.Text)
            }

            sndMessage.To.Add(
                New System.Net.Mail.MailAddress(
                TextBox22.Text, "My Check"))

            'サブジェクト。マルチバイト可
            sndMessage.Subject = TextBox14.Text
            sndMessage.Body = "de_" & QSLMy_TextBox1.Text


            '添付ファイル名を設定して、MailMessageに追加する

            Dim fss As String = Application.StartupPath & "\QSLp\" & E_QSLp_Name

            ' Reopens the JPEG; SMTP_MAIL's dispose has already released its handle, so the file
            ' can be read again here.
            Dim objAttch As New System.Net.Mail.Attachment(fss)
            sndMessage.Attachments.Add(objAttch)

            If CheckBox60.Checked Then
                sndMessage.Priority = System.Net.Mail.MailPriority.High
            End If

            If CheckBox61.Checked Then
                sndMessage.Priority = System.Net.Mail.MailPriority.Normal
            End If

            If CheckBox62.Checked Then
                sndMessage.Priority = System.Net.Mail.MailPriority.Low
            End If

            'sndMessage 配信通知オプション
            sndMessage.DeliveryNotificationOptions =
                Net.Mail.DeliveryNotificationOptions.OnFailure Or
                Net.Mail.DeliveryNotificationOptions.Delay


            ' Same ON/OFF choice, host, port and credentials as SMTP_MAIL, so both sends succeed
            ' or fail under the same settings.
            If ComboBox3.Text = "ON" Then

                Dim sc As New System.Net.Mail.SmtpClient()
                sc.Host = TextBox21.Text
                sc.Port = CInt(ComboBox2.Text)

                sc.Credentials = New System.Net.NetworkCredential(TextBox28.Text, TextBox23.Text)

                sc.EnableSsl = True
                sc.Timeout = 10000

                sc.Send(sndMessage) '
                sc.Dispose()
            End If

            If ComboBox3.Text = "OFF" Then

                Dim sc As New System.Net.Mail.SmtpClient()
                sc.Host = TextBox21.Text
                sc.Port = CInt(ComboBox2.Text)

                sc.Credentials = New System.Net.NetworkCredential(TextBox28.Text, TextBox23.Text)

                sc.EnableSsl = False
                sc.Timeout = 10000

                sc.Send(sndMessage) '
                sc.Dispose()
            End If
            System.Threading.Thread.Sleep(500)


            sndMessage.Dispose()

        Catch ex As Exception
            ' Any error here is reported on its own and does not affect the main mail, which has
            ' already been sent.
            MessageBox.Show("Error:TO_MAIL()" & ex.Message)
        Finally
            If sndMessage IsNot Nothing Then sndMessage.Dispose()
        End Try

    End Sub


    ''' <summary>
    ''' Treats an empty SMTP user name as "not set up" and only ever writes "NO" to MailTX_NO; it
    ''' never clears the flag.
    ''' </summary>
    Private Sub SMTP_CH()

        If TextBox28.Text = "" Then
            MsgBox("基本設定タブでＳＭＴＰの登録をしてください。")
            MailTX_NO = "NO"
        End If

    End Sub

    ''' <summary>
    ''' TextBox16 is the recipient address that SMTP_MAIL uses; an empty value sets the same
    ''' MailTX_NO flag.
    ''' </summary>
    Private Sub Mail_CH1()

        If TextBox16.Text = "" Then
            MsgBox("QSLp 送信者の E-Mail アドレスを記入してください")
            MailTX_NO = "NO"
        End If
    End Sub

    ''' <summary>
    ''' Writes PictureBox1's image as a JPEG named from TextBox3 and TextBox17, e.g. "ABC" and "001"
    ''' give QSLp\ABC_001_QSLp.jpg, and creates the QSLp folder first if it does not exist.
    ''' </summary>
    Private Sub QSLp_SAVE_SET()

        Try
            Dim sss As Boolean

            'フォルダ作成
            sss = IO.Directory.Exists(Application.StartupPath & "\QSLp")
            If sss = False Then
                IO.Directory.CreateDirectory(Application.StartupPath & "\QSLp")
            End If
            QSLpSaveAD = Application.StartupPath & "\QSLp\"

            TextBox14.Text = TextBox3.Text & "_" & TextBox17.Text & "_" & "QSLp"
            ' E_QSLp_Name, which the mail code attaches, is updated only while EmailUP_Button1 is
            ' white; otherwise it keeps its earlier value, and the mail attaches that file rather
            ' than the one saved just now.
            If EmailUP_Button1.BackColor = Color.White Then
                E_QSLp_Name = TextBox14.Text & ".jpg"
            End If

            ' An existing file of the same name is overwritten. If PictureBox1 has no image, this
            ' throws and F_QSLp_Name is left unchanged.
            PictureBox1.Image.Save((QSLpSaveAD & TextBox14.Text & ".jpg").Replace("\", IO.Path.DirectorySeparatorChar),
                               Imaging.ImageFormat.Jpeg)

            F_QSLp_Name = TextBox14.Text & ".jpg"

            Me.Refresh()

        Catch ex As Exception
            MessageBox.Show("QSLp_SAVE_SET          Error ! !" & "       " & vbCrLf & "Error:" & ex.Message)

        End Try

    End Sub


#End Region

#Region "FTP"

    ''' <summary>
    ''' Returns the raw LIST lines from the server, one per entry, in whatever format the server
    ''' uses. Every error is swallowed, so a failure gives an empty or partial array that cannot be
    ''' told apart from an empty folder.
    ''' </summary>
    Private Function GetFtpDirectoryList(
        dirUri As String) As String()

        Dim listText As New List(Of String)

        Try

            Dim ftpReq As Net.FtpWebRequest =
                    CType(Net.WebRequest.Create(dirUri), Net.FtpWebRequest)

            ' When ftpCredential is Nothing, the request keeps its default credentials.
            If Not ftpCredential Is Nothing Then
                ftpReq.Credentials = ftpCredential
            End If
            ftpReq.Method = Net.WebRequestMethods.Ftp.ListDirectoryDetails

            ftpReq.UsePassive = True

            Using ftpRes As Net.FtpWebResponse =
                    CType(ftpReq.GetResponse(), Net.FtpWebResponse)

                Using stream As New IO.StreamReader(ftpRes.GetResponseStream())
                    While True
                        Dim line As String = stream.ReadLine()

                        If line Is Nothing Then
                            Exit While
                        End If

                        listText.Add(line)

                    End While
                End Using
            End Using

        Catch ex As Exception

        End Try

        Return listText.ToArray()

    End Function

    ''' <summary>
    ''' Streams a local file to fileUri in 1024-byte chunks; a 2500-byte file goes as 1024, 1024 and
    ''' 452 bytes, and the loop stops when a read returns 0. Errors are swallowed, so the caller
    ''' cannot tell whether the upload worked.
    ''' </summary>
    Private Sub UploadFtpFile(
        upfilePath As String, fileUri As String)
        Try
            Dim ftpReq As Net.FtpWebRequest =
                    CType(Net.WebRequest.Create(fileUri), Net.FtpWebRequest)

            If Not ftpCredential Is Nothing Then
                ftpReq.Credentials = ftpCredential
            End If
            ftpReq.Method = Net.WebRequestMethods.Ftp.UploadFile

            Dim reqStm As IO.Stream = ftpReq.GetRequestStream()

            Dim fileStm As New IO.FileStream(
                upfilePath,
                    IO.FileMode.Open, IO.FileAccess.Read)

            Dim buf(1023) As Byte
            Do
                Dim readSize As Integer = fileStm.Read(buf, 0, buf.Length)
                If readSize = 0 Then
                    Exit Do
                End If
                reqStm.Write(buf, 0, readSize)

            Loop

            fileStm.Close()
            ' The request stream must be closed before GetResponse, because closing it ends the
            ' upload; GetResponse then waits for the server's final reply.
            reqStm.Close()

            Using ftpRes As Net.FtpWebResponse =
                CType(ftpReq.GetResponse(), Net.FtpWebResponse)

            End Using

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Sends a harmless PWD command with KeepAlive off so that the control connection is closed
    ''' after the reply instead of staying open for reuse.
    ''' </summary>
    Private Sub DisconnectFtp(
        uri As String)

        Try
            Dim ftpReq As Net.FtpWebRequest =
                    CType(Net.WebRequest.Create(uri), Net.FtpWebRequest)

            If Not ftpCredential Is Nothing Then
                ftpReq.Credentials = ftpCredential
            End If
            ftpReq.Method = Net.WebRequestMethods.Ftp.PrintWorkingDirectory
            'Keep-Aliveは無効にする
            ftpReq.KeepAlive = False

            Using ftpRes As Net.FtpWebResponse =
                    CType(ftpReq.GetResponse(), Net.FtpWebResponse)

            End Using
        Catch ex As Exception

        End Try

    End Sub


#End Region

    Private Sub CheckBox31_MouseClick(sender As Object, e As MouseEventArgs) Handles CheckBox31.MouseClick
        Try

            Dim MMM1 As String = CheckBox31.Checked
            If MMM1 = "" Then CheckBox31.Checked = True

            ' Checked means the POP-then-SMTP route; the POP host and port fields are then enabled
            ' and shown in PaleGreen, and otherwise they are disabled and white.
            If CheckBox31.Checked = True Then  'POP3
                TextBox169.BackColor = Color.PaleGreen
                TextBox169.Enabled = True

                ComboBox9.BackColor = Color.PaleGreen
                ComboBox9.Enabled = True
            Else
                TextBox169.BackColor = Color.White
                TextBox169.Enabled = False

                ComboBox9.BackColor = Color.White
                ComboBox9.Enabled = False
            End If

        Catch ex As Exception
            MessageBox.Show("Error !! CheckBox31.MouseClick" & vbCrLf & "Error:" & ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' Adds the text typed into ComboBox1, ComboBox2 and ComboBox9 to each list unless an exact
    ''' match already exists. FindStringExact ignores case, so "Abc" is not added if "ABC" is
    ''' already listed.
    ''' </summary>
    Private Sub Button2_MouseClick(sender As Object, e As MouseEventArgs) Handles Button2.MouseClick
        Try
            Dim Xx1 As Integer = -1
            Xx1 = ComboBox1.FindStringExact(ComboBox1.Text, Xx1)
            If Xx1 <> -1 Then
            Else
                ComboBox1.Items.Add(ComboBox1.Text)
            End If

            Dim Xx2 As Integer = -1
            Xx2 = ComboBox2.FindStringExact(ComboBox2.Text, Xx2)
            If Xx2 <> -1 Then
            Else
                ComboBox2.Items.Add(ComboBox2.Text)
            End If

            Dim Xx9 As Integer = -1
            Xx9 = ComboBox9.FindStringExact(ComboBox9.Text, Xx9)
            If Xx9 <> -1 Then
            Else
                ComboBox9.Items.Add(ComboBox9.Text)
            End If

        Catch ex As Exception
            MessageBox.Show("TabControl1.MouseClick       Error !!   " & vbCrLf & "Error:" & "ComboBox2_9_ADD" & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Same add-if-missing step as Button2, run on any click on the tab strip.
    ''' </summary>
    Private Sub TabControl1_MouseClick(sender As Object, e As MouseEventArgs) Handles TabControl1.MouseClick

        Try
            Dim Xx1 As Integer = -1
            Xx1 = ComboBox1.FindStringExact(ComboBox1.Text, Xx1)
            If Xx1 <> -1 Then
            Else
                ComboBox1.Items.Add(ComboBox1.Text)
            End If

            Dim Xx2 As Integer = -1
            Xx2 = ComboBox2.FindStringExact(ComboBox2.Text, Xx2)
            If Xx2 <> -1 Then
            Else
                ComboBox2.Items.Add(ComboBox2.Text)
            End If

            Dim Xx9 As Integer = -1
            Xx9 = ComboBox9.FindStringExact(ComboBox9.Text, Xx9)
            If Xx9 <> -1 Then
            Else
                ComboBox9.Items.Add(ComboBox9.Text)
            End If

        Catch ex As Exception
            MessageBox.Show("TabControl1.MouseClick       Error !!   " & vbCrLf & "Error:" & "ComboBox2_9_ADD" & ex.Message)

        End Try

    End Sub


#Region "TabControl1"

    ''' <summary>
    ''' Owner-draws each tab header: the selected tab gets a PaleGreen background and the others
    ''' white, with black text centred in e.Bounds. This event only fires when the control's
    ''' DrawMode is set to owner draw.
    ''' </summary>
    Private Sub TabControl1_DrawItem(sender As Object, e As DrawItemEventArgs) Handles TabControl1.DrawItem
        Dim tc As TabControl = DirectCast(sender, TabControl)

        Dim font_str As String = tc.TabPages(e.Index).Text

        Dim res_font As Brush
        Dim res_back As Brush
        If (e.State And DrawItemState.Selected) = DrawItemState.Selected Then
            'このTabが選択されている
            res_font = Brushes.Black
            res_back = Brushes.PaleGreen
        Else
            res_font = Brushes.Black
            res_back = Brushes.White
        End If

        Dim sf As New StringFormat()
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Center

        e.Graphics.FillRectangle(res_back, e.Bounds)

        e.Graphics.DrawString(font_str, e.Font, res_font, e.Bounds, sf)

    End Sub

    ''' <summary>
    ''' Same drawing as TabControl1_DrawItem, but it has no Handles clause, so it runs only if
    ''' attached with AddHandler.
    ''' </summary>
    Private Sub TabControl7_DrawItem(sender As Object, e As DrawItemEventArgs)
        Dim tc As TabControl = DirectCast(sender, TabControl)

        Dim font_str As String = tc.TabPages(e.Index).Text

        Dim res_font As Brush
        Dim res_back As Brush
        If (e.State And DrawItemState.Selected) = DrawItemState.Selected Then
            'このTabが選択されている
            res_font = Brushes.Black
            res_back = Brushes.PaleGreen
        Else
            res_font = Brushes.Black
            res_back = Brushes.White
        End If

        Dim sf As New StringFormat()
        sf.Alignment = StringAlignment.Center
        sf.LineAlignment = StringAlignment.Center

        e.Graphics.FillRectangle(res_back, e.Bounds)

        e.Graphics.DrawString(font_str, e.Font, res_font, e.Bounds, sf)

    End Sub
#End Region

    ''' <summary>
    ''' Checked masks the password box with "X"; unchecked clears the mask. If anything throws, the
    ''' Catch falls back to masked.
    ''' </summary>
    Private Sub CheckBox5_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox5.CheckedChanged
        Try
            Dim MMM1 As String = CheckBox5.Checked
            If MMM1 = "" Then CheckBox5.Checked = False

            If CheckBox5.Checked = True Then
                TextBox23.PasswordChar = "X"
            Else
                TextBox23.PasswordChar = ""
            End If

        Catch ex As Exception

            CheckBox5.Checked = True
            TextBox23.PasswordChar = "X"
        End Try
    End Sub

    ''' <summary>
    ''' Checks option 1 in both the QTH and QSL_Rem groups at once. Setting Checked in code does not
    ''' raise those buttons' MouseClick, so their repaint steps are repeated here.
    ''' </summary>
    Private Sub RadioButton3_MouseClick(sender As Object, e As EventArgs) Handles RadioButton3.MouseClick
        QTH_RadioButton1.Checked = True
        QSL_Rem_RadioButton1.Checked = True

        QTH_PictureBox1.Invalidate()
        QTH_PictureBox1.BringToFront()

        QSLRem_PictureBox1.Invalidate()
        QSLRem_PictureBox1.BringToFront()

    End Sub

    ''' <summary>
    ''' Same as RadioButton3, but selects option 2 in both groups.
    ''' </summary>
    Private Sub RadioButton4_MouseClick(sender As Object, e As EventArgs) Handles RadioButton4.MouseClick
        QTH_RadioButton2.Checked = True
        QSL_Rem_RadioButton2.Checked = True

        QTH_PictureBox1.Invalidate()
        QTH_PictureBox1.BringToFront()

        QSLRem_PictureBox1.Invalidate()
        QSLRem_PictureBox1.BringToFront()

    End Sub


#Region "Base  QTH  QSL_Rem"

    ''' <summary>
    ''' Invalidate queues a repaint so the picture box is redrawn after the selection changes, and
    ''' BringToFront keeps it above overlapping controls.
    ''' </summary>
    Private Sub QTH_RadioButton1_MouseClick(sender As Object, e As EventArgs) Handles QTH_RadioButton1.MouseClick

        QTH_PictureBox1.Invalidate()
        QTH_PictureBox1.BringToFront()

    End Sub

    Private Sub QTH_RadioButton2_MouseClick(sender As Object, e As EventArgs) Handles QTH_RadioButton2.MouseClick

        QTH_PictureBox1.Invalidate()
        QTH_PictureBox1.BringToFront()

    End Sub

    Private Sub QSL_Rem_RadioButton1_MouseClick(sender As Object, e As EventArgs) Handles QSL_Rem_RadioButton1.MouseClick

        QSLRem_PictureBox1.Invalidate()
        QSLRem_PictureBox1.BringToFront()

    End Sub

    Private Sub QSL_Rem_RadioButton2_MouseClick(sender As Object, e As EventArgs) Handles QSL_Rem_RadioButton2.MouseClick

        QSLRem_PictureBox1.Invalidate()
        QSLRem_PictureBox1.BringToFront()

    End Sub

#End Region

    ''' <summary>
    ''' Stores the e-mail address under a file named after the call sign in Email_AD, e.g.
    ''' Email_AD\ABC holding the address, as Shift_JIS text that replaces any earlier file. That
    ''' folder is not created here, so if it is missing the write throws and the error is shown.
    ''' </summary>
    Private Sub Button66_MouseClick(sender As Object, e As MouseEventArgs) Handles Button66.MouseClick

        Dim QSLAD As String = Application.StartupPath & "\Email_AD\"
        If TextBox3.Text = "" Then
            MessageBox.Show("Pse CALL !  " & vbCrLf & "コールサインが記入されていません ！！")
            Exit Sub
        End If
        If TextBox16.Text = "" Then
            MessageBox.Show("Pse Email Address !  " & vbCrLf & "メールアドレスが記入されていません ！！")
            Exit Sub
        End If

        Dim mTEXT As String = TextBox3.Text
        ' The call sign becomes a file name, and "/" would be read as a path separator, so such
        ' calls are rejected.
        Dim tY = mTEXT.Contains("/")
        If tY = True Then
            MessageBox.Show("JA9XYZ/3 = NO!    Pse JA9XYZ " & vbCrLf & "Email アドレス登録時 「 / 」 使用はできません。")
            Exit Sub
        End If

        Try

            Dim sw As New StreamWriter(QSLAD & TextBox3.Text, False, Encoding.GetEncoding("shift_jis"))
            sw.Write(TextBox16.Text)
            sw.Close()
        Catch ex As Exception
            MessageBox.Show("Email SAVE    Error !! Button66.MouseClick  " & vbCrLf & "Error:" & ex.Message)
        End Try

    End Sub

    'フォームがコンポーネントの一覧をクリーンアップするために dispose をオーバーライドします。
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes sure the base Dispose runs even if disposing the designer components
        ' throws.
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
