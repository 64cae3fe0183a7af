' Lets the user drag picture boxes around the form and paints outlined text into three of them. A
' left press records where inside a box the cursor grabbed it. Each move with the left button held
' then places the box so that grab point stays under the cursor, and the fields QSL_M1X/QSL_M1Y
' and QSL_My1X/QSL_My1Y keep the latest positions. The two boxes painted from the QSL_F_ settings
' do not keep their own place: each Paint puts them 25 and 50 pixels above QSL_PictureBoxM1, so
' moving that box and refreshing drags them along, and dragging QSLCof_PictureBox1 moves
' QSL_PictureBoxM1 in turn. A right press refills the shared ContextMenuStrip1 with the items for
' the pressed box; those items open color dialogs or step the outline thickness, store the choice
' on settings controls and repaint.
Option Explicit On
Imports System.Drawing.Printing
Imports System.Drawing


Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Dragging QSL_PictureBoxM1 with the left button: the new location is the cursor in form
    ''' client coordinates minus the grab offset stored on the left press, so a grab at (10,5) with
    ''' the cursor at (200,150) puts the box at (190,145).
    ''' </summary>
    Private Sub QSL_PictureBoxM1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles QSL_PictureBoxM1.MouseMove
        Try
            If e.Button = MouseButtons.Left Then
                Dim pbTest As PictureBox = sender
                ' ドラッグ中の処理の追加
                pbTest.Location = Me.PointToClient(Cursor.Position) - QSL_PictureBoxM1_NewSize
                ' The position is copied into QSL_M1X/QSL_M1Y because the Paint handlers of
                ' QSLCof_PictureBox1 and QSLUr_PictureBox1 place those boxes relative to it.
                QSL_M1X = QSL_PictureBoxM1.Location.X
                QSL_M1Y = QSL_PictureBoxM1.Location.Y
                QSL_PictureBoxM1.Location = New Point(QSL_M1X, QSL_M1Y)
                ' Refreshing the whole form, not just this box, repaints the two boxes tied to it,
                ' which then move to follow.
                Me.Refresh()
            End If
        Catch ex As Exception
            MessageBox.Show("QSL_PictureBoxM1_Mouse_Move" & vbCrLf & "Error" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' A left press stores the cursor position inside the box as the grab offset that MouseMove
    ''' subtracts; a right press loads this box's menu items.
    ''' </summary>
    Private Sub QSL_PictureBoxM1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles QSL_PictureBoxM1.MouseDown
        Try
            If e.Button = MouseButtons.Left Then
                QSL_PictureBoxM1_NewSize = New Drawing.Size(e.X, e.Y)
            End If
            If e.Button = MouseButtons.Right Then
                ' ContextMenuStrip1 is shared by all four boxes in this file, so it is cleared and
                ' refilled on each right press with the items for the pressed box, and it is
                ' assigned before the button is released so it opens with them.
                ContextMenuStrip1.Items.Clear()
                ContextMenuStrip1.Items.AddRange(New ToolStripItem() {Kisen_Font_Color, RulingLine1MenuItem, RulingLine2MenuItem, RulingLine3MenuItem})
                QSL_PictureBoxM1.ContextMenuStrip = ContextMenuStrip1
            End If
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' On release the final location is recorded into QSL_M1X/QSL_M1Y and the form is refreshed so
    ''' the boxes tied to it settle in their last place.
    ''' </summary>
    Private Sub QSL_PictureBoxM1_MouseUP(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles QSL_PictureBoxM1.MouseUp
        Try
            QSL_M1X = QSL_PictureBoxM1.Location.X
            QSL_M1Y = QSL_PictureBoxM1.Location.Y
            QSL_PictureBoxM1.Location = New Point(QSL_M1X, QSL_M1Y)
            Me.Refresh()
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Opens a color dialog seeded with the current choice; on OK the color is kept as the
    ''' BackColor of Kisen_TextBox1 and its text becomes the decimal R,G,B values, for example
    ''' 255,128,0. Each color handler below follows this pattern with its own settings box.
    ''' </summary>
    Private Sub Kisen_Color_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Using cd As New ColorDialog
                With cd
                    .AllowFullOpen = True         'ボタンを有効にする
                    .FullOpen = True              '開いたときに全体が表示 
                    .Color = Kisen_TextBox1.BackColor   'デフォルトの色を設定
                End With
                If cd.ShowDialog() = DialogResult.OK Then
                    'ユーザーが選択した色に変更
                    Kisen_TextBox1.BackColor = cd.Color
                    With cd.Color
                        Dim display_color As String = CStr(.R) & "," & CStr(.G) & "," & CStr(.B) 'RGB表示する場合
                        Kisen_TextBox1.Text = display_color
                    End With
                End If
                ' The refresh runs whether or not the dialog was accepted.
                Me.Refresh()
            End Using
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Sets Kisen_NumericUpDown1 to 1 and repaints PictureBox1; if 1 is outside the control's
    ''' Minimum to Maximum range, the assignment throws and the empty Catch leaves everything
    ''' unchanged.
    ''' </summary>
    Private Sub Kisen_1_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Kisen_NumericUpDown1.Value = 1
            Me.PictureBox1.Refresh()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same as Kisen_1_Click with the value 2.
    ''' </summary>
    Private Sub Kisen_2_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Kisen_NumericUpDown1.Value = 2
            Me.PictureBox1.Refresh()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Same as Kisen_1_Click with the value 3.
    ''' </summary>
    Private Sub Kisen_3_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Kisen_NumericUpDown1.Value = 3
            Me.PictureBox1.Refresh()

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Fill color for the text in QSLCof_PictureBox1 and QSLUr_PictureBox1; both Paint handlers
    ''' build their fill brush from QSL_F_TextBox3.BackColor.
    ''' </summary>
    Private Sub QSL_Font_Color_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Using cd As New ColorDialog
                With cd
                    .AllowFullOpen = True         'ボタンを有効にする
                    .FullOpen = True              '開いたときに全体が表示 
                    .Color = QSL_F_TextBox3.BackColor   'デフォルトの色を設定
                End With
                If cd.ShowDialog() = DialogResult.OK Then
                    'ユーザーが選択した色に変更
                    QSL_F_TextBox3.BackColor = cd.Color
                    With cd.Color
                        Dim display_color As String = CStr(.R) & "," & CStr(.G) & "," & CStr(.B) 'RGB表示する場合
                        QSL_F_TextBox3.Text = display_color
                    End With
                End If
                Me.Refresh()
            End Using
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Outline color for the same two boxes, read from QSL_F_TextBox9.BackColor by their Paint
    ''' handlers.
    ''' </summary>
    Private Sub QSL_Waku_Color_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Using cd As New ColorDialog
                With cd
                    .AllowFullOpen = True         'ボタンを有効にする
                    .FullOpen = True              '開いたときに全体が表示 
                    .Color = QSL_F_TextBox9.BackColor   'デフォルトの色を設定
                End With
                If cd.ShowDialog() = DialogResult.OK Then
                    'ユーザーが選択した色に変更
                    QSL_F_TextBox9.BackColor = cd.Color
                    With cd.Color
                        Dim display_color As String = CStr(.R) & "," & CStr(.G) & "," & CStr(.B) 'RGB表示する場合
                        QSL_F_TextBox9.Text = display_color
                    End With
                End If
                Me.Refresh()
            End Using
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Raises the outline thickness in QSL_F_NumericUpDown1 by one step, stopping at 3.
    ''' </summary>
    Private Sub QSL_Waku_P_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try

            ' The checks run from the highest value down so each click raises only once: starting
            ' at 1, the test for 2 fails, 1 becomes 2, and the test for 0 fails, leaving 2. In the
            ' other order, 0 would climb straight to 3. A value of 3, or one outside 0 to 3, stays
            ' as it is.
            If QSL_F_NumericUpDown1.Value = 2 Then
                QSL_F_NumericUpDown1.Value = 3
            End If
            If QSL_F_NumericUpDown1.Value = 1 Then
                QSL_F_NumericUpDown1.Value = 2
            End If
            If QSL_F_NumericUpDown1.Value = 0 Then
                QSL_F_NumericUpDown1.Value = 1
            End If

            Me.Refresh()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Lowers the same thickness by one step, stopping at 0.
    ''' </summary>
    Private Sub QSL_Waku_M_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            ' Here the checks run from the lowest value up for the same reason: starting at 2, the
            ' test for 1 fails, 2 becomes 1, and the test for 3 fails, leaving 1.
            If QSL_F_NumericUpDown1.Value = 1 Then
                QSL_F_NumericUpDown1.Value = 0
            End If
            If QSL_F_NumericUpDown1.Value = 2 Then
                QSL_F_NumericUpDown1.Value = 1
            End If
            If QSL_F_NumericUpDown1.Value = 3 Then
                QSL_F_NumericUpDown1.Value = 2
            End If

            Me.Refresh()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Paints the text of QSLMy_TextBox1 with an outline, taking font, colors and style from the
    ''' QSL_M_ settings boxes and the thickness from QSLMy_NumericUpDown1.
    ''' </summary>
    Private Sub QSLMy_PictureBox1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles QSLMy_PictureBox1.Paint
        Try
            ' The size is forced to 290 by 70 on every paint, so any other size set on the box is
            ' overwritten by the next paint.
            QSLMy_PictureBox1.Width = 290
            QSLMy_PictureBox1.Height = 70
            ' The location is stored in QSL_My1X/QSL_My1Y on each paint as well as during a drag.
            QSL_My1X = QSLMy_PictureBox1.Location.X
            QSL_My1Y = QSLMy_PictureBox1.Location.Y
            QSLMy_PictureBox1.Location = New Point(QSL_My1X, QSL_My1Y)
            Dim fstyle As System.Drawing.FontStyle = FontStyle.Regular
            ' The font family name is used as typed in QSL_M_TextBox1.
            Dim ff As String = QSL_M_TextBox1.Text
            ' Non-numeric size text, or a size of zero or less, draws nothing for this paint. A
            ' message box shown from Paint would come back with every repaint.
            Dim fs As Single
            If Not Single.TryParse(QSL_M_TextBox2.Text, fs) OrElse fs <= 0 Then Exit Sub
            Dim fnt1 As System.Drawing.Font = New System.Drawing.Font(ff, fs, fstyle)
            Dim fsColor As System.Drawing.SolidBrush = New System.Drawing.SolidBrush(QSL_M_TextBox3.BackColor)
            ' Each style flag is set only when its settings box holds the text True and cleared
            ' for any other text; the style starts as Regular and only the font built for drawing
            ' below uses it.
            If QSL_M_TextBox4.Text = "True" Then   ' 太文字
                fstyle = fstyle Or FontStyle.Bold
            Else
                fstyle = fstyle And (Not FontStyle.Bold)
            End If
            If QSL_M_TextBox5.Text = "True" Then   ' イタリック
                fstyle = fstyle Or FontStyle.Italic
            Else
                fstyle = fstyle And (Not FontStyle.Italic)
            End If
            If QSL_M_TextBox6.Text = "True" Then   ' アンダーライン
                fstyle = fstyle Or FontStyle.Underline
            Else
                fstyle = fstyle And (Not FontStyle.Underline)
            End If
            ' The thickness k sets how far the outline reaches, in pixels each way from the text.
            Dim kankaku As Integer = Convert.ToInt32(QSLMy_NumericUpDown1.Value)
            Dim Y1 As Integer = 0
            Dim fcolor As System.Drawing.SolidBrush = New System.Drawing.SolidBrush(QSL_M_TextBox9.BackColor)
            e.Graphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
            Using fnt2 As System.Drawing.Font = New System.Drawing.Font(ff, fs, fstyle)

                ' The text is drawn in the outline color at every offset from -k to k on both
                ' axes, (2k+1) squared times. With k = 2 that is 25 draws. With k = 0 it is a
                ' single draw that the fill then covers.
                For ic As Integer = -kankaku To kankaku
                    For jc As Integer = -kankaku To kankaku
                        e.Graphics.DrawString(QSLMy_TextBox1.Text, fnt2, fcolor, ic, jc)
                    Next
                Next

                ' Drawn last at (0,0) so the fill sits on top of the outline; outline copies at
                ' negative offsets are clipped at the box's left and top edges.
                e.Graphics.DrawString(QSLMy_TextBox1.Text, fnt2, fsColor, Y1, Y1)

            End Using

            Dim fnt As Font = New Font(ff, fs) 'フォント
            '描画するエリアサイズを出す 
            Dim cvs As New Bitmap(500, 375)
            Dim stf As New StringFormat()
            Dim MsgWidth As Integer = 1024
            Dim g As Graphics = Graphics.FromImage(cvs)
            g.DrawString(QSLMy_TextBox1.Text, fnt, Brushes.Black, 0, 0, stf)
            Dim sizef As SizeF = g.MeasureString(QSLMy_TextBox1.Text, fnt, MsgWidth, stf) '描画エリアサイズを返す
            g.Dispose() : cvs.Dispose() : stf.Dispose() : fnt1.Dispose() : fnt.Dispose() : fsColor.Dispose() : fcolor.Dispose()

        Catch ex As Exception
            MessageBox.Show("QSLMy_PictureBox1_Paint_MyCALL " & vbCrLf & "Error" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' A left press stores the grab offset used by MouseMove; a right press fills the shared menu
    ''' with the QSLMy_ items for this box.
    ''' </summary>
    Private Sub QSLMy_PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles QSLMy_PictureBox1.MouseDown
        Try
            If e.Button = MouseButtons.Left Then
                QSLMy_PictureBox1_NewSize = New Drawing.Size(e.X + 0, e.Y + 0)
            End If
            If e.Button = MouseButtons.Right Then
                ContextMenuStrip1.Items.Clear()
                ContextMenuStrip1.Items.AddRange(New ToolStripItem() {QSLMy_Font_Color, QSLMy_Waku_Color, QSLMy_Waku_P, QSLMy_Waku_M})
                QSLMy_PictureBox1.ContextMenuStrip = ContextMenuStrip1
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The release repaints the box and brings it in front of other controls, so it stays visible
    ''' where it was dropped.
    ''' </summary>
    Private Sub QSLMy_PictureBox1_MouseUP(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles QSLMy_PictureBox1.MouseUp
        Try
            QSLMy_PictureBox1.Invalidate()
            QSLMy_PictureBox1.BringToFront()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Uses the same drag rule as QSL_PictureBoxM1 and records the position in QSL_My1X/QSL_My1Y,
    ''' but no form refresh is done here.
    ''' </summary>
    Private Sub QSLMy_PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles QSLMy_PictureBox1.MouseMove
        Try
            If e.Button = MouseButtons.Left Then
                Dim pbTest As PictureBox = sender
                ' ドラッグ中の処理の追加
                pbTest.Location = Me.PointToClient(Cursor.Position) - QSLMy_PictureBox1_NewSize
                QSL_My1X = QSLMy_PictureBox1.Location.X
                QSL_My1Y = QSLMy_PictureBox1.Location.Y
                QSLMy_PictureBox1.Location = New Point(QSL_My1X, QSL_My1Y)
            End If
        Catch ex As Exception
            MessageBox.Show("QSLMy_PictureBox1_Mouse_Move" & vbCrLf & "Error" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Outline color for QSLMy_PictureBox1, kept in QSL_M_TextBox9; only that box is invalidated
    ''' afterwards.
    ''' </summary>
    Private Sub QSLMy_Waku_Color_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Using cd As New ColorDialog
                With cd
                    .AllowFullOpen = True         'ボタンを有効にする
                    .FullOpen = True              '開いたときに全体が表示 
                    .Color = QSL_M_TextBox9.BackColor   'デフォルトの色を設定
                End With
                If cd.ShowDialog() = DialogResult.OK Then
                    'ユーザーが選択した色に変更
                    QSL_M_TextBox9.BackColor = cd.Color
                    With cd.Color
                        Dim display_color As String = CStr(.R) & "," & CStr(.G) & "," & CStr(.B) 'RGB表示する場合
                        QSL_M_TextBox9.Text = display_color
                    End With
                End If
                QSLMy_PictureBox1.Invalidate()
            End Using
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Raises the QSLMy outline thickness by one, stopping at 5; as in QSL_Waku_P_Click, the checks
    ''' run from high to low so a click moves only one step.
    ''' </summary>
    Private Sub QSLMy_Waku_P_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            If QSLMy_NumericUpDown1.Value = 4 Then
                QSLMy_NumericUpDown1.Value = 5
            End If
            If QSLMy_NumericUpDown1.Value = 3 Then
                QSLMy_NumericUpDown1.Value = 4
            End If
            If QSLMy_NumericUpDown1.Value = 2 Then
                QSLMy_NumericUpDown1.Value = 3
            End If
            If QSLMy_NumericUpDown1.Value = 1 Then
                QSLMy_NumericUpDown1.Value = 2
            End If
            If QSLMy_NumericUpDown1.Value = 0 Then
                QSLMy_NumericUpDown1.Value = 1
            End If
            ' Changing the value already fires ValueChanged, which repaints; this call also covers
            ' a click at 5, where the value does not change.
            QSLMy_PictureBox1.Invalidate()
            QSLMy_PictureBox1.BringToFront()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Lowers the thickness by one, stopping at 0. The checks run from low to high, so 3 becomes 2
    ''' and does not fall through to 0.
    ''' </summary>
    Private Sub QSLMy_Waku_M_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            If QSLMy_NumericUpDown1.Value = 1 Then
                QSLMy_NumericUpDown1.Value = 0
            End If
            If QSLMy_NumericUpDown1.Value = 2 Then
                QSLMy_NumericUpDown1.Value = 1
            End If
            If QSLMy_NumericUpDown1.Value = 3 Then
                QSLMy_NumericUpDown1.Value = 2
            End If
            If QSLMy_NumericUpDown1.Value = 4 Then
                QSLMy_NumericUpDown1.Value = 3
            End If
            If QSLMy_NumericUpDown1.Value = 5 Then
                QSLMy_NumericUpDown1.Value = 4
            End If
            QSLMy_PictureBox1.Invalidate()
            QSLMy_PictureBox1.BringToFront()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Fill color for QSLMy_PictureBox1, kept in QSL_M_TextBox3.
    ''' </summary>
    Private Sub QSLMy_Font_Color_Click(ByVal sender As Object, ByVal e As EventArgs)
        Try
            Using cd As New ColorDialog
                With cd
                    .AllowFullOpen = True         'ボタンを有効にする
                    .FullOpen = True              '開いたときに全体が表示 
                    .Color = QSL_M_TextBox3.BackColor   'デフォルトの色を設定
                End With
                If cd.ShowDialog() = DialogResult.OK Then
                    'ユーザーが選択した色に変更
                    QSL_M_TextBox3.BackColor = cd.Color
                    With cd.Color
                        Dim display_color As String = CStr(.R) & "," & CStr(.G) & "," & CStr(.B) 'RGB表示する場合
                        QSL_M_TextBox3.Text = display_color
                    End With
                End If
                QSLMy_PictureBox1.Invalidate()
            End Using
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Any thickness change, typed into the control or made by the menu handlers, repaints the box
    ''' and brings it forward.
    ''' </summary>
    Private Sub QSLMy_NumericUpDown1_ValueChanged(sender As Object, e As EventArgs) Handles QSLMy_NumericUpDown1.ValueChanged
        QSLMy_PictureBox1.Invalidate()
        QSLMy_PictureBox1.BringToFront()

    End Sub

    ''' <summary>
    ''' Paints the text of QSLCof_TextBox1 with the same outline method, using the QSL_F_ settings
    ''' and the thickness in QSL_F_NumericUpDown1.
    ''' </summary>
    Private Sub QSLCof_PictureBox1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles QSLCof_PictureBox1.Paint
        Try
            QSLCof_PictureBox1.Width = 150
            QSLCof_PictureBox1.Height = 20
            ' The box is pinned 25 pixels above QSL_PictureBoxM1 on every paint, so
            ' QSL_M1X/QSL_M1Y at (100,225) puts it at (100,200). Setting it here makes it follow
            ' when QSL_PictureBoxM1 moves and the form refreshes.
            QSLCof_PictureBox1.Location = New Point(QSL_M1X - 0, QSL_M1Y - 25)
            Dim fstyle As System.Drawing.FontStyle = FontStyle.Regular
            Dim ff As String = QSL_F_TextBox1.Text
            Dim fs As Single
            ' As in QSLMy_PictureBox1_Paint, a size that is not a positive number ends the paint
            ' with nothing drawn.
            If Not Single.TryParse(QSL_F_TextBox2.Text, fs) OrElse fs <= 0 Then Exit Sub
            Dim fnt1 As System.Drawing.Font = New System.Drawing.Font(ff, fs, fstyle)
            Dim fsColor As System.Drawing.SolidBrush = New System.Drawing.SolidBrush(QSL_F_TextBox3.BackColor)
            If QSL_F_TextBox4.Text = "True" Then   ' 太文字
                fstyle = fstyle Or FontStyle.Bold
            Else
                fstyle = fstyle And (Not FontStyle.Bold)
            End If
            If QSL_F_TextBox5.Text = "True" Then   ' イタリック
                fstyle = fstyle Or FontStyle.Italic
            Else
                fstyle = fstyle And (Not FontStyle.Italic)
            End If
            If QSL_F_TextBox6.Text = "True" Then   ' アンダーライン
                fstyle = fstyle Or FontStyle.Underline
            Else
                fstyle = fstyle And (Not FontStyle.Underline)
            End If
            Dim kankaku As Integer = Convert.ToInt32(QSL_F_NumericUpDown1.Value)
            Dim Y1 As Integer = 0
            Dim fcolor As System.Drawing.SolidBrush = New System.Drawing.SolidBrush(QSL_F_TextBox9.BackColor)
            e.Graphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
            Using fnt2 As System.Drawing.Font = New System.Drawing.Font(ff, fs, fstyle)

                ' Same outline loop as the QSLMy box; a thickness of 3 gives 49 outline draws
                ' before the fill.
                For ic As Integer = -kankaku To kankaku
                    For jc As Integer = -kankaku To kankaku
                        e.Graphics.DrawString(QSLCof_TextBox1.Text, fnt2, fcolor, ic, jc)
                    Next
                Next

                e.Graphics.DrawString(QSLCof_TextBox1.Text, fnt2, fsColor, Y1, Y1)

            End Using

            Dim fnt As Font = New Font(ff, fs) 'フォント
            '描画するエリアサイズを出す 
            Dim cvs As New Bitmap(500, 375)
            Dim stf As New StringFormat()
            Dim MsgWidth As Integer = 1024
            Dim g As Graphics = Graphics.FromImage(cvs)
            g.DrawString(QSLCof_TextBox1.Text, fnt, Brushes.Black, 0, 0, stf)
            Dim sizef As SizeF = g.MeasureString(QSLCof_TextBox1.Text, fnt, MsgWidth, stf) '描画エリアサイズを返す
            g.Dispose() : cvs.Dispose() : stf.Dispose() : fnt1.Dispose() : fnt.Dispose() : fsColor.Dispose() : fcolor.Dispose()
        Catch ex As Exception
            MessageBox.Show("QSLCof_PictureBox1_Paint_Conf " & vbCrLf & "Error" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' A right press gives this box the QSL_ items, whose choices change the QSL_F_ settings shared
    ''' with QSLUr_PictureBox1, so both boxes change together.
    ''' </summary>
    Private Sub QSLCof_PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles QSLCof_PictureBox1.MouseDown
        Try
            If e.Button = MouseButtons.Left Then
                QSLCof_PictureBox1_NewSize = New Drawing.Size(e.X + 0, e.Y + 0)
            End If
            If e.Button = MouseButtons.Right Then
                ContextMenuStrip1.Items.Clear()
                ContextMenuStrip1.Items.AddRange(New ToolStripItem() {QSL_Font_Color, QSL_Waku_Color, QSL_Waku_P, QSL_Waku_M})
                QSLCof_PictureBox1.ContextMenuStrip = ContextMenuStrip1
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Dragging this box moves QSL_PictureBoxM1 rather than keeping its own place. The release
    ''' position plus 25 on Y becomes QSL_M1X/QSL_M1Y, the inverse of the offset in its Paint
    ''' handler, so after the refresh it lands where it was dropped.
    ''' </summary>
    Private Sub QSLCof_PictureBox1_MouseUP(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles QSLCof_PictureBox1.MouseUp
        Try
            ' 終了時の処理
            QSL_M1X = QSLCof_PictureBox1.Location.X - 0
            QSL_M1Y = QSLCof_PictureBox1.Location.Y + 25
            QSL_PictureBoxM1.Location = New Point(QSL_M1X, QSL_M1Y)
            Me.Refresh()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' During a drag the same mapping moves QSL_PictureBoxM1 along on every move, so putting this
    ''' box at (100,200) puts QSL_PictureBoxM1 at (100,225).
    ''' </summary>
    Private Sub QSLCof_PictureBox1_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles QSLCof_PictureBox1.MouseMove
        Try
            If e.Button = MouseButtons.Left Then
                Dim pbTest As PictureBox = sender
                ' ドラッグ中の処理の追加
                pbTest.Location = Me.PointToClient(Cursor.Position) - QSLCof_PictureBox1_NewSize
                QSL_M1X = QSLCof_PictureBox1.Location.X - 0
                QSL_M1Y = QSLCof_PictureBox1.Location.Y + 25
                QSL_PictureBoxM1.Location = New Point(QSL_M1X, QSL_M1Y)

                ' The refresh repaints this box, and its Paint handler derives the same location
                ' again from QSL_M1X/QSL_M1Y.
                Me.Refresh()
            End If
        Catch ex As Exception
            MessageBox.Show("QSLCof_PictureBox1_Mouse_Move" & vbCrLf & "Error" & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Paints the fixed prefix ToRadio, a full-width space, the text of QSLUr_TextBox1 and two
    ''' trailing spaces, using the QSL_F_ settings and the same outline method.
    ''' </summary>
    Private Sub QSLUr_PictureBox1_Paint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles QSLUr_PictureBox1.Paint
        Try
            QSLUr_PictureBox1.Width = 180
            QSLUr_PictureBox1.Height = 20
            ' Pinned 50 pixels above QSL_PictureBoxM1, which is 25 pixels above
            ' QSLCof_PictureBox1; it moves only when QSL_M1X/QSL_M1Y change and the box is
            ' repainted.
            QSLUr_PictureBox1.Location = New Point(QSL_M1X + 0, QSL_M1Y - 50)
            Dim fstyle As System.Drawing.FontStyle = FontStyle.Regular
            Dim ff As String = QSL_F_TextBox1.Text
            Dim fs As Single
            If Not Single.TryParse(QSL_F_TextBox2.Text, fs) OrElse fs <= 0 Then Exit Sub
            Dim fnt1 As System.Drawing.Font = New System.Drawing.Font(ff, fs, fstyle)
            Dim fsColor As System.Drawing.SolidBrush = New System.Drawing.SolidBrush(QSL_F_TextBox3.BackColor)
            If QSL_F_TextBox4.Text = "True" Then   ' 太文字
                fstyle = fstyle Or FontStyle.Bold
            Else
                fstyle = fstyle And (Not FontStyle.Bold)
            End If
            If QSL_F_TextBox5.Text = "True" Then   ' イタリック
                fstyle = fstyle Or FontStyle.Italic
            Else
                fstyle = fstyle And (Not FontStyle.Italic)
            End If
            If QSL_F_TextBox6.Text = "True" Then   ' アンダーライン
                fstyle = fstyle Or FontStyle.Underline
            Else
                fstyle = fstyle And (Not FontStyle.Underline)
            End If
            Dim kankaku As Integer = Convert.ToInt32(QSL_F_NumericUpDown1.Value)
            Dim Y1 As Integer = 0
            Dim fcolor As System.Drawing.SolidBrush = New System.Drawing.SolidBrush(QSL_F_TextBox9.BackColor)
            e.Graphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
            Using fnt2 As System.Drawing.Font = New System.Drawing.Font(ff, fs, fstyle)

                For ic As Integer = -kankaku To kankaku
                    For jc As Integer = -kankaku To kankaku
                        ' The same composed string is used for every outline draw and for the
                        ' fill, so with thickness 1 it is drawn 9 times in the outline color, then
                        ' once on top.
                        e.Graphics.DrawString("ToRadio　" & QSLUr_TextBox1.Text & "  ", fnt2, fcolor, ic, jc)
                    Next
                Next

                e.Graphics.DrawString("ToRadio　" & QSLUr_TextBox1.Text & "  ", fnt2, fsColor, Y1, Y1)

            End Using

            Dim fnt As Font = New Font(ff, fs) 'フォント
            '描画するエリアサイズを出す 
            Dim cvs As New Bitmap(500, 375)
            Dim stf As New StringFormat()
            Dim MsgWidth As Integer = 1024
            Dim g As Graphics = Graphics.FromImage(cvs)
            g.DrawString("ToRadio　" & QSLUr_TextBox1.Text & "  ", fnt, Brushes.Black, 0, 0, stf)
            Dim sizef As SizeF = g.MeasureString("ToRadio　" & QSLUr_TextBox1.Text & "  ", fnt, MsgWidth, stf) '描画エリアサイズを返す
            g.Dispose() : cvs.Dispose() : stf.Dispose() : fnt1.Dispose() : fnt.Dispose() : fsColor.Dispose() : fcolor.Dispose()
        Catch ex As Exception
            MessageBox.Show("QSLUr_PictureBox1_Paint_DATE " & vbCrLf & "Error" & ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' A left press stores the grab offset in QSLUr_PictureBox1_NewSize; a right press shows the
    ''' same QSL_ items as QSLCof_PictureBox1, since both boxes draw from the QSL_F_ settings.
    ''' </summary>
    Private Sub QSLUr_PictureBox1_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles QSLUr_PictureBox1.MouseDown
        Try
            If e.Button = MouseButtons.Left Then
                QSLUr_PictureBox1_NewSize = New Drawing.Size(e.X + 0, e.Y + 0)
            End If
            If e.Button = MouseButtons.Right Then
                ContextMenuStrip1.Items.Clear()
                ContextMenuStrip1.Items.AddRange(New ToolStripItem() {QSL_Font_Color, QSL_Waku_Color, QSL_Waku_P, QSL_Waku_M})
                QSLUr_PictureBox1.ContextMenuStrip = ContextMenuStrip1
            End If
        Catch ex As Exception

        End Try
    End Sub

End Class
