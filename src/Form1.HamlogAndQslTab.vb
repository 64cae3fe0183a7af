' Runs the QSL tab of the main form. It pulls the current contact from the logging program whose
' window class is TThwin, fills the QSL card fields, loads and saves a per-callsign email address,
' and starts the email send. HamData sends a WM_COPYDATA request, then parses the reply that
' WndProc has stored in TextBox19 as CRLF-separated lines. HamlogGet_Button1 runs HamData and then
' EmailAD_QSLpIN, which depends on the callsign HamData left in TextBox3. EmailUP_Button1 drives
' QSLpMail_SET through fixed ProgressBar1 steps and then writes the address file under Email_AD.
' TextBox127, TextBox128 and TextBox19 are shared scratch for each outgoing message's dwData,
' cbData and payload, and Button25 and HamlogwEdit_END also drive the program with simulated
' keystrokes.
Imports System.Net.Mail                 'Mail用
Imports System.Text
Imports System.Threading.Thread
Imports System.Runtime.InteropServices  'Marshal を使う為に必要
Imports System.IO
Imports System.IO.File

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Puts the five card overlays back at their default positions. Each stored QSL_*X/Y pair is
    ''' set to the same point as its PictureBox.Location, so code that reads either one sees the
    ''' same layout.
    ''' </summary>
    Private Sub Button14_MouseClick(sender As Object, e As EventArgs) Handles Button14.MouseClick
        QSL_M1X = 90 : QSL_M1Y = 250
        QSL_PictureBoxM1.Location = New Point(90, 250)
        QSL_JCC1X = 150 : QSL_JCC1Y = 340
        QTH_PictureBox1.Location = New Point(150, 340)
        QSL_GL1X = 370 : QSL_GL1Y = 200
        QSLGL_PictureBox1.Location = New Point(370, 200)
        QSL_Rem1X = 70 : QSL_Rem1Y = 25
        QSLRem_PictureBox1.Location = New Point(70, 25)
        QSL_My1X = 200 : QSL_My1Y = 70
        QSLMy_PictureBox1.Location = New Point(200, 70)

        ' Uses the overridden Refresh below, so PictureBox1, which holds the card areas, is
        ' repainted along with the form.
        Me.Refresh()

    End Sub

    Private Sub Button22_MouseClick(sender As Object, e As MouseEventArgs) Handles Button22.MouseClick
        TextBox16.Text = "" 'E-Mail Address
    End Sub

    Private Sub Button33_MouseClick(sender As Object, e As MouseEventArgs) Handles Button33.MouseClick
        ' Copies the clipboard text into the address box as it stands, with no check that it
        ' contains an "@".
        Dim s10 As String = Clipboard.GetText

        If s10 IsNot Nothing Then
            TextBox16.Text = s10       'E-Mail Address
        End If

    End Sub

    'QRZ_Button1_MouseClick__QRZ_HP
    Private Sub QRZ_Button1_MouseClick(sender As Object, e As MouseEventArgs) Handles QRZ_Button1.MouseClick
        Try
            Dim DE_Call As String = QSLUr_TextBox1.Text
            '「/」がある場合の処理
            If DE_Call.Contains("/") Then
                '「/」より前のコールサインだけを使う
                Dim H_Slash As Integer = DE_Call.IndexOf("/")
                ' Keeps only the part before the first slash, so "JA1ABC/3" looks up "JA1ABC". A
                ' callsign that starts with "/" leaves an empty string.
                Dim Call_1 As String = DE_Call.Substring(0, H_Slash)
                DE_Call = Call_1.Trim
            Else
                DE_Call = DE_Call.Trim
            End If

            ' The callsign is appended to the lookup URL without encoding and opened through the
            ' browser's protocol handler. If that launch fails, the catch below reports it.
            Dim Url As String = "https://www.qrz.com/lookup/" & DE_Call
            System.Diagnostics.Process.Start("microsoft-edge:" & Url)
        Catch ex As Exception
            MessageBox.Show("QRZ_Button1_MouseClick__QRZ_HP" & vbCrLf & "Error:" & ex.Message)
        End Try
    End Sub

    'JARL_Button1_MouseClick__JARL_HP
    Private Sub JARL_Button1_MouseClick(sender As Object, e As MouseEventArgs) Handles JARL_Button1.MouseClick
        Try
            ' Opens a fixed email search page. No callsign is passed, so the user searches there
            ' by hand.
            Dim Url As String = "https://www.jarl.com/Page/Email/EmailSearch.aspx/"
            System.Diagnostics.Process.Start("microsoft-edge:" & Url)
        Catch ex As Exception
            MessageBox.Show("JARL_Button1_MouseClick__JARL_HP" & vbCrLf & "Error:" & ex.Message)
        End Try
    End Sub

    'HamlogGet_Button1_MouseClick Hamlog Data は「f」キーを押しても可能
    Private Sub HamlogGet_Button1_MouseClick(sender As Object, e As MouseEventArgs) Handles HamlogGet_Button1.MouseClick
        Try

            ' An empty program path stops the whole fetch, and neither HamData nor the address
            ' lookup runs.
            If (Hamlog_TextBox1.Text = "") Then      '空白ならば
                MessageBox.Show("Hamlogw.exe のアドレスが未登録です。" & vbCrLf & vbCrLf & "Hamlog Data を使います、Hamlogw.exeの登録をお願いします。")
            Else
                ' A grey fetch button marks that a fetch has been started. Button37 sets it back
                ' to yellow.
                HamlogGet_Button1.BackColor = Color.LightGray

                ' HamData catches its own errors and can return early when the program window is
                ' missing, so the steps below run in every case.
                Call HamData()

                ' A red send button marks that sending can go ahead.
                EmailUP_Button1.BackColor = Color.Red
                EmailUP_Button1.ForeColor = Color.White

                ' An empty TextBox23 is read as "no password registered". The send button goes
                ' back to grey, but the address lookup below still runs.
                If TextBox23.Text = "" Then
                    MessageBox.Show("E-Mail 設定をしてください。" + vbCrLf + "パスワードの登録が確認できません！！")
                    EmailUP_Button1.BackColor = Color.LightGray
                    EmailUP_Button1.ForeColor = Color.Black
                End If

                ' Must come after HamData, because the file name is the callsign HamData writes to
                ' TextBox3. If HamData returned early, the callsign left in TextBox3 from earlier
                ' is used.
                Call EmailAD_QSLpIN()    'EmailAD_QSLpINの呼び出し

            End If
        Catch ex As Exception
            MessageBox.Show("Error:HamlogGet1_Button1.MouseClick" + ex.Message)
        End Try
    End Sub

    'E-Mail Address　読込ルーチン
    Public Sub EmailAD_QSLpIN()       'Public Subにしておく
        ' Loads a saved address from Email_AD\<callsign> into TextBox16. The file is read whole as
        ' Shift_JIS, so a trailing newline in it is carried into the box as well.
        Try
            ' The two half-second pauses block the UI thread for about one second before the file
            ' is checked.
            Sleep(500)
            ' With an empty TextBox3 this path names the folder itself. File.Exists returns False
            ' for a directory, so nothing is loaded.
            Dim Qsl_Pin As String = Application.StartupPath & "\Email_AD\" & TextBox3.Text  'コールサイン名のファイル
            Sleep(500)
            ' A missing file leaves TextBox16 unchanged and shows no message, so whatever address
            ' was there before stays.
            If File.Exists(Qsl_Pin) Then
                Dim TQsl_Pin As String = My.Computer.FileSystem.ReadAllText(Qsl_Pin, System.Text.Encoding.GetEncoding("Shift_JIS"))
                'アットマークが含まれている場合のみ読み込む
                If TQsl_Pin.Contains("@") Then
                    ' The file is used only when it contains an "@" anywhere. Other content is
                    ' ignored without a message.
                    TextBox16.Text = TQsl_Pin  'E-Mail Address
                End If
            Else
                '「MessageBox.Show」で通知すると、メールアドレスが出てこないので削除
            End If
        Catch ex As Exception
            MessageBox.Show("Email Address ? ?         [EmailAD_QSLpIN()]    " + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Sends the program one WM_COPYDATA message and then a fixed run of keystrokes. The scratch
    ''' boxes are overwritten first, so their earlier contents are lost.
    ''' </summary>
    Private Sub Button25_MouseClick(sender As Object, e As MouseEventArgs) Handles Button25.MouseClick
        'QSL Email 完了後にHamlogを編集状態にする
        Try
            TextBox127.Text = "21"
            TextBox128.Text = "120"
            TextBox19.Text = ""                              'データー取得用テキストBOXのクリア
            ' The payload is Alt+L in SendKeys notation followed by the ComboBox1 text, which is
            ' the same string sent as keystrokes further down.
            TextBox19.Text = "%(l)" + ComboBox1.Text         'HamLogの編集状態解除(推測)  最後の Contorol キーが引っ掛かる場合あり
            '参考>Alt + L , Y , Ctlr > D/IN>E-Mailの送信>Enter>Alt Y  = 編集状態の解除
            Dim hw_tt As Integer
            hw_tt = FindWindow32("TThwin", Nothing)
            ' FindWindow32 gives a value below 1 when no window of class TThwin exists. In that
            ' case the method stops before anything is sent.
            If hw_tt < 1 Then MsgBox("'03: HamLog が見つかりません。" & vbCrLf & "　　　起動してください。") : Exit Sub

            Dim Sp_21 As String = " "                      'スペース文字
            Dim D_value As String = vbCrLf                 '改行文字
            Dim Sp_21_0(32) As String                      '配列Sp_21_0の定義
            ' Only the first space-separated token of TextBox127 is parsed. For "21" that gives
            ' dwData = 21, and a non-numeric token makes Convert.ToInt32 throw into the catch.
            Sp_21_0 = TextBox127.Text.Split(Sp_21)         'TextBox127.Text をスペースを基準に配列(Sp_21_0)に分解

            Dim N_21 As Integer = Convert.ToInt32(Sp_21_0(0))
            Dim cds As COPYDATASTRUCT
            cds.dwData = N_21
            ' cbData is taken from TextBox128 (120 here), not worked out from the length of the
            ' payload string.
            cds.cbData = Convert.ToInt32(TextBox128.Text)
            cds.lpData = TextBox19.Text                                                        'TextBox19のデータ受け渡し

            ' WM_COPYDATA passes the sender's window handle in wParam. SendMessage waits until the
            ' target has handled the message.
            Dim yesno As Integer = SendMessage(hw_tt, WM_COPYDATA, CType(Handle, Integer), cds)
            SetForegroundWindow(hw_tt)
            ' The window is brought to the front a second time when the reply is positive, so the
            ' keystrokes below reach it.
            If yesno > 0 Then SetForegroundWindow(hw_tt)
            Sleep(100)

            ' SendKeys types into whichever window has focus. If the user switches windows during
            ' the pauses, the keys go there instead.
            SendKeys.Send("%(l)" + ComboBox1.Text)  'Hamlogの編集状態解除(推測)  最後の Contorol キーが引っ掛かる場合あり
            Sleep(500)
            ' Six Enter presses, then Alt+Y, with pauses between them so the target can process
            ' each group.
            SendKeys.Send(vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf & vbCrLf)
            Sleep(100)
            SendKeys.Send("%(y)")
            Sleep(500)
            ' Focus is taken back before the final Escape, because the dialogs opened by the keys
            ' above may have moved it.
            SetForegroundWindow(hw_tt)
            'QSL Email 完了後にHamlogを編集状態にする　最後
            SendKeys.Send("{ESC}")

        Catch ex As Exception
            MessageBox.Show("Error:Button25.MouseClick" + ex.Message)
        End Try
    End Sub

    ' Mono's Refresh repaints only the form's direct children; the card's areas are PictureBox1's.
    Public Overrides Sub Refresh()
        MyBase.Refresh()
        PictureBox1.Refresh()
    End Sub

    'HamData
    Private Sub HamData()
        ' Clears the card fields first, so a failed parse leaves them blank rather than showing
        ' the previous contact.
        Try
            QSLUr_TextBox1.Text = ""
            QSL_TextBox11.Text = "" 'Date
            QSL_TextBox12.Text = "" 'Time
            QSL_TextBox13.Text = "" 'RSV
            QSL_TextBox14.Text = "" 'BAND
            QSL_TextBox15.Text = "" 'M_H
            Me.Refresh()
            Dim hw_tt As Integer
            ' A missing program window stops the method before anything is parsed, and the fields
            ' cleared above stay empty.
            hw_tt = FindWindow32("TThwin", Nothing)
            If hw_tt < 1 Then
                MsgBox("'HamLog が起動されていませんので起動してください。" & vbCrLf & "このボタンの操作にはHamlogが必要です。")
                Exit Sub
            End If
            'Hamlog 交信記録データの取得 --- (TextBox19)
            If HamlogEditON = "" Then
            End If

            Dim Sp_21 As String = " "                 'スペースを指定
            Dim D_value As String = vbCrLf            '改行を表す
            Dim Sp_21_0(32) As String                 ' 念のため (0)～(32)までの配列
            ' dwData is 118 with cbData 0 for the fetch request, parsed the same way as in
            ' Button25.
            TextBox127.Text = "118"                    'HamLog Data Get 準備動作
            TextBox128.Text = "0"

            Sp_21_0 = TextBox127.Text.Split(Sp_21)    'データー取得　準備
            Dim N_21 As Integer = Convert.ToInt32(Sp_21_0(0))
            Dim cds As COPYDATASTRUCT
            cds.dwData = N_21
            cds.cbData = Convert.ToInt32(TextBox128.Text)
            cds.lpData = "%(l)" + ComboBox1.Text                                                        'HamLog Data Get Check 準備動作　データー取得　準備動作
            Dim yesno As Integer
            ' After SendMessage returns, TextBox19 is read straight away, so the reply must
            ' already have been stored by WndProc. Otherwise the previous payload is parsed.
            yesno = SendMessage(hw_tt, WM_COPYDATA, CType(Handle, Integer), cds)
            'データの取得--------------------------------<
            Dim TextBox7 As String                        'データー取得  行処理開始
            ' The reply is treated as a list of CRLF-terminated lines. Each step takes the text
            ' before the next CRLF and removes it along with the two CRLF characters.
            TextBox7 = TextBox19.Text

            TextBox7 = TextBox7.Remove(0, 0)
            '交信記録データの取得
            Dim find_keta01 As Integer = TextBox7.IndexOf(vbCrLf)
            Dim data_1 As String
            ' If any expected line has no CRLF after it, IndexOf returns -1, Substring throws, and
            ' the catch at the end shows the long help message. So the reply needs at least 16
            ' CRLF-terminated lines.
            data_1 = TextBox7.Substring(0, find_keta01)
            Dim data_1_01 As String = data_1
            TextBox7 = TextBox7.Remove(0, find_keta01 + 2)
            '交信記録データの取得
            Dim find_keta02 As Integer = TextBox7.IndexOf(vbCrLf)        '探したい文字が何文字目にあるかを調べる
            Dim data_2 As String
            data_2 = TextBox7.Substring(0, find_keta02)       '改行の手前までを取得

            '相手局（交信相手）
            QSLUr_TextBox1.Text = data_2                              'QSL送付先（返信先）
            TextBox3.Text = ""                                               'テキストBOXのクリア
            Dim DE_Call As String = QSLUr_TextBox1.Text


            '「/」がある場合の処理
            If DE_Call.Contains("/") Then
                '「/」より前のコールサインだけを使う
                Dim H_Slash As Integer = DE_Call.IndexOf("/")
                ' A portable suffix is removed, so "JA1ABC/3" becomes "JA1ABC" in TextBox3. The
                ' address file and the prefix test both use this form.
                Dim Call_1 As String = DE_Call.Substring(0, H_Slash)
                TextBox3.Text = Call_1.Trim
            Else
                TextBox3.Text = DE_Call.Trim
            End If

            ' A callsign shorter than two characters makes Substring throw into the catch.
            Dim JA As String = TextBox3.Text.Substring(0, 2)        'コールサインの先頭2文字を取得
            'JA,JE,JF,JH,JI,JJ,JK,JL,JM,JN,JO,JP,JQ,JR,JS,7J,7K,7L,7M,7N,8J,8K,8N
            If JA = "JA" Then
                RadioButton3.Checked = True : QTH_RadioButton1.Checked = True : QSL_Rem_RadioButton1.Checked = True
            ElseIf JA = "JE" Then
                RadioButton3.Checked = True : QTH_RadioButton1.Checked = True : QSL_Rem_RadioButton1.Checked = True
            ElseIf JA = "JF" Then
                RadioButton3.Checked = True : QTH_RadioButton1.Checked = True : QSL_Rem_RadioButton1.Checked = True
            ElseIf JA = "JH" Then
                RadioButton3.Checked = True : QTH_RadioButton1.Checked = True : QSL_Rem_RadioButton1.Checked = True
            ElseIf JA = "JI" Then
                RadioButton3.Checked = True : QTH_RadioButton1.Checked = True : QSL_Rem_RadioButton1.Checked = True
            ElseIf JA = "JJ" Then
                RadioButton3.Checked = True : QTH_RadioButton1.Checked = True : QSL_Rem_RadioButton1.Checked = True
            ElseIf JA = "JK" Then
                RadioButton3.Checked = True : QTH_RadioButton1.Checked = True : QSL_Rem_RadioButton1.Checked = True
            ElseIf JA = "JL" Then
                RadioButton3.Checked = True : QTH_RadioButton1.Checked = True : QSL_Rem_RadioButton1.Checked = True
            ElseIf JA = "JM" Then
                RadioButton3.Checked = True : QTH_RadioButton1.Checked = True : QSL_Rem_RadioButton1.Checked = True
            ElseIf JA = "JN" Then
                RadioButton3.Checked = True : QTH_RadioButton1.Checked = True : QSL_Rem_RadioButton1.Checked = True
            ElseIf JA = "JO" Then
                RadioButton3.Checked = True : QTH_RadioButton1.Checked = True : QSL_Rem_RadioButton1.Checked = True
            ElseIf JA = "JP" Then
                RadioButton3.Checked = True : QTH_RadioButton1.Checked = True : QSL_Rem_RadioButton1.Checked = True
            ElseIf JA = "JQ" Then
                RadioButton3.Checked = True : QTH_RadioButton1.Checked = True : QSL_Rem_RadioButton1.Checked = True
            ElseIf JA = "JR" Then
                RadioButton3.Checked = True : QTH_RadioButton1.Checked = True : QSL_Rem_RadioButton1.Checked = True
            ElseIf JA = "JS" Then
                RadioButton3.Checked = True : QTH_RadioButton1.Checked = True : QSL_Rem_RadioButton1.Checked = True
            ElseIf JA = "7J" Then
                RadioButton3.Checked = True : QTH_RadioButton1.Checked = True : QSL_Rem_RadioButton1.Checked = True
            ElseIf JA = "7K" Then
                RadioButton3.Checked = True : QTH_RadioButton1.Checked = True : QSL_Rem_RadioButton1.Checked = True
            ElseIf JA = "7L" Then
                RadioButton3.Checked = True : QTH_RadioButton1.Checked = True : QSL_Rem_RadioButton1.Checked = True
            ElseIf JA = "7M" Then
                RadioButton3.Checked = True : QTH_RadioButton1.Checked = True : QSL_Rem_RadioButton1.Checked = True
            ElseIf JA = "7N" Then
                RadioButton3.Checked = True : QTH_RadioButton1.Checked = True : QSL_Rem_RadioButton1.Checked = True
            ElseIf JA = "8J" Then
                RadioButton3.Checked = True : QTH_RadioButton1.Checked = True : QSL_Rem_RadioButton1.Checked = True
            ElseIf JA = "8K" Then
                RadioButton3.Checked = True : QTH_RadioButton1.Checked = True : QSL_Rem_RadioButton1.Checked = True
            ElseIf JA = "8M" Then
                RadioButton3.Checked = True : QTH_RadioButton1.Checked = True : QSL_Rem_RadioButton1.Checked = True
            ElseIf JA = "8N" Then
                RadioButton3.Checked = True : QTH_RadioButton1.Checked = True : QSL_Rem_RadioButton1.Checked = True
            Else
                ' Any prefix not in the list selects the second option in all three groups. For
                ' example, "W1AW" gives "W1" and lands here.
                RadioButton4.Checked = True : QTH_RadioButton2.Checked = True : QSL_Rem_RadioButton2.Checked = True
            End If
            '処理済みの行を削除して残りの「TextBox7」を使う
            TextBox7 = TextBox7.Remove(0, find_keta02 + 2)              '行処理　終了

            '交信記録データの取得（DATE)
            Dim find_keta03 As Integer = TextBox7.IndexOf(vbCrLf)
            Dim data_3 As String
            data_3 = TextBox7.Substring(0, find_keta03)
            QSL_TextBox11.Text = "20" & data_3
            TextBox7 = TextBox7.Remove(0, find_keta03 + 2)  '行処理終了
            '交信記録データの取得（TIME)
            Dim find_keta04 As Integer = TextBox7.IndexOf(vbCrLf)    'データー取得(リスト作成)  行処理
            Dim data_4 As String
            data_4 = TextBox7.Substring(0, find_keta04)   'JST=日本時間表示 + → J  ;UTC=世界標準時 + → U
            Dim JST As Boolean = data_4.Contains("J")
            Dim UTC As Boolean = data_4.Contains("U")
            If JST Then
                Dim TIME_JST0 As String = data_4.Replace("J", " J")
                QSL_TextBox12.Text = TIME_JST0
            End If
            If UTC Then
                Dim TIME_UTC0 As String = data_4.Replace("U", " U")
                QSL_TextBox12.Text = TIME_UTC0
            End If
            TextBox7 = TextBox7.Remove(0, find_keta04 + 2)         '行処理	 終了
            '交信記録データの取得（RSV)
            Dim find_keta05 As Integer = TextBox7.IndexOf(vbCrLf)        'データー取得(リスト作成) 行開始
            Dim data_5 As String
            data_5 = TextBox7.Substring(0, find_keta05)
            QSL_TextBox13.Text = data_5                  'RSTの取得(RST信号レポート)

            TextBox7 = TextBox7.Remove(0, find_keta05 + 2)                                                '行処理	 終了
            '交信記録データの取得
            Dim find_keta05_0 As Integer = TextBox7.IndexOf(vbCrLf)        'データー取得(リスト作成) 行開始
            Dim data_5_0 As String = TextBox7.Substring(0, find_keta05)
            Dim data_5_00 As String = data_5_0.Replace("DB", "dB")

            TextBox7 = TextBox7.Remove(0, find_keta05_0 + 2)                                                '行処理	 終了
            '交信記録データの取得FRQ / 周波数（FRQ)
            Dim find_keta06 As Integer = TextBox7.IndexOf(vbCrLf)        'データー取得(リスト作成) 行開始
            Dim data_6 As String = TextBox7.Substring(0, find_keta06)
            QSL_TextBox14.Text = data_6 & " MHz"                  '周波数の取得
            TextBox7 = TextBox7.Remove(0, find_keta06 + 2)                                                '行処理	 終了

            '交信記録データの取得（Mode)
            Dim find_keta07 As Integer = TextBox7.IndexOf(vbCrLf)        'データー取得(リスト作成) 行開始
            Dim data_7 As String = TextBox7.Substring(0, find_keta07)
            QSL_TextBox15.Text = data_7                           'M_H
            TextBox7 = TextBox7.Remove(0, find_keta07 + 2)                                                '行処理	 終了

            '交信記録データの取得
            Dim find_keta08_Y As Integer = TextBox7.IndexOf(vbCrLf)
            Dim data_8_Y As String = TextBox7.Substring(0, find_keta08_Y)
            TextBox7 = TextBox7.Remove(0, find_keta08_Y + 2)                                                '行処理	 終了

            '交信記録データの取得
            Dim find_keta09 As Integer = TextBox7.IndexOf(vbCrLf)        'データー取得(リスト作成) 行開始
            Dim data_9_keep As String
            data_9_keep = TextBox7.Substring(0, find_keta09)
            TextBox7 = TextBox7.Remove(0, find_keta09 + 2)                                                '行処理	 終了

            '交信記録データの取得
            Dim find_keta10 As Integer = TextBox7.IndexOf(vbCrLf)        'データー取得(リスト作成) 行開始
            Dim data_10 As String
            data_10 = TextBox7.Substring(0, find_keta10)
            TextBox7 = TextBox7.Remove(0, find_keta10 + 2)                                               '行処理	 終了
            '交信記録データの取得
            Dim find_keta11 As Integer = TextBox7.IndexOf(vbCrLf)        'データー取得(リスト作成) 行開始
            Dim data_11 As String
            data_11 = TextBox7.Substring(0, find_keta11)
            TextBox7 = TextBox7.Remove(0, find_keta11 + 2)                                               '行処理	 終了

            '交信記録データの取得
            Dim find_keta12 As Integer = TextBox7.IndexOf(vbCrLf)        'データー取得(リスト作成) 行開始
            Dim data_12 As String
            data_12 = TextBox7.Substring(0, find_keta12)
            TextBox7 = TextBox7.Remove(0, find_keta12 + 2)                                                '行処理	 終了

            '交信記録データの取得
            Dim find_keta13 As Integer = TextBox7.IndexOf(vbCrLf)        'データー取得(リスト作成) 行開始
            Dim data_13 As String
            data_13 = TextBox7.Substring(0, find_keta13)
            TextBox7 = TextBox7.Remove(0, find_keta13 + 2)                                                '行処理	 終了

            '交信記録データの取得
            Dim find_keta14 As Integer = TextBox7.IndexOf(vbCrLf)        'データー取得(リスト作成) 行開始
            Dim data_14 As String
            data_14 = TextBox7.Substring(0, find_keta14)
            TextBox7 = TextBox7.Remove(0, find_keta14 + 2)                                                '行処理	 終了

            '交信記録データの取得
            Dim find_keta15 As Integer = TextBox7.IndexOf(vbCrLf)        'データー取得(リスト作成) 行開始
            Dim data_15 As String
            data_15 = TextBox7.Substring(0, find_keta15)
            TextBox113.Text = data_15
            TextBox7 = TextBox7.Remove(0, find_keta15 + 2)                                                '行処理	 終了
            '以上でHamlogのデータの取得は終了-----------------------------------------------------
            If QSL_TextBox15.Text = "FT8" Then QSL_TextBox13.Text = QSL_TextBox13.Text + "dB"
            If QSL_TextBox15.Text = "FT4" Then QSL_TextBox13.Text = QSL_TextBox13.Text + "dB"
            If QSL_TextBox15.Text = "JT65" Then QSL_TextBox13.Text = QSL_TextBox13.Text + "dB"

            ' Repaints the form and the card picture so the new field values show on the card.
            Me.Refresh()
        Catch ex As Exception
            ' Every parse failure, including a line that is short or missing, ends up here with
            ' this single message.
            MessageBox.Show("Hamlog Data の取り込み時エラーが発生しました。このエラーは・・・" & vbCrLf & _
                            "Win7 / Win8 では Hamlog の起動を「管理者の権限」で起動する必要がある場合があります。" & vbCrLf & vbCrLf & _
                            "また、Hamlog のバージョン違い等でうまく交信情報が取り込めない可能性があります。" & vbCrLf & _
                            "また、「D/IN」以外に「C/P」にチェックを入れて" & vbCrLf & _
                            "Hamlogのメイン画面のQSLp発行局の上で右クリックして「このデータをコピー」を選択して取り込んで見てください。" & vbCrLf & _
                            "Error:" & ex.Message)
        End Try

    End Sub

    'HamlogwEdit_END　Hamlogを編集状態にする(D/IN画面の起動)  初期動作はOK
    Private Sub HamlogwEdit_END()
        ' Sends dwData 20 with the current TextBox19 text as the payload, presses Escape, and
        ' marks the edit state as ON. It stops without a message when the window is missing.
        Sleep(500)
        Try
            '▼QSL Email完了後にHamlogを編集状態にする
            Dim hw_tt As Integer
            hw_tt = FindWindow32("TThwin", Nothing)
            If hw_tt < 1 Then Exit Sub

            Dim Sp_21 As String = " "                      'スペース文字
            Dim D_value As String = vbCrLf                 '改行文字
            Dim Sp_21_0(32) As String                      '配列Sp_21_0の定義
            TextBox127.Text = "20"                           'D/in で再起動
            TextBox128.Text = "0"
            Sp_21_0 = TextBox127.Text.Split(Sp_21)         'TextBox127.Text をスペースを基準に配列(Sp_21_0)に分解

            Dim N_21 As Integer = Convert.ToInt32(Sp_21_0(0))
            Dim cds As COPYDATASTRUCT
            cds.dwData = N_21
            cds.cbData = Convert.ToInt32(TextBox128.Text)
            ' TextBox19 still holds whatever WndProc last received, so the payload depends on the
            ' message exchange before this call.
            cds.lpData = TextBox19.Text                                                        'TextBox19のデータ受け渡し

            Dim yesno As Integer = SendMessage(hw_tt, WM_COPYDATA, CType(Handle, Integer), cds)
            SetForegroundWindow(hw_tt)
            SendKeys.Send("{ESC}")
            ' Set only when no exception happened before it. HamData reads HamlogEditON.
            HamlogEditON = "ON"                               'GET動作の時は無条件
        Catch ex As Exception
            MessageBox.Show("Error:HamlogwEdit_END()" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Counts bytes under code page 932, so each full-width character counts as 2 and each ASCII
    ''' character as 1.
    ''' </summary>
    Private Shared Function LenB(ByVal str As String) As Integer
        ' バイト数を返す 
        Return Encoding.GetEncoding(932).GetByteCount(str)
    End Function

    ''' <summary>
    ''' Takes every incoming WM_COPYDATA and does not pass it to the base class. Its string payload
    ''' is stored in TextBox19, which is how the program's replies reach HamData.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As Message)

        If m.Msg = WM_COPYDATA Then
            Dim cds As COPYDATASTRUCT = CType( _
                Marshal.PtrToStructure(m.LParam, _
            GetType(COPYDATASTRUCT)), COPYDATASTRUCT)
            ' Each new message replaces the text in TextBox19. It is not appended, so only the
            ' latest reply is kept.
            TextBox19.Text = cds.lpData
        Else
            ' All other messages go through normal form handling.
            MyBase.WndProc(m)
        End If

    End Sub

    ''' <summary>
    ''' Shows a checked box in red and an unchecked one in blue. If anything throws, the box is
    ''' reset to unchecked and blue.
    ''' </summary>
    Private Sub CheckBox48_MouseClick(sender As Object, e As MouseEventArgs) Handles CheckBox48.MouseClick
        'チェック時は赤色　解除時は青色
        Try
            If CheckBox48.Checked = True Then
                CheckBox48.ForeColor = Color.Red
            Else
                CheckBox48.ForeColor = Color.Blue
            End If
        Catch ex As Exception
            CheckBox48.Checked = False
            CheckBox48.ForeColor = Color.Blue
        End Try
    End Sub

    '▲▼▲▼▲▼▲▼▲▼START EQSL関連　2012/10/17
    Private Sub CheckBox60_MouseClick(sender As Object, e As MouseEventArgs) Handles CheckBox60.MouseClick
        ' CheckBox60 to CheckBox62 act as one group. The box that was clicked turns red, and the
        ' other two are unchecked and set to black, so at most one of them stays checked.
        Try
            CheckBox60.ForeColor = Color.Red

            CheckBox61.Checked = False : CheckBox61.ForeColor = Color.Black
            CheckBox62.Checked = False : CheckBox62.ForeColor = Color.Black
        Catch ex As Exception
            MessageBox.Show("Error !! CheckBox60.MouseClick" + vbCrLf + "Error:" + ex.Message)
        End Try
    End Sub


    Private Sub CheckBox61_MouseClick(sender As Object, e As MouseEventArgs) Handles CheckBox61.MouseClick
        Try
            CheckBox61.ForeColor = Color.Red
            CheckBox60.Checked = False : CheckBox60.ForeColor = Color.Black
            CheckBox62.Checked = False : CheckBox62.ForeColor = Color.Black
        Catch ex As Exception
            MessageBox.Show("Error !! CheckBox61.MouseClick" + vbCrLf + "Error:" + ex.Message)
        End Try
    End Sub

    Private Sub CheckBox62_MouseClick(sender As Object, e As MouseEventArgs) Handles CheckBox62.MouseClick
        Try
            CheckBox62.ForeColor = Color.Red
            CheckBox61.Checked = False : CheckBox61.ForeColor = Color.Black
            CheckBox60.Checked = False : CheckBox60.ForeColor = Color.Black
        Catch ex As Exception
            MessageBox.Show("Error !! CheckBox62.MouseClick" + vbCrLf + "Error:" + ex.Message)
        End Try
    End Sub
    '***▲▼▲▼▲▼▲▼▲▼END EQSL関連

    Private Sub Button37_MouseClick(sender As Object, e As MouseEventArgs) Handles Button37.MouseClick
        ' Resets the fetch/send UI: the send button goes grey, the fetch button yellow, and the
        ' progress bar back to 0 out of 10. The controls are refreshed right away so this shows
        ' before the next event.
        Try
            EmailUP_Button1.BackColor = Color.LightGray
            HamlogGet_Button1.BackColor = Color.Yellow
            '「QSLp Mail」のステップと数値を決める ProgressBar1
            ProgressBar1.Maximum = 10                                                '最大値
            ProgressBar1.Minimum = 0                                                                '最小値
            ProgressBar1.Step = 1                                                                       'STEP
            ProgressBar1.Value = 0                                                                       'Value　現在値
            EmailUP_Button1.Refresh()
            HamlogGet_Button1.Refresh()
            ProgressBar1.Refresh()
        Catch ex As Exception
            MessageBox.Show("Error:Button37.MouseClick" + ex.Message)
        End Try
    End Sub

    'Email UP (Email_AD一括処理
    Private Sub EmailUP_Button1_MouseClick(sender As Object, e As MouseEventArgs) Handles EmailUP_Button1.MouseClick
        ' Sends the card, then saves the address. The progress bar moves from 1 to 5 inside
        ' QSLpMail_SET, then jumps to 10, and then goes back to 0 after a one-second pause.
        EmailUP_Button1.BackColor = Color.White
        EmailUP_Button1.ForeColor = Color.Black

        '「QSLp Mail」のステップと数値を決める ProgressBar1
        ProgressBar1.Maximum = 10                                                '最大値
        ProgressBar1.Minimum = 0                                                               '最小値
        ProgressBar1.Step = 1                                                                  'STEP
        ProgressBar1.Value = 0                                                               'Value　現在値
        ' Values 1 to 5 are set on the bar before the maximum, 10, is reached. The maximum must
        ' therefore be at least 5, or setting Value throws ArgumentOutOfRangeException.
        ProgressBar1.Value = 1
        ProgressBar1.Refresh()
        Sleep(300)
        ' QSLpMail_SET catches its own errors, so the address save below runs whether or not the
        ' mail went out.
        Call QSLpMail_SET()
        Sleep(300)
        Try
            EmailUP_Button1.BackColor = Color.LightGray
            EmailUP_Button1.Refresh()
            ' Value 10 equals the Maximum set above, so this is the highest value the bar accepts.
            ProgressBar1.Value = 10
            ProgressBar1.Refresh()
            Sleep(1000)
            ProgressBar1.Value = 0
            Me.Refresh()
            Sleep(300)
            Dim EmailAD_Folder As String = Application.StartupPath & "\Email_AD\"             '保存先フォルダ

            ' Only a non-empty callsign, a non-empty address and a callsign without "/" lead to a
            ' write. Each failing check shows its own message.
            If TextBox3.Text = "" Then
                MessageBox.Show("Pse CALL !  " + vbCrLf + "コールサインが記入されていません ！！")
            Else
                If TextBox16.Text = "" Then
                    MessageBox.Show("Pse Email Address !  " + vbCrLf + "メールアドレスが記入されていません ！！")
                Else
                    '「/」は使えないのでエラーとする
                    '「/」がある場合の処理
                    If TextBox3.Text.Contains("/") Then
                        ' A slash in the file name would be read as a path separator, so a
                        ' portable callsign cannot be used as the file name.
                        MessageBox.Show("JA9XYZ/3 = NO!    Pse JA9XYZ " + vbCrLf + "Email アドレス登録時 「 / 」 使用はできません。")
                    Else
                        '「/」がない場合の処理　ファイルに書き出し
                        Dim F1 As New StreamWriter(EmailAD_Folder & TextBox3.Text, False,
                                                 System.Text.Encoding.GetEncoding("shift_jis"))
                        ' Overwrites Email_AD\<callsign> with the address as Shift_JIS. This is
                        ' the file EmailAD_QSLpIN reads back on the next fetch.
                        F1.Write(TextBox16.Text)      '上書き 
                        F1.Close()
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBox.Show("Email_2/2        TX      Error !!  EmailUP_Button1.MouseClick  " + vbCrLf + "Error:" + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Runs the two checks and, if MailTX_NO still equals "Yes" after them, sends the card.
    ''' Progress values 2 to 5 mark how far it got.
    ''' </summary>
    Private Sub QSLpMail_SET()
        ProgressBar1.Value = 2 : ProgressBar1.Refresh()
        ' Reset to "Yes" before each attempt, so an earlier refusal does not block this send.
        MailTX_NO = "Yes"

        Call SMTP_CH()

        ProgressBar1.Value = 3 : ProgressBar1.Refresh()
        Call Mail_CH1()
        ProgressBar1.Value = 4 : ProgressBar1.Refresh()

        Try
            ' Sending goes ahead only when MailTX_NO still equals "Yes" after SMTP_CH and Mail_CH1
            ' have run.
            If MailTX_NO = "Yes" Then
                ' The card image is saved in PictureBox7 before sending and put back afterwards,
                ' so any change QSLpEmailStart makes to PictureBox1.Image is undone when it
                ' returns normally.
                PictureBox7.Image = PictureBox1.Image
                ProgressBar1.Value = 5 : ProgressBar1.Refresh()
                Call Sleep(100)
                Call QSLpEmailStart()
                ' If QSLpEmailStart throws, this restore is skipped and the catch below reports
                ' the error.
                PictureBox1.Image = PictureBox7.Image
            End If
        Catch ex As Exception
            MessageBox.Show("2-QSLp Mail TX       Error !!  QSLpEmai_SET() " + vbCrLf + "Error:" + ex.Message)
        End Try
    End Sub

End Class
