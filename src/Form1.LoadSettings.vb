' Restores the form's position and the QSL, e-mail and font settings from the key=value file
' Q513_1010p.cfg beside the executable, copying each recognised value into a control or form
' member. Bracketed section lines and unknown keys are skipped. When the stored Ver differs from
' the form caption, the file is moved to a backup name and SAVE_ini_File is called. When the file
' is missing, SAVE_ini_File is called, and if that produced the file, this method runs again to
' read it.
Option Explicit On
Imports System
Imports System.Security.Permissions
Imports System.IO
Imports TKMP

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    'Q513_1010.cfg  load
    Private Sub LOAD_ini_File()
        ' Holds the backup file name that the old settings file is moved to when the version check
        ' below fires.
        Dim LastVer_1 As String
        ' Starts as Nothing so the Finally block can tell whether the file was ever opened.
        Dim SR As System.IO.StreamReader = Nothing

        Dim line As String
        ' Each Split replaces this array with a new one, so its declared size sets no limit on how
        ' many "=" a line may hold.
        Dim Lines(256) As String
        ' Separates key from value, and is also put back between the pieces when a value itself
        ' contains "=".
        Dim Pointer As String = "="
        ' Becomes True only after the Catch block has called SAVE_ini_File and the file then
        ' exists; it makes the Finally block load that file.
        Dim Created As Boolean = False
        Try
            LastVer_1 = "Q513_1010p_VerXXxxxxxx.cfg"
            ' The file is looked up next to the executable, not in the current working directory.
            Dim fileName As String = Application.StartupPath + "\Q513_1010p.cfg"
            SR = New System.IO.StreamReader(fileName)
            ' Peek returns -1 once no characters remain, so a last line without a trailing newline
            ' is still read.
            Do Until SR.Peek = - 1
                line = SR.ReadLine()
                '[]ならば読み飛ばす
                If Mid(line, 1, 1) = "[" Then
                    ' A line whose first character is "[" is a section header and carries no
                    ' setting.
                    Continue Do
                End If
                ' Split cuts at every "=", and the loop below glues pieces 2 onward back onto the
                ' value, so only the first "=" separates key from value. For example, "Pass=xyz=="
                ' splits into "Pass", "xyz", "", "" and is rebuilt as the value "xyz==".
                Lines = line.Split(Pointer)
                Dim LL As Integer = 2
                Do While LL < Lines.Length
                    Lines(1) = Lines(1) + Pointer + Lines(LL)
                    LL = LL + 1
                Loop
                ' Keys are compared with the whole text before the first "=". A line without "="
                ' leaves Lines with one element, so a matching key then fails on Lines(1); the
                ' exception ends the read in the Catch block, keeping the values set so far and
                ' skipping the version check.
                Select Case Lines(0)
                    Case "Left"
                        ' Numeric and Boolean targets take the string through Visual Basic's
                        ' implicit conversion. Text that does not convert raises an exception that
                        ' ends the read in the same way.
                        Me.Left = Lines(1)
                    Case "Top"
                        Me.Top = Lines(1)
                    Case "Ver"
                        ' LastVer is not a local. It keeps the Ver read here for the comparison
                        ' with the form caption after the loop.
                        LastVer = Lines(1)
                    'QSL_MY
                    Case "MyCALL"
                        QSLMy_TextBox1.Text = Lines(1)
                    Case "Hamlog_hdb"
                        Hamlog_TextBox1.Text = Lines(1)
                    'EMail
                    Case "EmailAD"
                        TextBox22.Text = Lines(1)
                    Case "EmailSMTP"
                        TextBox21.Text = Lines(1)
                    Case "EmailPOP3"
                        TextBox169.Text = Lines(1)
                    Case "SMTP_No"
                        ComboBox2.Text = Lines(1)
                    Case "POP_No"
                        ComboBox9.Text = Lines(1)
                    Case "SSL_ON_OFF"
                        ComboBox3.Text = Lines(1)
                    Case "EmailUser"
                        TextBox28.Text = Lines(1)
                    Case "Pass"
                        Try
                            ' The stored value is Base64 of bytes protected with Windows DPAPI
                            ' under the current user's scope. Unprotect reverses that, and the
                            ' resulting bytes are read as UTF-8.
                            TextBox23.Text = System.Text.Encoding.UTF8.GetString(System.Security.Cryptography.ProtectedData.Unprotect(Convert.FromBase64String(Lines(1)), Nothing, System.Security.Cryptography.DataProtectionScope.CurrentUser))
                        Catch ex As Exception
                            ' A password written before it was encrypted is read as it stands.
                            TextBox23.Text = Lines(1)
                        End Try
                    Case "PassXX"
                        ' Checked receives "True" or "False" from the file through implicit
                        ' conversion to Boolean.
                        CheckBox5.Checked = Lines(1)
                    Case "POP3CH"
                        CheckBox31.Checked = Lines(1)

                    'QSL_Pic_1
                    Case "Pic1_Pic1"
                        TextBox1.Text = Lines(1)
                    Case "Pic1_Pic2"
                        TextBox2.Text = Lines(1)

                    'QSL_GL
                    Case "QSL_GL"
                        QSLGL_TextBox1.Text = Lines(1)

                    'QSL_QTH
                    Case "QSL_QTH_JA"
                        QTH_TextBox1.Text = Lines(1)
                    Case "QSL_QTH_DX"
                        QTH_TextBox2.Text = Lines(1)

                    'QSL_RIG
                    Case "QSL_Rig1"
                        QSLRIG_TextBox1.Text = Lines(1)

                    Case "QSL_Rig2"
                        QSLRIG_TextBox2.Text = Lines(1)

                    Case "QSL_Rig3"
                        QSLRIG_TextBox3.Text = Lines(1)

                    'QSL_Rem
                    Case "QSL_Rem1"
                        QSLRem_TextBox2.Text = Lines(1)

                    Case "QSL_Rem2"
                        QSLRem_TextBox3.Text = Lines(1)

                    'QSL_Rig_RB
                    Case "QSL_Rig_RB1"
                        QSLRig_RadioButton1.Checked = Lines(1)

                    Case "QSL_Rig_RB2"
                        QSLRig_RadioButton2.Checked = Lines(1)

                    Case "QSL_Rig_RB3"
                        QSLRig_RadioButton3.Checked = Lines(1)

                    'QSL_M1
                    Case "QSL_M1X"
                        ' These X and Y values go into members declared outside this method,
                        ' converted to the members' declared types.
                        QSL_M1X = Lines(1)
                    Case "QSL_M1Y"
                        QSL_M1Y = Lines(1)

                    'QSL_My1
                    Case "QSL_My1X"
                        QSL_My1X = Lines(1)
                    Case "QSL_My1Y"
                        QSL_My1Y = Lines(1)

                    'QSL_JCC1
                    Case "QSL_JCC1X"
                        QSL_JCC1X = Lines(1)
                    Case "QSL_JCC1Y"
                        QSL_JCC1Y = Lines(1)

                    'QSL_GL1
                    Case "QSL_GL1X"
                        QSL_GL1X = Lines(1)
                    Case "QSL_GL1Y"
                        QSL_GL1Y = Lines(1)

                    'QSL_Rem1
                    Case "QSL_Rem1X"
                        QSL_Rem1X = Lines(1)
                    Case "QSL_Rem1Y"
                        QSL_Rem1Y = Lines(1)

                    'P1_W
                    Case "P1_W_Color"
                        P1_W_TextBox1.Text = Lines(1)
                    Case "P1_Waku_W"
                        P1_W_NumericUpDown1.Text = Lines(1)

                    'QSL_Font_M
                    Case "My_Font_1"
                        QSL_M_TextBox1.Text = Lines(1)
                    Case "My_Font_2"
                        QSL_M_TextBox2.Text = Lines(1)
                    Case "My_Font_3"
                        QSL_M_TextBox3.Text = Lines(1)
                    Case "My_Font_4"
                        QSL_M_TextBox4.Text = Lines(1)
                    Case "My_Font_5"
                        QSL_M_TextBox5.Text = Lines(1)
                    Case "My_Font_6"
                        QSL_M_TextBox6.Text = Lines(1)
                    Case "My_Font_7"
                        QSL_M_TextBox7.Text = Lines(1)
                    Case "My_Font_9"
                        QSL_M_TextBox9.Text = Lines(1)
                    Case "My_Font_10"
                        QSL_M_TextBox10.Text = Lines(1)
                    Case "My_Font_W"
                        QSLMy_NumericUpDown1.Text = Lines(1)

                    'QSL_Font_
                    Case "QSL_Font_1"
                        QSL_F_TextBox1.Text = Lines(1)
                    Case "QSL_Font_2"
                        QSL_F_TextBox2.Text = Lines(1)
                    Case "QSL_Font_3"
                        QSL_F_TextBox3.Text = Lines(1)
                    Case "QSL_Font_4"
                        QSL_F_TextBox4.Text = Lines(1)
                    Case "QSL_Font_5"
                        QSL_F_TextBox5.Text = Lines(1)
                    Case "QSL_Font_6"
                        QSL_F_TextBox6.Text = Lines(1)
                    Case "QSL_Font_7"
                        QSL_F_TextBox7.Text = Lines(1)
                    Case "QSL_Font_9"
                        QSL_F_TextBox9.Text = Lines(1)
                    Case "QSL_Font_10"
                        QSL_F_TextBox10.Text = Lines(1)
                    Case "QSL_Font_W"
                        QSL_F_NumericUpDown1.Text = Lines(1)

                    'Rem_Font_
                    Case "Rem_Font_1"
                        QSL_R_TextBox1.Text = Lines(1)
                    Case "Rem_Font_2"
                        QSL_R_TextBox2.Text = Lines(1)
                    Case "Rem_Font_3"
                        QSL_R_TextBox3.Text = Lines(1)
                    Case "Rem_Font_4"
                        QSL_R_TextBox4.Text = Lines(1)
                    Case "Rem_Font_5"
                        QSL_R_TextBox5.Text = Lines(1)
                    Case "Rem_Font_6"
                        QSL_R_TextBox6.Text = Lines(1)
                    Case "Rem_Font_7"
                        QSL_R_TextBox7.Text = Lines(1)
                    Case "Rem_Font_9"
                        QSL_R_TextBox9.Text = Lines(1)
                    Case "Rem_Font_10"
                        QSL_R_TextBox10.Text = Lines(1)
                    Case "Rem_Font_W"
                        QSL_R_NumericUpDown1.Text = Lines(1)

                    'JCC_Font_
                    Case "JCC_Font_1"
                        QSL_J_TextBox1.Text = Lines(1)
                    Case "JCC_Font_2"
                        QSL_J_TextBox2.Text = Lines(1)
                    Case "JCC_Font_3"
                        QSL_J_TextBox3.Text = Lines(1)
                    Case "JCC_Font_4"
                        QSL_J_TextBox4.Text = Lines(1)
                    Case "JCC_Font_5"
                        QSL_J_TextBox5.Text = Lines(1)
                    Case "JCC_Font_6"
                        QSL_J_TextBox6.Text = Lines(1)
                    Case "JCC_Font_7"
                        QSL_J_TextBox7.Text = Lines(1)
                    Case "JCC_Font_9"
                        QSL_J_TextBox9.Text = Lines(1)
                    Case "JCC_Font_10"
                        QSL_J_TextBox10.Text = Lines(1)
                    Case "JCC_Font_W"
                        QSL_J_NumericUpDown1.Text = Lines(1)

                End Select
            Loop
            ' The reader must be released before the version check because File.Move below cannot
            ' rename a file that is still held open.
            SR.Dispose()
            SR.Close()
            ' A Ver value that differs from the current form caption marks the file as written by
            ' another version.
            If Me.Text <> LastVer Then
                Dim result As DialogResult
                Select Case Me.Text
                    Case Me.Text
                        LastVer_1 = "Q513_1010p_VerXXxxxxxx.cfg"
                    Case Else
                        LastVer_1 = "Q513_1010p_VerXXxxxxxx.cfg"
                End Select
                ' The message box only informs the user; its result is not acted on.
                result = MessageBox.Show(" Q513_1010.cfg ファイル を 新しいファイルにに変換して" + Chr(13) + Chr(10) + "古いファイルは " + LastVer_1 + " に変更します。", "Q513_1010p_cfg_File",
                    MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)

                ' LastVer takes the caption before SAVE_ini_File runs, so that call sees the
                ' current version rather than the one read from the file.
                LastVer = Me.Text

                ' File.Delete does nothing when the backup is absent. It clears an older backup so
                ' that File.Move, which fails when the target exists, can proceed.
                File.Delete(Application.StartupPath + "\" + LastVer_1)
                File.Move(Application.StartupPath + "\Q513_1010p.cfg", Application.StartupPath + "\" + LastVer_1)


                ' The settings just loaded are still in the controls when SAVE_ini_File is called.
                SAVE_ini_File()
            End If
        Catch ex As Exception
            ' Err.Number 53 is Visual Basic's file-not-found code, so only a missing file leads to
            ' creating one. Any other error is dropped and loading simply stops.
            If Err.Number = 53 Then

                Dim result As DialogResult
                result = MessageBox.Show("Q513_1010p.cfg の設定ファイルが確認できません。 " + Chr(13) + Chr(10) + "Q513_1010p.cfg ファイルを新規で作成します。　", "Q513_1010p_cfg_File_2",
                         MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                SAVE_ini_File()
                ' Created depends on the file really existing afterwards, so a failed save does
                ' not trigger another load attempt.
                Created = File.Exists(Application.StartupPath + "\Q513_1010p.cfg")

            End If
        Finally
            ' SR stays Nothing only when the file could not be opened. The settings are read again
            ' only from a file the Catch block had SAVE_ini_File write; a file that exists but
            ' cannot be opened is not retried. A reader left open by a failed line is closed.
            If SR Is Nothing And Created Then
                ' The nested call opens the file just written. Since SR is then set, that call
                ' does not reach this branch again unless the file cannot be opened.
                LOAD_ini_File()
            ElseIf SR IsNot Nothing Then
                SR.Dispose()
            End If
        End Try
    End Sub

End Class
