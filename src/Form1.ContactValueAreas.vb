' Draws the strings of QSL_TextBox11 to QSL_TextBox15 as outlined text, each in its own picture
' box (boxes 11 to 15), and lets the user drag those boxes around the form as one group. The
' shared fields QSL_M1X and QSL_M1Y hold the group's anchor point. Each Paint handler sizes its
' box and places it at a fixed offset from that anchor, and QSL_PictureBoxM1 is placed at the
' anchor itself. A drag runs in three steps: MouseDown stores where inside the box the button went
' down, MouseMove moves the box under the cursor and works the anchor back out by subtracting that
' box's offset, and Refresh repaints the form so every Paint handler re-places its own box. Font
' name, size, style flags, text colour, outline colour and thickness are read from the QSL_F_
' controls on each repaint, and a right-click fills ContextMenuStrip1 with the same four items and
' attaches it to the clicked box.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' With the left button held, box 5 follows the cursor, and the anchor is derived from it using
    ''' box 5's own offset of (320, 3), which puts it 25 pixels higher than the row of boxes at Y
    ''' offset 28. QSL_PictureBox5_NewSize must already hold the grab point inside box 5 for the box
    ''' to track the cursor.
    ''' </summary>
    Private Sub QSL_PictureBox5_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles QSL_PictureBox5.MouseMove
        Try
            With CType(sender, PictureBox)
                If e.Button = Windows.Forms.MouseButtons.Left Then
                    ' Cursor.Position is in screen coordinates and is converted to the form's
                    ' client space; e.X and e.Y are not used because they are relative to the box,
                    ' which is itself moving.
                    .Location = PointToClient(Cursor.Position) - QSL_PictureBox5_NewSize
                    ' Example: a grab point of (12, 6) and the cursor at client (400, 150) put the
                    ' box at (388, 144), giving an anchor of (68, 141).
                    QSL_M1X = QSL_PictureBox5.Location.X - 320
                    QSL_M1Y = QSL_PictureBox5.Location.Y - 3
                    QSL_PictureBoxM1.Location = New Point(QSL_M1X, QSL_M1Y)
                    ' Refresh repaints the form and its children at once, and each Paint handler
                    ' re-places its box from the new anchor, so the rest of the group follows the
                    ' dragged box.
                    Refresh()
                End If
            End With
        Catch ex As Exception
            ' An error during a move, such as a sender that is not a PictureBox, is shown in a
            ' message box rather than stopping the drag handler.
            MessageBox.Show("QSL_PictureBox5_Mouse_Move" & vbCrLf & "Error" & ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Paints box 11 as outlined text: the text is drawn in the outline colour at every offset of a
    ''' square around the origin, then once in the text colour at the origin. The box is resized and
    ''' re-placed on each paint, so its position always follows QSL_M1X and QSL_M1Y.
    ''' </summary>
    Private Sub QSL_PictureBox11_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles QSL_PictureBox11.Paint
        Try

            ' Because the size is set on each paint, any other change to box 11's size is undone
            ' at the next repaint.
            QSL_PictureBox11.Width = 85
            QSL_PictureBox11.Height = 20

            ' Offset (1, 28) from the anchor; box 11's MouseUP and MouseMove subtract the same
            ' numbers, and the two must stay equal or the group shifts on every drag. An anchor of
            ' (100, 50) puts the box at (101, 78).
            QSL_PictureBox11.Location = New Point(QSL_M1X + 1, QSL_M1Y + 28)

            Dim qslrsty As System.Drawing.FontStyle
            qslrsty = Drawing.FontStyle.Regular
            ' The font family name is used exactly as typed; the size and location above are
            ' already applied before the guard below can exit.
            Dim name As String = QSL_F_TextBox1.Text
            ' Empty or non-numeric text, or a size of zero or less, which the Font constructor
            ' rejects, draws nothing; a message box from Paint would come back with every repaint.
            Dim size As Single
            If Not Single.TryParse(QSL_F_TextBox2.Text, size) OrElse size <= 0 Then Exit Sub
            Dim qslfont As New Drawing.Font(name, size, qslrsty)
            ' The text colour comes from the background colour of QSL_F_TextBox3, not from its
            ' text.
            Dim cls As New SolidBrush(QSL_F_TextBox3.BackColor)

            ' Each style flag is on only when its text box holds exactly "True". The comparison is
            ' case-sensitive, so "true" or an empty box leaves the flag off.
            If QSL_F_TextBox4.Text = "True" Then
                qslrsty = qslrsty Or FontStyle.Bold
            Else
                qslrsty = qslrsty And (Not FontStyle.Bold)
            End If

            If QSL_F_TextBox5.Text = "True" Then
                qslrsty = qslrsty Or FontStyle.Italic
            Else
                qslrsty = qslrsty And (Not FontStyle.Italic)
            End If

            If QSL_F_TextBox6.Text = "True" Then
                qslrsty = qslrsty Or FontStyle.Underline
            Else
                qslrsty = qslrsty And (Not FontStyle.Underline)
            End If

            ' Convert.ToInt32 rounds the Decimal to the nearest integer, and halves go to the even
            ' neighbour, so 2.5 becomes 2.
            Dim thic As Integer = Convert.ToInt32(QSL_F_NumericUpDown1.Value)

            Dim x As Integer = 0
            Dim y As Integer = 0

            ' The outline colour likewise comes from the BackColor of QSL_F_TextBox9.
            Dim cls_haikei As New SolidBrush(QSL_F_TextBox9.BackColor)

            ' Anti-aliasing applies to every DrawString call on this Graphics for the rest of this
            ' paint.
            e.Graphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias

            ' drawFont is created after the style flags are set, so it carries bold, italic and
            ' underline, and it is the font used for both the outline and the text.
            Using drawFont = New Drawing.Font(name, size, qslrsty)
                'NumericUpDown1.Value = 2 のとき・・・
                ' y        加工する文字
                '-2 22222 Color 描画する座標
                '-1 22222
                ' 0 22022 haikei
                ' 1 22222
                ' 2 22222
                '  -2-1012
                For j As Integer = -thic To thic
                    ' The loops draw (2 × thic + 1)² copies, for example 9 for thic = 1 and 49 for
                    ' thic = 3, so drawing cost grows with the square of the thickness. With thic
                    ' = 0 the single copy at (0, 0) is covered by the text colour and no outline
                    ' shows; a negative value makes both loops run zero times.
                    For k As Integer = -thic To thic
                        e.Graphics.DrawString(QSL_TextBox11.Text, drawFont, cls_haikei, j, k)
                    Next
                Next
                ' Drawn last so that the text colour lies on top of every outline copy.
                e.Graphics.DrawString(QSL_TextBox11.Text, drawFont, cls, x, y)
            End Using

            'EM文字列を描画するとき、フォントの幅を設定します
            Dim gFont As New Drawing.Font(name, size)
            Dim bmp As New Bitmap(500, 375)
            '描画先とするImageオブジェクトを作成する
            Dim sf As New StringFormat
            Dim gWidth As Integer = 0
            gWidth = 1024

            'ImageオブジェクトのGraphicsオブジェクトを作成する
            Dim g As Graphics = Graphics.FromImage(bmp)
            'DrawStringメソッドで描画する
            g.DrawString(QSL_TextBox11.Text, gFont, Brushes.Black, 0, 0, sf)
            '文字列を表示するのに必要な幅と高さを取得する
            Dim size1 As SizeF = g.MeasureString(QSL_TextBox11.Text, gFont, gWidth, sf)
            ' drawFont is not in this list because its Using block has already disposed it.
            g.Dispose() : bmp.Dispose() : sf.Dispose() : qslfont.Dispose() : gFont.Dispose() : cls.Dispose() : cls_haikei.Dispose()

        Catch ex As Exception
            ' The first line of the message names the box, which tells apart errors from the five
            ' nearly identical Paint handlers.
            MessageBox.Show("QSL_PictureBox11_Paint_DATE " & vbCrLf & "Error" & ex.Message)
        End Try
    End Sub


    '+++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub QSL_PictureBox11_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles QSL_PictureBox11.MouseDown
        Try
            ' The grab point is stored as a Size so that MouseMove can subtract it directly from a
            ' Point; a press at (12, 6) keeps that pixel of the box under the cursor during the
            ' drag.
            If e.Button = Windows.Forms.MouseButtons.Left Then
                QSL_PictureBox11_NewSize = New Size(e.X + 0, e.Y + 0)
            End If
            ' On each right press, ContextMenuStrip1 is emptied and refilled with the same four
            ' items, so they are never added twice. The strip is then attached to box 11 as its
            ' context menu. Errors in this handler are swallowed without a message.
            If e.Button = Windows.Forms.MouseButtons.Right Then
                ContextMenuStrip1.Items.Clear()
                ContextMenuStrip1.Items.AddRange(New ToolStripItem() {QSL_Font_Color, QSL_Waku_Color, QSL_Waku_P, QSL_Waku_M})
                QSL_PictureBox11.ContextMenuStrip = ContextMenuStrip1
            End If
        Catch ex As System.Exception
        End Try
    End Sub

    '+++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub QSL_PictureBox11_MouseUP(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles QSL_PictureBox11.MouseUp
        ' MouseUP runs for any button and rebuilds the anchor from where box 11 now sits,
        ' subtracting the (1, 28) its Paint handler adds; a box at (101, 78) gives an anchor of
        ' (100, 50).
        Try

            QSL_M1X = QSL_PictureBox11.Location.X - 1
            QSL_M1Y = QSL_PictureBox11.Location.Y - 28
            QSL_PictureBoxM1.Location = New Point(QSL_M1X, QSL_M1Y)
            ' The final repaint settles every box at its offset from the final anchor.
            Refresh()
        Catch ex As System.Exception

        End Try
    End Sub

    '+++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub QSL_PictureBox11_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles QSL_PictureBox11.MouseMove
        Try
            ' CType throws for a sender that is not a PictureBox, and the Catch below handles it.
            With CType(sender, PictureBox)
                If e.Button = Windows.Forms.MouseButtons.Left Then
                    ' Uses the same drag rule as box 5, but subtracts box 11's grab point recorded
                    ' in MouseDown.
                    .Location = PointToClient(Cursor.Position) - QSL_PictureBox11_NewSize
                    QSL_M1X = QSL_PictureBox11.Location.X - 1
                    QSL_M1Y = QSL_PictureBox11.Location.Y - 28
                    QSL_PictureBoxM1.Location = New Point(QSL_M1X, QSL_M1Y)
                    Refresh()
                End If
            End With
        Catch ex As Exception
            MessageBox.Show("QSL_PictureBox11_Mouse_Move" & vbCrLf & "Error" & ex.Message)
        End Try
    End Sub


    '12:23
    '+++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub QSL_PictureBox12_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles QSL_PictureBox12.Paint
        ' Uses the same outline drawing as box 11, but for QSL_TextBox12's text in a 60 by 20 box.
        Try

            QSL_PictureBox12.Width = 60
            QSL_PictureBox12.Height = 20

            ' Offset (90, 28), matching what box 12's MouseUP and MouseMove subtract. Box 11
            ' covers X offsets 1 to 86 (1 + 85), so box 12 starts 4 pixels after it.
            QSL_PictureBox12.Location = New Point(QSL_M1X + 90, QSL_M1Y + 28)

            Dim qslrsty As System.Drawing.FontStyle
            qslrsty = Drawing.FontStyle.Regular
            Dim name As String = QSL_F_TextBox1.Text
            Dim size As Single
            ' An early exit here still leaves box 12 sized and placed, because those lines run
            ' first.
            If Not Single.TryParse(QSL_F_TextBox2.Text, size) OrElse size <= 0 Then Exit Sub
            Dim qslfont As New Drawing.Font(name, size, qslrsty)
            Dim cls As New SolidBrush(QSL_F_TextBox3.BackColor)

            If QSL_F_TextBox4.Text = "True" Then
                qslrsty = qslrsty Or FontStyle.Bold
            Else
                qslrsty = qslrsty And (Not FontStyle.Bold)
            End If

            If QSL_F_TextBox5.Text = "True" Then
                qslrsty = qslrsty Or FontStyle.Italic
            Else
                qslrsty = qslrsty And (Not FontStyle.Italic)
            End If

            If QSL_F_TextBox6.Text = "True" Then
                qslrsty = qslrsty Or FontStyle.Underline
            Else
                qslrsty = qslrsty And (Not FontStyle.Underline)
            End If

            ' This value sets both how far the outline spreads and how many copies are drawn
            ' below.
            Dim thic As Integer = Convert.ToInt32(QSL_F_NumericUpDown1.Value)

            Dim x As Integer = 0
            Dim y As Integer = 0

            Dim cls_haikei As New SolidBrush(QSL_F_TextBox9.BackColor)

            e.Graphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias

            Using drawFont = New Drawing.Font(name, size, qslrsty)
                For j As Integer = -thic To thic
                    For k As Integer = -thic To thic
                        ' For thic = 2, this runs 25 times, covering offsets -2 to 2 on each axis.
                        e.Graphics.DrawString(QSL_TextBox12.Text, drawFont, cls_haikei, j, k)
                    Next
                Next
                ' The text colour is drawn over the 25 (or (2 × thic + 1)²) outline copies.
                e.Graphics.DrawString(QSL_TextBox12.Text, drawFont, cls, x, y)
            End Using

            'EM文字列を描画するとき、フォントの幅を設定します
            Dim gFont As New Drawing.Font(name, size)
            Dim bmp As New Bitmap(500, 375)
            '描画先とするImageオブジェクトを作成する
            Dim sf As New StringFormat
            Dim gWidth As Integer = 0
            gWidth = 1024

            'ImageオブジェクトのGraphicsオブジェクトを作成する
            Dim g As Graphics = Graphics.FromImage(bmp)
            'DrawStringメソッドで描画する
            g.DrawString(QSL_TextBox12.Text, gFont, Brushes.Black, 0, 0, sf)
            '文字列を表示するのに必要な幅と高さを取得する
            Dim size1 As SizeF = g.MeasureString(QSL_TextBox12.Text, gFont, gWidth, sf)
            ' Frees the GDI+ objects created with New; the Using font is not listed because it is
            ' already disposed.
            g.Dispose() : bmp.Dispose() : sf.Dispose() : qslfont.Dispose() : gFont.Dispose() : cls.Dispose() : cls_haikei.Dispose()

        Catch ex As Exception
            MessageBox.Show("QSL_PictureBox12_Paint_TIME 23:23  " & vbCrLf & "Error" & ex.Message)
        End Try
    End Sub

    '+++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub QSL_PictureBox12_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles QSL_PictureBox12.MouseDown
        Try
            If e.Button = Windows.Forms.MouseButtons.Left Then
                ' The grab point inside box 12 is what MouseMove later subtracts from the cursor
                ' position.
                QSL_PictureBox12_NewSize = New Size(e.X + 0, e.Y + 0)
            End If
            If e.Button = Windows.Forms.MouseButtons.Right Then  'QSL for 12:23
                ' Box 12 gets the same four menu items; clearing first detaches them from
                ' whichever box last received them.
                ContextMenuStrip1.Items.Clear()
                ContextMenuStrip1.Items.AddRange(New ToolStripItem() {QSL_Font_Color, QSL_Waku_Color, QSL_Waku_P, QSL_Waku_M})
                QSL_PictureBox12.ContextMenuStrip = ContextMenuStrip1
            End If
        Catch ex As System.Exception
        End Try
    End Sub

    '+++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub QSL_PictureBox12_MouseUP(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles QSL_PictureBox12.MouseUp
        Try

            ' Example: box 12 at (190, 78) gives an anchor of (100, 50), the same anchor box 11 at
            ' (101, 78) gives, so the row stays aligned.
            QSL_M1X = QSL_PictureBox12.Location.X - 90
            QSL_M1Y = QSL_PictureBox12.Location.Y - 28
            QSL_PictureBoxM1.Location = New Point(QSL_M1X, QSL_M1Y)
            Refresh()
        Catch ex As System.Exception

        End Try
    End Sub


    '++++++++++++++++++++++++++++++++++++++++++++++++++ MAE
    Private Sub QSL_PictureBox12_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles QSL_PictureBox12.MouseMove
        Try
            With CType(sender, PictureBox)
                If e.Button = Windows.Forms.MouseButtons.Left Then
                    ' Dragging box 12 moves it under the cursor; its new position, less (90, 28),
                    ' becomes the anchor for the whole group.
                    .Location = PointToClient(Cursor.Position) - QSL_PictureBox12_NewSize
                    QSL_M1X = QSL_PictureBox12.Location.X - 90
                    QSL_M1Y = QSL_PictureBox12.Location.Y - 28
                    QSL_PictureBoxM1.Location = New Point(QSL_M1X, QSL_M1Y)
                    ' Repaints at once so that boxes 11, 13, 14 and 15 move with box 12 during the
                    ' drag.
                    Refresh()
                End If
            End With
        Catch ex As Exception
            MessageBox.Show("QSL_PictureBox12_Mouse_Move" & vbCrLf & "Error" & ex.Message)
        End Try
    End Sub

    '+++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub QSL_PictureBox13_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles QSL_PictureBox13.Paint
        Try

            ' Box 13 is 55 by 20; its size and position are reset on every repaint, like the other
            ' boxes.
            QSL_PictureBox13.Width = 55
            QSL_PictureBox13.Height = 20

            ' Offset (155, 28); box 12 ends at 90 + 60 = 150, which leaves a 5 pixel gap before
            ' box 13.
            QSL_PictureBox13.Location = New Point(QSL_M1X + 155, QSL_M1Y + 28)

            Dim qslrsty As System.Drawing.FontStyle
            qslrsty = Drawing.FontStyle.Regular
            Dim name As String = QSL_F_TextBox1.Text
            Dim size As Single
            ' An empty or non-numeric size leaves box 13 placed but blank.
            If Not Single.TryParse(QSL_F_TextBox2.Text, size) OrElse size <= 0 Then Exit Sub
            Dim qslfont As New Drawing.Font(name, size, qslrsty)
            Dim cls As New SolidBrush(QSL_F_TextBox3.BackColor)

            If QSL_F_TextBox4.Text = "True" Then
                qslrsty = qslrsty Or FontStyle.Bold
            Else
                qslrsty = qslrsty And (Not FontStyle.Bold)
            End If

            If QSL_F_TextBox5.Text = "True" Then
                qslrsty = qslrsty Or FontStyle.Italic
            Else
                qslrsty = qslrsty And (Not FontStyle.Italic)
            End If

            If QSL_F_TextBox6.Text = "True" Then
                qslrsty = qslrsty Or FontStyle.Underline
            Else
                qslrsty = qslrsty And (Not FontStyle.Underline)
            End If

            ' This thickness is read from the same control as for the other boxes, so all five
            ' outlines always share one thickness.
            Dim thic As Integer = Convert.ToInt32(QSL_F_NumericUpDown1.Value)

            Dim x As Integer = 0
            Dim y As Integer = 0

            Dim cls_haikei As New SolidBrush(QSL_F_TextBox9.BackColor)

            e.Graphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias

            Using drawFont = New Drawing.Font(name, size, qslrsty)
                'NumericUpDown1.Value = 2 のとき・・・
                ' y        加工する文字
                '-2 22222 Color 描画する座標
                '-1 22222
                ' 0 22022 haikei
                ' 1 22222
                ' 2 22222
                '  -2-1012
                For j As Integer = -thic To thic
                    For k As Integer = -thic To thic
                        ' Each outline copy is shifted by (j, k) from the box's top-left corner;
                        ' copies at negative offsets are clipped at the box edge.
                        e.Graphics.DrawString(QSL_TextBox13.Text, drawFont, cls_haikei, j, k)
                    Next
                Next
                ' The text colour is drawn at (0, 0) over the outline.
                e.Graphics.DrawString(QSL_TextBox13.Text, drawFont, cls, x, y)
            End Using

            'EM文字列を描画するとき、フォントの幅を設定します
            Dim gFont As New Drawing.Font(name, size)
            Dim bmp As New Bitmap(500, 375)
            '描画先とするImageオブジェクトを作成する
            Dim sf As New StringFormat
            Dim gWidth As Integer = 0
            gWidth = 1024

            'ImageオブジェクトのGraphicsオブジェクトを作成する
            Dim g As Graphics = Graphics.FromImage(bmp)
            'DrawStringメソッドで描画する
            g.DrawString(QSL_TextBox13.Text, gFont, Brushes.Black, 0, 0, sf)
            '文字列を表示するのに必要な幅と高さを取得する
            Dim size1 As SizeF = g.MeasureString(QSL_TextBox13.Text, gFont, gWidth, sf)
            g.Dispose() : bmp.Dispose() : sf.Dispose() : qslfont.Dispose() : gFont.Dispose() : cls.Dispose() : cls_haikei.Dispose()

        Catch ex As Exception
            ' The message names box 13 so its errors can be told apart from the other Paint
            ' handlers.
            MessageBox.Show("QSL_PictureBox13_Paint_+15dB " & vbCrLf & "Error" & ex.Message)
        End Try
    End Sub

    '+++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub QSL_PictureBox13_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles QSL_PictureBox13.MouseDown
        Try
            If e.Button = Windows.Forms.MouseButtons.Left Then
                ' This records the grab point for box 13's drags.
                QSL_PictureBox13_NewSize = New Size(e.X + 0, e.Y + 0)
            End If
            If e.Button = Windows.Forms.MouseButtons.Right Then
                ContextMenuStrip1.Items.Clear()
                ' The same four items are placed in the shared strip, which is then attached to
                ' box 13.
                ContextMenuStrip1.Items.AddRange(New ToolStripItem() {QSL_Font_Color, QSL_Waku_Color, QSL_Waku_P, QSL_Waku_M})
                QSL_PictureBox13.ContextMenuStrip = ContextMenuStrip1
            End If
        Catch ex As System.Exception
        End Try
    End Sub

    '+++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub QSL_PictureBox13_MouseUP(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles QSL_PictureBox13.MouseUp
        Try

            ' Subtracts box 13's offset (155, 28); a box at (255, 78) gives an anchor of (100,
            ' 50).
            QSL_M1X = QSL_PictureBox13.Location.X - 155
            QSL_M1Y = QSL_PictureBox13.Location.Y - 28
            QSL_PictureBoxM1.Location = New Point(QSL_M1X, QSL_M1Y)
            Refresh()
        Catch ex As System.Exception

        End Try
    End Sub


    '++++++++++++++++++++++++++++++++++++++++++++++++++ MAE
    Private Sub QSL_PictureBox13_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles QSL_PictureBox13.MouseMove
        Try
            With CType(sender, PictureBox)
                If e.Button = Windows.Forms.MouseButtons.Left Then
                    ' Drags box 13 the same way as the other boxes, using its own grab point.
                    .Location = PointToClient(Cursor.Position) - QSL_PictureBox13_NewSize
                    QSL_M1X = QSL_PictureBox13.Location.X - 155
                    QSL_M1Y = QSL_PictureBox13.Location.Y - 28
                    QSL_PictureBoxM1.Location = New Point(QSL_M1X, QSL_M1Y)
                    Refresh()
                End If
            End With
        Catch ex As Exception
            MessageBox.Show("QSL_PictureBox13_Mouse_Move" & vbCrLf & "Error" & ex.Message)
        End Try
    End Sub


    '+++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub QSL_PictureBox14_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles QSL_PictureBox14.Paint
        Try

            ' Offset (215, 28); box 13 ends at 155 + 55 = 210, which leaves a 5 pixel gap. Setting
            ' Location before the size makes no difference here, because only the top-left corner
            ' is placed.
            QSL_PictureBox14.Location = New Point(QSL_M1X + 215, QSL_M1Y + 28)
            QSL_PictureBox14.Width = 93
            QSL_PictureBox14.Height = 20

            Dim qslrsty As System.Drawing.FontStyle
            qslrsty = Drawing.FontStyle.Regular
            Dim name As String = QSL_F_TextBox1.Text
            Dim size As Single
            ' If this guard exits, box 14 is still moved and sized but shows nothing.
            If Not Single.TryParse(QSL_F_TextBox2.Text, size) OrElse size <= 0 Then Exit Sub
            Dim qslfont As New Drawing.Font(name, size, qslrsty)
            Dim cls As New SolidBrush(QSL_F_TextBox3.BackColor)

            If QSL_F_TextBox4.Text = "True" Then
                qslrsty = qslrsty Or FontStyle.Bold
            Else
                qslrsty = qslrsty And (Not FontStyle.Bold)
            End If

            If QSL_F_TextBox5.Text = "True" Then
                qslrsty = qslrsty Or FontStyle.Italic
            Else
                qslrsty = qslrsty And (Not FontStyle.Italic)
            End If

            If QSL_F_TextBox6.Text = "True" Then
                qslrsty = qslrsty Or FontStyle.Underline
            Else
                qslrsty = qslrsty And (Not FontStyle.Underline)
            End If

            ' This uses the same rounding of the NumericUpDown value as the other boxes.
            Dim thic As Integer = Convert.ToInt32(QSL_F_NumericUpDown1.Value)

            Dim x As Integer = 0
            Dim y As Integer = 0

            Dim cls_haikei As New SolidBrush(QSL_F_TextBox9.BackColor)

            e.Graphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias

            Using drawFont = New Drawing.Font(name, size, qslrsty)
                'NumericUpDown1.Value = 2 のとき・・・
                ' y        加工する文字
                '-2 22222 Color 描画する座標
                '-1 22222
                ' 0 22022 haikei
                ' 1 22222
                ' 2 22222
                '  -2-1012
                For j As Integer = -thic To thic
                    For k As Integer = -thic To thic
                        ' Outline copies of QSL_TextBox14's text in the QSL_F_TextBox9 colour.
                        e.Graphics.DrawString(QSL_TextBox14.Text, drawFont, cls_haikei, j, k)
                    Next
                Next
                ' The text colour is drawn last, at (0, 0), so it lies on top of the outline.
                e.Graphics.DrawString(QSL_TextBox14.Text, drawFont, cls, x, y)
            End Using

            'EM文字列を描画するとき、フォントの幅を設定します
            Dim gFont As New Drawing.Font(name, size)
            Dim bmp As New Bitmap(500, 375)
            '描画先とするImageオブジェクトを作成する
            Dim sf As New StringFormat
            Dim gWidth As Integer = 0
            gWidth = 1024

            'ImageオブジェクトのGraphicsオブジェクトを作成する
            Dim g As Graphics = Graphics.FromImage(bmp)
            'DrawStringメソッドで描画する
            g.DrawString(QSL_TextBox14.Text, gFont, Brushes.Black, 0, 0, sf)
            '文字列を表示するのに必要な幅と高さを取得する
            Dim size1 As SizeF = g.MeasureString(QSL_TextBox14.Text, gFont, gWidth, sf)
            g.Dispose() : bmp.Dispose() : sf.Dispose() : qslfont.Dispose() : gFont.Dispose() : cls.Dispose() : cls_haikei.Dispose()

        Catch ex As Exception
            ' The message names box 14.
            MessageBox.Show("QSL_PictureBox14_Paint_7.110MHz " & vbCrLf & "Error" & ex.Message)
        End Try
    End Sub

    '+++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub QSL_PictureBox14_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles QSL_PictureBox14.MouseDown
        Try
            If e.Button = Windows.Forms.MouseButtons.Left Then
                ' This stores the grab point for box 14's drags.
                QSL_PictureBox14_NewSize = New Size(e.X + 0, e.Y + 0)
            End If
            If e.Button = Windows.Forms.MouseButtons.Right Then
                ContextMenuStrip1.Items.Clear()
                ' The strip receives the same four items again and is then attached to box 14.
                ContextMenuStrip1.Items.AddRange(New ToolStripItem() {QSL_Font_Color, QSL_Waku_Color, QSL_Waku_P, QSL_Waku_M})
                QSL_PictureBox14.ContextMenuStrip = ContextMenuStrip1
            End If
        Catch ex As System.Exception
        End Try
    End Sub

    '+++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub QSL_PictureBox14_MouseUP(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles QSL_PictureBox14.MouseUp
        Try

            ' Subtracts (215, 28), the offset box 14's Paint handler adds.
            QSL_M1X = QSL_PictureBox14.Location.X - 215
            QSL_M1Y = QSL_PictureBox14.Location.Y - 28
            QSL_PictureBoxM1.Location = New Point(QSL_M1X, QSL_M1Y)
            Refresh()
        Catch ex As System.Exception

        End Try
    End Sub


    '++++++++++++++++++++++++++++++++++++++++++++++++++ MAE
    Private Sub QSL_PictureBox14_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles QSL_PictureBox14.MouseMove
        Try
            With CType(sender, PictureBox)
                If e.Button = Windows.Forms.MouseButtons.Left Then
                    ' The box keeps its grab point under the cursor, and the anchor is derived
                    ' from its new position.
                    .Location = PointToClient(Cursor.Position) - QSL_PictureBox14_NewSize
                    QSL_M1X = QSL_PictureBox14.Location.X - 215
                    QSL_M1Y = QSL_PictureBox14.Location.Y - 28
                    QSL_PictureBoxM1.Location = New Point(QSL_M1X, QSL_M1Y)
                    Refresh()
                End If
            End With
        Catch ex As Exception
            MessageBox.Show("QSL_PictureBox14_Mouse_Move" & vbCrLf & "Error" & ex.Message)
        End Try
    End Sub




    Private Sub QSL_PictureBox15_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles QSL_PictureBox15.Paint
        Try

            ' Box 15 is the narrowest of the five, at 45 by 20.
            QSL_PictureBox15.Width = 45
            QSL_PictureBox15.Height = 20

            ' The offset (325, 28) must match the one subtracted in MouseUP and MouseMove for
            ' box 15.
            QSL_PictureBox15.Location = New Point(QSL_M1X + 325, QSL_M1Y + 28)

            Dim qslrsty As System.Drawing.FontStyle
            qslrsty = Drawing.FontStyle.Regular
            Dim name As String = QSL_F_TextBox1.Text
            Dim size As Single
            ' An exit here still leaves box 15 placed at anchor + (325, 28); box 14 ends at 215 +
            ' 93 = 308, so the gap before box 15 is 17 pixels.
            If Not Single.TryParse(QSL_F_TextBox2.Text, size) OrElse size <= 0 Then Exit Sub
            Dim qslfont As New Drawing.Font(name, size, qslrsty)
            Dim cls As New SolidBrush(QSL_F_TextBox3.BackColor)

            If QSL_F_TextBox4.Text = "True" Then
                qslrsty = qslrsty Or FontStyle.Bold
            Else
                qslrsty = qslrsty And (Not FontStyle.Bold)
            End If

            If QSL_F_TextBox5.Text = "True" Then
                qslrsty = qslrsty Or FontStyle.Italic
            Else
                qslrsty = qslrsty And (Not FontStyle.Italic)
            End If

            If QSL_F_TextBox6.Text = "True" Then
                qslrsty = qslrsty Or FontStyle.Underline
            Else
                qslrsty = qslrsty And (Not FontStyle.Underline)
            End If

            ' This reads the same thickness as the other boxes, so the outline is the same width
            ' on all five.
            Dim thic As Integer = Convert.ToInt32(QSL_F_NumericUpDown1.Value)

            Dim x As Integer = 0
            Dim y As Integer = 0

            Dim cls_haikei As New SolidBrush(QSL_F_TextBox9.BackColor)

            e.Graphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias

            Using drawFont = New Drawing.Font(name, size, qslrsty)
                For j As Integer = -thic To thic
                    For k As Integer = -thic To thic
                        ' Outline copies of QSL_TextBox15's text, one for each (j, k) in the
                        ' square.
                        e.Graphics.DrawString(QSL_TextBox15.Text, drawFont, cls_haikei, j, k)
                    Next
                Next
                ' The text colour is drawn on top of the outline.
                e.Graphics.DrawString(QSL_TextBox15.Text, drawFont, cls, x, y)
            End Using

            'EM文字列を描画するとき、フォントの幅を設定します
            Dim gFont As New Drawing.Font(name, size)
            Dim bmp As New Bitmap(500, 375)
            '描画先とするImageオブジェクトを作成する
            Dim sf As New StringFormat
            Dim gWidth As Integer = 0
            gWidth = 1024

            'ImageオブジェクトのGraphicsオブジェクトを作成する
            Dim g As Graphics = Graphics.FromImage(bmp)
            'DrawStringメソッドで描画する
            g.DrawString(QSL_TextBox15.Text, gFont, Brushes.Black, 0, 0, sf)
            '文字列を表示するのに必要な幅と高さを取得する
            Dim size1 As SizeF = g.MeasureString(QSL_TextBox15.Text, gFont, gWidth, sf)
            ' Disposes the GDI+ objects created with New in this handler.
            g.Dispose() : bmp.Dispose() : sf.Dispose() : qslfont.Dispose() : gFont.Dispose() : cls.Dispose() : cls_haikei.Dispose()

        Catch ex As Exception
            ' The message names box 15.
            MessageBox.Show("QSL_PictureBox15_Paint_FT8 " & vbCrLf & "Error" & ex.Message)
        End Try
    End Sub

    '+++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub QSL_PictureBox15_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles QSL_PictureBox15.MouseDown
        Try
            If e.Button = Windows.Forms.MouseButtons.Left Then
                ' This stores the grab point used by box 15's MouseMove.
                QSL_PictureBox15_NewSize = New Size(e.X + 0, e.Y + 0)
            End If
            If e.Button = Windows.Forms.MouseButtons.Right Then
                ContextMenuStrip1.Items.Clear()
                ' The same four items are placed in the shared strip, which is attached to box 15.
                ContextMenuStrip1.Items.AddRange(New ToolStripItem() {QSL_Font_Color, QSL_Waku_Color, QSL_Waku_P, QSL_Waku_M})
                QSL_PictureBox15.ContextMenuStrip = ContextMenuStrip1
            End If
        Catch ex As System.Exception
        End Try
    End Sub

    '+++++++++++++++++++++++++++++++++++++++++++++++++++++
    Private Sub QSL_PictureBox15_MouseUP(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles QSL_PictureBox15.MouseUp
        Try

            ' Example: box 15 at (425, 78) gives an anchor of (100, 50).
            QSL_M1X = QSL_PictureBox15.Location.X - 325
            QSL_M1Y = QSL_PictureBox15.Location.Y - 28
            QSL_PictureBoxM1.Location = New Point(QSL_M1X, QSL_M1Y)
            Refresh()
        Catch ex As System.Exception

        End Try
    End Sub


    '++++++++++++++++++++++++++++++++++++++++++++++++++ MAE
    Private Sub QSL_PictureBox15_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles QSL_PictureBox15.MouseMove
        Try
            With CType(sender, PictureBox)
                If e.Button = Windows.Forms.MouseButtons.Left Then
                    ' The box is moved under the cursor, less the grab point, and the anchor is
                    ' derived using (325, 28).
                    .Location = PointToClient(Cursor.Position) - QSL_PictureBox15_NewSize
                    QSL_M1X = QSL_PictureBox15.Location.X - 325
                    QSL_M1Y = QSL_PictureBox15.Location.Y - 28
                    QSL_PictureBoxM1.Location = New Point(QSL_M1X, QSL_M1Y)
                    ' The repaint pulls boxes 11 to 14 into place next to the dragged box 15.
                    Refresh()
                End If
            End With
        Catch ex As Exception
            MessageBox.Show("QSL_PictureBox15_Mouse_Move" & vbCrLf & "Error" & ex.Message)
        End Try
    End Sub


End Class
