' Draws, positions and restyles three movable text overlays on a QSL card preview: a rig line, a
' remarks line and a QTH line, each in its own PictureBox. Each Paint handler takes its text from
' the checked radio button and resets the box size and location from form fields. It builds the
' font from text boxes, then draws a square halo of shadow copies before the final text.
' Mouse-down stores the grab point, or on right click refills the shared ContextMenuStrip1 with
' that area's items. Mouse-move drags the box and writes the new position back to the fields Paint
' reads, and the colour and halo menu handlers change the controls Paint reads, then invalidate
' the box.
Option Strict Off
Option Explicit On

Imports System
Imports System.Data.OleDb
Imports TKMP
Imports System.Drawing.Printing

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Repaints the base picture and raises each overlay box in turn. Each BringToFront puts its
    ''' box on top of the others, so the order of these calls sets the stacking: QSLRIG_PictureBox1,
    ''' raised last, ends up above all the rest.
    ''' </summary>
    Private Sub QSL_F_NumericUpDown1_ValueChanged(sender As Object, e As EventArgs) Handles QSL_F_NumericUpDown1.ValueChanged

        ' PictureBox1 is only invalidated, not raised, so it stays beneath the overlays.
        PictureBox1.Invalidate()

        'QSLMaim 移動可能なアクチュアく設定
        QSL_PictureBoxM1.Invalidate()
        QSL_PictureBoxM1.BringToFront()

        'QSLRem Uライン
        QSL_PictureBox1.Invalidate()
        QSL_PictureBox1.BringToFront()

        'QSLRem Rライン
        QSL_PictureBox11.Invalidate()
        QSL_PictureBox11.BringToFront()

        'QSL Jライン
        QSL_PictureBox2.Invalidate()
        QSL_PictureBox2.BringToFront()

        'QSL_PictureBox12 Fライン
        QSL_PictureBox12.Invalidate()
        QSL_PictureBox12.BringToFront()

        'QSL_PictureBox3 QSL_Y
        QSL_PictureBox3.Invalidate()
        QSL_PictureBox3.BringToFront()

        'QSL_PictureBox13 QSL_M
        QSL_PictureBox13.Invalidate()
        QSL_PictureBox13.BringToFront()

        'QSL_PictureBox4 QSL_D
        QSL_PictureBox4.Invalidate()
        QSL_PictureBox4.BringToFront()

        'QSL_PictureBox14 QSLサインライン
        QSL_PictureBox14.Invalidate()
        QSL_PictureBox14.BringToFront()

        'QSL_PictureBox5  QSLコールサイン
        QSL_PictureBox5.Invalidate()
        QSL_PictureBox5.BringToFront()

        'QSL_PictureBox15  QSLコールサインライン
        QSL_PictureBox15.Invalidate()
        QSL_PictureBox15.BringToFront()

        QSLUr_PictureBox1.Invalidate()
        QSLUr_PictureBox1.BringToFront()

        QSLCof_PictureBox1.Invalidate()
        QSLCof_PictureBox1.BringToFront()

        'QSL Rig
        QSLRIG_PictureBox1.Invalidate()
        QSLRIG_PictureBox1.BringToFront()

    End Sub

    ''' <summary>
    ''' Paint also serves as the layout step: size and location are reapplied on every repaint from
    ''' QSL_M1X/QSL_M1Y, so whatever those fields hold decides where the box appears.
    ''' </summary>
    Private Sub QSLRig_PictureBox1_Paint(sender As Object, e As PaintEventArgs) Handles QSLRIG_PictureBox1.Paint
        Try

            ' Declare variables and assign values.
            Dim TenString As String = ""

            ' The three checks are independent, so a later checked button would override an
            ' earlier one. With none checked, the empty string is drawn and the box shows nothing.
            If QSLRig_RadioButton1.Checked Then

                TenString = QSLRIG_TextBox1.Text

            End If

            If QSLRig_RadioButton2.Checked Then

                TenString = QSLRIG_TextBox2.Text

            End If

            If QSLRig_RadioButton3.Checked Then

                TenString = QSLRIG_TextBox3.Text

            End If

            ' The location below adds +1/+53 to mirror the -1/-53 in MouseUp and MouseMove. A box
            ' dragged to (101, 153) stores QSL_M1X = 100 and QSL_M1Y = 100, and the next paint
            ' puts it back at (101, 153).
            QSLRIG_PictureBox1.Width = 375
            QSLRIG_PictureBox1.Height = 20

            'QSLユーザー初期値
            QSLRIG_PictureBox1.Location = New Point(QSL_M1X + 1, QSL_M1Y + 53)

            Dim FontSytle As FontStyle = FontStyle.Regular
            Dim FontName As String = QSL_F_TextBox1.Text
            ' Text that is not a positive number draws nothing, rather than a message box that
            ' each repaint would show again.
            Dim FontSize As Single
            If Not Single.TryParse(QSL_F_TextBox2.Text, FontSize) OrElse FontSize <= 0 Then Exit Sub
            Dim myFont_Base As New Font(FontName, FontSize, FontStyle.Regular)
            ' The text colour is the BackColor of QSL_F_TextBox3, not its Text; the colour dialogs
            ' keep the chosen colour there.
            Dim myBrush As New SolidBrush(QSL_F_TextBox3.BackColor)

            ' A style flag is on only when its text box holds exactly "True" (case-sensitive);
            ' "true", empty or any other text clears it. Starting from Regular, the three checks
            ' give any combination, e.g. True/False/True yields Bold Or Underline.
            If QSL_F_TextBox4.Text = "True" Then
                FontSytle = FontSytle Or FontStyle.Bold
            Else
                FontSytle = FontSytle And (Not FontStyle.Bold)
            End If

            If QSL_F_TextBox5.Text = "True" Then
                FontSytle = FontSytle Or FontStyle.Italic
            Else
                FontSytle = FontSytle And (Not FontStyle.Italic)
            End If

            If QSL_F_TextBox6.Text = "True" Then
                FontSytle = FontSytle Or FontStyle.Underline
            Else
                FontSytle = FontSytle And (Not FontStyle.Underline)
            End If

            ' Starting the text at (2, 2) leaves two pixels on the left and top for the halo. Any
            ' larger radius runs past the box edge there and is cut off.
            Dim x As Integer = 2
            Dim y As Integer = 2

            ' The spin-box value is the halo radius in pixels. At 0 a single shadow copy sits
            ' exactly under the text, so no halo shows.
            Dim Shodou_F As Integer = Convert.ToInt32(QSL_F_NumericUpDown1.Value)  'QSLの濃さ

            Dim Shodou_F_R = 0
            Dim MyBrush_F As New SolidBrush(QSL_F_TextBox9.BackColor) '影の色の作成

            'Sample 5: Displaying with an offset to create a drop shadow effect
            e.Graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
            ' Create font and brush.

            Using myFont As New Font(FontName, FontSize, FontSytle)


                ' Draw shadow effect.
                For i = -Shodou_F To +Shodou_F

                    ' The nested loops stamp the shadow at every integer offset in a square of
                    ' side 2n+1 around (x, y). With n = 2 that is 25 copies from (0, 0) to (4, 4),
                    ' and the cost grows with the square of n. The main text is drawn after the
                    ' loops, so it lies on top of them.
                    For j = -Shodou_F To +Shodou_F
                        e.Graphics.DrawString(TenString, myFont, MyBrush_F, x + i, y + j)
                    Next
                Next

                ' Draw final string.
                e.Graphics.DrawString(TenString, myFont, myBrush, x + Shodou_F_R, y + Shodou_F_R)
            End Using

            ' Draws and measures the same text in a plain style of the same font on a 500x375
            ' offscreen bitmap, with a layout width of 1024 pixels.
            Dim Myfont_x As New Font(FontName, FontSize)

            ' Image 形式の QSL_F_Bitmap を作成
            Dim QSL_F_Bitmap As New Bitmap(500, 375)

            '文字列の描画に関する設定を表す StringFormat の作成
            Dim sf As New StringFormat()

            Dim DText_width As Integer = 1024
            Dim graphics_QSL_F As Graphics =
            Graphics.FromImage(QSL_F_Bitmap)


            graphics_QSL_F.DrawString(TenString, Myfont_x, System.Drawing.Brushes.Black,
                             0, 0, sf)

            Dim kyoyou_QSL_F As System.Drawing.SizeF = graphics_QSL_F.MeasureString(TenString, Myfont_x, DText_width, sf)
            ' Releases each GDI object this method created with New; myFont is released by its
            ' Using block.
            graphics_QSL_F.Dispose() : QSL_F_Bitmap.Dispose() : sf.Dispose() : myFont_Base.Dispose() : Myfont_x.Dispose() : myBrush.Dispose() : MyBrush_F.Dispose()

        Catch ex As Exception

            MessageBox.Show("QSL_RigM_PictureBox1_Paint_Rem" & vbCrLf & "Error" & ex.Message)

        End Try
    End Sub

    ''' <summary>
    ''' A left press records the grab point inside the box, so MouseMove can keep that point under
    ''' the cursor. A right press prepares the context menu for this area.
    ''' </summary>
    Private Sub QSLRig_PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles QSLRIG_PictureBox1.MouseDown

        Try

            If e.Button = Windows.Forms.MouseButtons.Left Then

                'マウスを押したとき、PictureBox1内でのマウスの座標を記憶しとく
                QSLRig_PictureBox1_NewSize = New Size(e.X + 0, e.Y + 0)

            End If

            '右クリック　文字色 枠色等
            If e.Button = Windows.Forms.MouseButtons.Right Then

                ' ContextMenuStrip1 is one menu shared by all the areas. It is emptied and
                ' refilled with this area's four items before being attached, so the menu shows
                ' the items of the box that was last right-clicked.
                ContextMenuStrip1.Items.Clear()
                ContextMenuStrip1.Items.AddRange(New ToolStripItem() {
QSL_Font_Color, QSL_Waku_Color, QSL_Waku_M, QSL_Waku_P})

                QSLRIG_PictureBox1.ContextMenuStrip = ContextMenuStrip1

            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Turns the box position back into the base point by removing the +1/+53 that Paint adds.
    ''' QSL_PictureBoxM1 moves to that point, so the two boxes stay together, and Refresh repaints
    ''' the whole form at once. Failures here are ignored.
    ''' </summary>
    Private Sub QSLRig_PictureBox1_MouseUP(sender As Object, e As MouseEventArgs) Handles QSLRIG_PictureBox1.MouseUp

        Try

            QSL_M1X = QSLRIG_PictureBox1.Location.X - 1
            QSL_M1Y = QSLRIG_PictureBox1.Location.Y - 53

            'QSLユーザー初期値
            QSL_PictureBoxM1.Location = New Point(QSL_M1X, QSL_M1Y)

            Refresh()


        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' While the left button is held, the box follows the cursor: its new location is the cursor in
    ''' form client coordinates minus the grab offset from MouseDown. For example, grabbed at (10,
    ''' 5) with the cursor at (210, 105), the box is placed at (200, 100).
    ''' </summary>
    Private Sub QSLRig_PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles QSLRIG_PictureBox1.MouseMove

        Try

            'マウスのドラッグで移動
            If e.Button = Windows.Forms.MouseButtons.Left Then
                'PictureBox1（sender）の座標をマウスの座標に合わせる
                DirectCast(sender, PictureBox).Location = Me.PointToClient(Cursor.Position) - QSLRig_PictureBox1_NewSize


                ' The new position goes straight back into the base-point fields. Paint resets
                ' Location from these fields, so without this step the box would snap back on the
                ' next repaint.
                QSL_M1X = QSLRIG_PictureBox1.Location.X - 1
                QSL_M1Y = QSLRIG_PictureBox1.Location.Y - 53

                QSL_PictureBoxM1.Location = New Point(QSL_M1X, QSL_M1Y)
                Refresh()
            End If

        Catch ex As Exception
            MessageBox.Show("QSLRem_PictureBox1_Mouse_Move" & vbCrLf & "Error" & ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Paint reads the radio buttons itself, so invalidating the rig box is enough to switch its
    ''' text.
    ''' </summary>
    Private Sub QSLRig_RadioButton1_MouseClick(sender As Object, e As EventArgs) Handles QSLRig_RadioButton1.MouseClick

        QSLRIG_PictureBox1.Invalidate()

    End Sub

    Private Sub QSLRig_RadioButton2_MouseClick(sender As Object, e As EventArgs) Handles QSLRig_RadioButton2.MouseClick

        QSLRIG_PictureBox1.Invalidate()

    End Sub

    Private Sub QSLRig_RadioButton3_MouseClick(sender As Object, e As EventArgs) Handles QSLRig_RadioButton3.MouseClick

        QSLRIG_PictureBox1.Invalidate()

    End Sub

    ''' <summary>
    ''' Uses the same drawing scheme as the rig area, with the QSL_R_ controls for styling. It is
    ''' placed at QSL_Rem1X/QSL_Rem1Y with no offset and uses a 400x30 box.
    ''' </summary>
    Private Sub QSLRem_PictureBox1_Paint(sender As Object, e As PaintEventArgs) Handles QSLRem_PictureBox1.Paint
        Try

            ' Declare variables and assign values.
            Dim TenString As String = ""

            QSLRem_PictureBox1.Width = 400
            QSLRem_PictureBox1.Height = 30

            If QSL_Rem_RadioButton1.Checked Then

                ' Joins QSLUr_TextBox1 and the chosen remark with two spaces, e.g. "ABC" and "TNX"
                ' give "ABC  TNX".
                TenString = QSLUr_TextBox1.Text & "  " & QSLRem_TextBox2.Text

            End If

            If QSL_Rem_RadioButton2.Checked Then

                TenString = QSLUr_TextBox1.Text & "  " & QSLRem_TextBox3.Text

            End If

            QSLRem_PictureBox1.Location = New Point(QSL_Rem1X, QSL_Rem1Y)

            Dim FontSytle As FontStyle = FontStyle.Regular
            Dim FontName As String = QSL_R_TextBox1.Text
            Dim FontSize As Single
            If Not Single.TryParse(QSL_R_TextBox2.Text, FontSize) OrElse FontSize <= 0 Then Exit Sub
            Dim myFont_Base As New Font(FontName, FontSize, FontStyle.Regular)
            Dim myBrush As New SolidBrush(QSL_R_TextBox3.BackColor)


            If QSL_R_TextBox4.Text = "True" Then
                FontSytle = FontSytle Or FontStyle.Bold
            Else
                FontSytle = FontSytle And (Not FontStyle.Bold)
            End If

            If QSL_R_TextBox5.Text = "True" Then
                FontSytle = FontSytle Or FontStyle.Italic
            Else
                FontSytle = FontSytle And (Not FontStyle.Italic)
            End If

            If QSL_R_TextBox6.Text = "True" Then
                FontSytle = FontSytle Or FontStyle.Underline
            Else
                FontSytle = FontSytle And (Not FontStyle.Underline)
            End If


            ' The halo radius comes from QSL_R_NumericUpDown1, the value the Waku_P and Waku_M
            ' menu items step.
            Dim Shodou_R As Integer = Convert.ToInt32(QSL_R_NumericUpDown1.Value)  'QSLの濃さ

            Dim Shodou_R_R = 0
            Dim MyBrush_R As New SolidBrush(QSL_R_TextBox9.BackColor) '影の色の作成

            'Sample 5: Displaying with an offset to create a drop shadow effect
            e.Graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
            ' Create font and brush.

            Using myFont As New Font(FontName, FontSize, FontSytle)

                ' Draw shadow effect.
                For ii = -Shodou_R To +Shodou_R

                    For jj = -Shodou_R To +Shodou_R
                        ' This halo is centred on (0, 0). Offsets below zero fall past the top and
                        ' left edges, so only the right and lower part of the halo shows inside
                        ' the box.
                        e.Graphics.DrawString(TenString, myFont, MyBrush_R, ii, jj)
                    Next
                Next

                ' Draw final string.
                e.Graphics.DrawString(TenString, myFont, myBrush, Shodou_R_R, Shodou_R_R)
            End Using

            Dim Myfont_X As New Font(FontName, FontSize)

            ' Image 形式の QSL_R_Bitmap を作成
            Dim QSL_R_Bitmap As New Bitmap(500, 375)

            '文字列の描画に関する設定を表す StringFormat の作成
            Dim sf As New StringFormat()

            Dim DText_width As Integer = 1024
            Dim graphics_QSL_R As Graphics =
            Graphics.FromImage(QSL_R_Bitmap)


            graphics_QSL_R.DrawString(TenString, Myfont_X, System.Drawing.Brushes.Black,
                             0, 0, sf)

            Dim kyoyou_QSL_R As System.Drawing.SizeF = graphics_QSL_R.MeasureString(TenString, Myfont_X, DText_width, sf)
            graphics_QSL_R.Dispose() : QSL_R_Bitmap.Dispose() : sf.Dispose() : myFont_Base.Dispose() : Myfont_X.Dispose() : myBrush.Dispose() : MyBrush_R.Dispose()

        Catch ex As Exception

            MessageBox.Show("QSL_RemM_PictureBox1_Paint_Rem" & vbCrLf & "Error" & ex.Message)

        End Try


    End Sub

    ''' <summary>
    ''' Same pattern as the rig box, but this menu lists the plus item before the minus item.
    ''' </summary>
    Private Sub QSLRem_PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles QSLRem_PictureBox1.MouseDown

        Try
            If e.Button = Windows.Forms.MouseButtons.Left Then

                'マウスを押したとき、PictureBox1内でのマウスの座標を記憶しとく
                QSLRem_PictureBox1_NewSize = New Size(e.X + 0, e.Y + 0)

            End If

            '右クリック　文字色 枠色等
            If e.Button = Windows.Forms.MouseButtons.Right Then

                ContextMenuStrip1.Items.Clear()

                ContextMenuStrip1.Items.AddRange(New ToolStripItem() {
QSLRem_Font_Color, QSLRem_Waku_Color, QSLRem_Waku_P, QSLRem_Waku_M})

                QSLRem_PictureBox1.ContextMenuStrip = ContextMenuStrip1

            End If


        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Stores the final position. Unlike the rig area there is no linked box and no form-wide
    ''' Refresh: only this box repaints and comes to the front. Failures here are ignored.
    ''' </summary>
    Private Sub QSLRem_PictureBox1_MouseUP(sender As Object, e As MouseEventArgs) Handles QSLRem_PictureBox1.MouseUp

        Try

            QSL_Rem1X = QSLRem_PictureBox1.Location.X
            QSL_Rem1Y = QSLRem_PictureBox1.Location.Y

            QSLRem_PictureBox1.Invalidate()
            QSLRem_PictureBox1.BringToFront()


        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Drags the box the same way as the rig area and saves each new position. Nothing is repainted
    ''' here, but the stored fields let the next Paint keep the box where it was dropped.
    ''' </summary>
    Private Sub QSLRem_PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles QSLRem_PictureBox1.MouseMove

        Try

            'マウスのドラッグで移動
            If e.Button = Windows.Forms.MouseButtons.Left Then
                'PictureBox1（sender）の座標をマウスの座標に合わせる
                DirectCast(sender, PictureBox).Location = Me.PointToClient(Cursor.Position) - QSLRem_PictureBox1_NewSize

                QSL_Rem1X = QSLRem_PictureBox1.Location.X
                QSL_Rem1Y = QSLRem_PictureBox1.Location.Y

            End If

        Catch ex As Exception
            MessageBox.Show("QSLRem_PictureBox1_Mouse_Move" & vbCrLf & "Error" & ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Opens a full colour dialog seeded with the current remarks text colour. On OK the colour is
    ''' kept as QSL_R_TextBox3's BackColor, which Paint uses for the text brush, and the Text shows
    ''' it as "R,G,B", e.g. pure red gives "255,0,0". The box is repainted whether or not the dialog
    ''' was cancelled.
    ''' </summary>
    Private Sub QSLRem_Font_Color_Click(sender As Object, e As EventArgs)

        Try

            Using Color_Dialog1 = New ColorDialog()

                With Color_Dialog1

                    .AllowFullOpen = True
                    .FullOpen = True
                    .Color = QSL_R_TextBox3.BackColor

                End With

                If Color_Dialog1.ShowDialog() = DialogResult.OK Then

                    QSL_R_TextBox3.BackColor = Color_Dialog1.Color


                    Dim rgb = Color_Dialog1.Color

                    Dim R_G_B As String = rgb.R & "," & rgb.G & "," & rgb.B

                    QSL_R_TextBox3.Text = R_G_B

                End If

                QSLRem_PictureBox1.Invalidate()
                QSLRem_PictureBox1.BringToFront()


            End Using

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Works like the text-colour handler, but sets the halo colour held in QSL_R_TextBox9, which
    ''' Paint uses for the shadow brush.
    ''' </summary>
    Private Sub QSLRem_Waku_Color_Click(sender As Object, e As EventArgs)

        Try

            Using Color_Dialog1 = New ColorDialog()

                With Color_Dialog1

                    .AllowFullOpen = True
                    .FullOpen = True
                    .Color = QSL_R_TextBox9.BackColor

                End With

                If Color_Dialog1.ShowDialog() = DialogResult.OK Then

                    QSL_R_TextBox9.BackColor = Color_Dialog1.Color


                    Dim rgb = Color_Dialog1.Color

                    Dim R_G_B As String = rgb.R & "," & rgb.G & "," & rgb.B

                    QSL_R_TextBox9.Text = R_G_B

                End If

                QSLRem_PictureBox1.Invalidate()
                QSLRem_PictureBox1.BringToFront()


            End Using

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Raises the remarks halo radius by one, up to 5. The checks run from 4 down to 0 so that one
    ''' click matches at most once. Testing 0 first would turn 0 into 1, the next test would then
    ''' see 1, and a single click would climb all the way to 5. A value outside 0 to 4 matches
    ''' nothing and is left as it is.
    ''' </summary>
    Private Sub QSLRem_Waku_P_Click(sender As Object, e As EventArgs)

        If QSL_R_NumericUpDown1.Value = 4 Then

            QSL_R_NumericUpDown1.Value = 5

        End If
        If QSL_R_NumericUpDown1.Value = 3 Then

            QSL_R_NumericUpDown1.Value = 4

        End If

        If QSL_R_NumericUpDown1.Value = 2 Then

            QSL_R_NumericUpDown1.Value = 3

        End If

        If QSL_R_NumericUpDown1.Value = 1 Then

            QSL_R_NumericUpDown1.Value = 2

        End If

        If QSL_R_NumericUpDown1.Value = 0 Then

            QSL_R_NumericUpDown1.Value = 1

        End If

        QSLRem_PictureBox1.Invalidate()
        QSLRem_PictureBox1.BringToFront()

    End Sub

    ''' <summary>
    ''' Lowers the radius by one, down to 0, testing in ascending order for the same reason: 3
    ''' becomes 2 at the third test, and the tests for 4 and 5 then find nothing. Descending order
    ''' would keep lowering the value within one click. A value outside 1 to 5 matches nothing and
    ''' is left as it is.
    ''' </summary>
    Private Sub QSLRem_Waku_M_Click(sender As Object, e As EventArgs)

        If QSL_R_NumericUpDown1.Value = 1 Then

            QSL_R_NumericUpDown1.Value = 0

        End If
        If QSL_R_NumericUpDown1.Value = 2 Then

            QSL_R_NumericUpDown1.Value = 1

        End If

        If QSL_R_NumericUpDown1.Value = 3 Then

            QSL_R_NumericUpDown1.Value = 2

        End If

        If QSL_R_NumericUpDown1.Value = 4 Then

            QSL_R_NumericUpDown1.Value = 3

        End If

        If QSL_R_NumericUpDown1.Value = 5 Then

            QSL_R_NumericUpDown1.Value = 4

        End If

        QSLRem_PictureBox1.Invalidate()
        QSLRem_PictureBox1.BringToFront()

    End Sub

    ''' <summary>
    ''' Same drawing scheme for the QTH line, with the QSL_J_ controls for styling. It is placed at
    ''' QSL_JCC1X/QSL_JCC1Y in a 350x20 box.
    ''' </summary>
    Private Sub QTH_PictureBox1_Paint(sender As Object, e As PaintEventArgs) Handles QTH_PictureBox1.Paint
        Try

            ' Declare variables and assign values.
            Dim TenString As String = ""

            If QTH_RadioButton1.Checked Then

                TenString = QTH_TextBox1.Text

            End If

            If QTH_RadioButton2.Checked Then

                TenString = QTH_TextBox2.Text

            End If

            QTH_PictureBox1.Width = 350
            QTH_PictureBox1.Height = 20

            QTH_PictureBox1.Location = New Point(QSL_JCC1X, QSL_JCC1Y)

            Dim FontSytle As FontStyle = FontStyle.Regular
            Dim FontName As String = QSL_J_TextBox1.Text
            Dim FontSize As Single
            If Not Single.TryParse(QSL_J_TextBox2.Text, FontSize) OrElse FontSize <= 0 Then Exit Sub
            Dim myFont_Base As New Font(FontName, FontSize, FontStyle.Regular)
            Dim myBrush As New SolidBrush(QSL_J_TextBox3.BackColor)

            If QSL_J_TextBox4.Text = "True" Then
                FontSytle = FontSytle Or FontStyle.Bold
            Else
                FontSytle = FontSytle And (Not FontStyle.Bold)
            End If

            If QSL_J_TextBox5.Text = "True" Then
                FontSytle = FontSytle Or FontStyle.Italic
            Else
                FontSytle = FontSytle And (Not FontStyle.Italic)
            End If

            If QSL_J_TextBox6.Text = "True" Then
                FontSytle = FontSytle Or FontStyle.Underline
            Else
                FontSytle = FontSytle And (Not FontStyle.Underline)
            End If

            ' The QTH halo radius is stepped by the QSLJCC_Waku_P and QSLJCC_Waku_M menu items,
            ' which keep it within 0 to 3.
            Dim Shodou_JCC As Integer = Convert.ToInt32(QSL_J_NumericUpDown1.Value)  'QSLの濃さ

            Dim Shodou_JCC_R = 0
            Dim MyBrush_JCC As New SolidBrush(QSL_J_TextBox9.BackColor) '影の色の作成

            'Sample 5: Displaying with an offset to create a drop shadow effect
            e.Graphics.TextRenderingHint = Drawing.Text.TextRenderingHint.AntiAlias
            ' Create font and brush.

            Using myFont As New Font(FontName, FontSize, FontSytle)

                ' Draw shadow effect.
                For i = -Shodou_JCC To +Shodou_JCC
                    For j = -Shodou_JCC To +Shodou_JCC
                        ' As in the remarks area, the halo is centred on (0, 0), so its left and
                        ' upper parts fall outside the box.
                        e.Graphics.DrawString(TenString, myFont, MyBrush_JCC, i, j)
                    Next
                Next


                ' Draw final string.
                e.Graphics.DrawString(TenString, myFont, myBrush, Shodou_JCC_R, Shodou_JCC_R)


            End Using

            Dim Myfont_x As New Font(FontName, FontSize)

            ' Image 形式の QSL_J_Bitmap を作成
            Dim QSL_J_Bitmap As New Bitmap(500, 375)

            '文字列の描画に関する設定を表す StringFormat の作成
            Dim sf As New StringFormat()

            Dim DText_width As Integer = 1024
            Dim graphics_QSL_J As Graphics =
            Graphics.FromImage(QSL_J_Bitmap)


            graphics_QSL_J.DrawString(TenString, Myfont_x, System.Drawing.Brushes.Black,
                             0, 0, sf)

            Dim kyoyou_QSL_J As System.Drawing.SizeF = graphics_QSL_J.MeasureString(TenString, Myfont_x, DText_width, sf)
            graphics_QSL_J.Dispose() : QSL_J_Bitmap.Dispose() : sf.Dispose() : myFont_Base.Dispose() : Myfont_x.Dispose() : myBrush.Dispose() : MyBrush_JCC.Dispose()

        Catch ex As Exception

            MessageBox.Show("QTH_PictureBox1_Paint_DATE " & vbCrLf & "Error" & ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Same grab-point and shared-menu handling as the other boxes, here with the QSLJCC menu
    ''' items.
    ''' </summary>
    Private Sub QTH_PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles QTH_PictureBox1.MouseDown

        Try
            If e.Button = Windows.Forms.MouseButtons.Left Then

                'マウスを押したとき、PictureBox1内でのマウスの座標を記憶しとく
                QTH_PictureBox1_NewSize = New Size(e.X + 0, e.Y + 0)

            End If

            '右クリック　文字色 枠色等
            If e.Button = Windows.Forms.MouseButtons.Right Then
                ContextMenuStrip1.Items.Clear()

                ContextMenuStrip1.Items.AddRange(New ToolStripItem() {
QSLJCC_Font_Color, QSLJCC_Waku_Color, QSLJCC_Waku_P, QSLJCC_Waku_M})

                QTH_PictureBox1.ContextMenuStrip = ContextMenuStrip1

            End If

        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Saves the dropped position into QSL_JCC1X/QSL_JCC1Y and repaints the box on top. Failures
    ''' here are ignored.
    ''' </summary>
    Private Sub QTH_PictureBox1_MouseUP(sender As Object, e As MouseEventArgs) Handles QTH_PictureBox1.MouseUp

        Try
            QSL_JCC1X = QTH_PictureBox1.Location.X
            QSL_JCC1Y = QTH_PictureBox1.Location.Y

            QTH_PictureBox1.Location = New Point(QSL_JCC1X, QSL_JCC1Y)

            QTH_PictureBox1.Invalidate()
            QTH_PictureBox1.BringToFront()


        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Drags the box like the others, saving the position on each move. Unlike the remarks box, it
    ''' also repaints and raises itself on every move, so the text is redrawn as it follows the
    ''' cursor.
    ''' </summary>
    Private Sub QTH_PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles QTH_PictureBox1.MouseMove

        Try

            'マウスのドラッグで移動
            If e.Button = Windows.Forms.MouseButtons.Left Then
                'PictureBox1（sender）の座標をマウスの座標に合わせる
                DirectCast(sender, PictureBox).Location = Me.PointToClient(Cursor.Position) - QTH_PictureBox1_NewSize

                QSL_JCC1X = QTH_PictureBox1.Location.X
                QSL_JCC1Y = QTH_PictureBox1.Location.Y

                QTH_PictureBox1.Location = New Point(QSL_JCC1X, QSL_JCC1Y)

                QTH_PictureBox1.Invalidate()
                QTH_PictureBox1.BringToFront()


            End If

        Catch ex As Exception
            MessageBox.Show("QTH_PictureBox1_Mouse_Move" & vbCrLf & "Error" & ex.Message)

        End Try


    End Sub

    ''' <summary>
    ''' Picks the QTH halo colour. On OK it is kept as QSL_J_TextBox9's BackColor for the shadow
    ''' brush and shown as "R,G,B" text. The box repaints even if the dialog is cancelled.
    ''' </summary>
    Private Sub QSLJCC_Waku_Color_Click(sender As Object, e As EventArgs)

        Try

            Using Color_Dialog1 = New ColorDialog()

                With Color_Dialog1

                    .AllowFullOpen = True
                    .FullOpen = True
                    .Color = QSL_J_TextBox9.BackColor

                End With

                If Color_Dialog1.ShowDialog() = DialogResult.OK Then

                    QSL_J_TextBox9.BackColor = Color_Dialog1.Color


                    Dim rgb = Color_Dialog1.Color

                    Dim R_G_B As String = rgb.R & "," & rgb.G & "," & rgb.B

                    QSL_J_TextBox9.Text = R_G_B

                End If

                QTH_PictureBox1.Invalidate()
                QTH_PictureBox1.BringToFront()


            End Using

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Picks the QTH text colour the same way, storing it in QSL_J_TextBox3, whose BackColor Paint
    ''' uses for the main text brush.
    ''' </summary>
    Private Sub QSLJCC_Font_Color_Click(sender As Object, e As EventArgs)

        Try

            Using Color_Dialog1 = New ColorDialog()

                With Color_Dialog1

                    .AllowFullOpen = True
                    .FullOpen = True
                    .Color = QSL_J_TextBox3.BackColor

                End With

                If Color_Dialog1.ShowDialog() = DialogResult.OK Then

                    QSL_J_TextBox3.BackColor = Color_Dialog1.Color


                    Dim rgb = Color_Dialog1.Color

                    Dim R_G_B As String = rgb.R & "," & rgb.G & "," & rgb.B

                    QSL_J_TextBox3.Text = R_G_B

                End If

                QTH_PictureBox1.Invalidate()
                QTH_PictureBox1.BringToFront()


            End Using

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Raises the QTH halo radius by one, up to 3. The checks go from 2 down to 0 so that a click
    ''' increments only once, and any value outside 0 to 2 is left unchanged.
    ''' </summary>
    Private Sub QSLJCC_Waku_P_Click(sender As Object, e As EventArgs)

        Try


            If QSL_J_NumericUpDown1.Value = 2 Then

                QSL_J_NumericUpDown1.Value = 3

            End If

            If QSL_J_NumericUpDown1.Value = 1 Then

                QSL_J_NumericUpDown1.Value = 2

            End If

            If QSL_J_NumericUpDown1.Value = 0 Then

                QSL_J_NumericUpDown1.Value = 1

            End If

            QTH_PictureBox1.Invalidate()
            QTH_PictureBox1.BringToFront()

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Lowers the QTH halo radius by one, down to 0. The checks go from 1 up to 3 so that a lowered
    ''' value is not matched again within the same click, and any value outside 1 to 3 is left
    ''' unchanged.
    ''' </summary>
    Private Sub QSLJCC_Waku_M_Click(sender As Object, e As EventArgs)

        Try

            If QSL_J_NumericUpDown1.Value = 1 Then

                QSL_J_NumericUpDown1.Value = 0

            End If
            If QSL_J_NumericUpDown1.Value = 2 Then

                QSL_J_NumericUpDown1.Value = 1

            End If

            If QSL_J_NumericUpDown1.Value = 3 Then

                QSL_J_NumericUpDown1.Value = 2

            End If

            QTH_PictureBox1.Invalidate()
            QTH_PictureBox1.BringToFront()


        Catch ex As Exception

        End Try

    End Sub

End Class
