' Draws a small caption box whose text comes from QSLGL_TextBox1, outlined and styled from the
' QSL_F_ controls, and lets the user drag it around the form. Mouse down records where the box was
' grabbed on a left click, or attaches a four-item context menu on a right click. Mouse move then
' drags the box by that offset and copies its position into QSL_GL1X and QSL_GL1Y. Paint reads
' those two fields back to place the box, and mouse up stores the final position and repaints. A
' checkbox shows or hides the box.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '-------------------------------------(QSL_ System)------------------------------------------
#Region "(QSL_ System)"

    Private Sub QSLGL_PictureBox1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles QSLGL_PictureBox1.Paint
        Try
            '-------------------
            QSLGL_PictureBox1.Width = 120
            QSLGL_PictureBox1.Height = 20

            '-------------------

            QSLGL_PictureBox1.Location = New Point(QSL_GL1X, QSL_GL1Y)

            Dim QSL_F_Style As System.Drawing.FontStyle = FontStyle.Regular
            Dim QSL_F_NUM1 As String = (QSL_F_TextBox1.Text)
            ' Non-numeric size text, or a size of zero or less, draws nothing, rather than a
            ' message box that each repaint would show again.
            Dim QSL_F_NUM2 As Single
            If Not Single.TryParse(QSL_F_TextBox2.Text, QSL_F_NUM2) OrElse QSL_F_NUM2 <= 0 Then Exit Sub

            Dim myFont As System.Drawing.Font = New System.Drawing.Font(QSL_F_NUM1, QSL_F_NUM2, QSL_F_Style)
            Dim textColor As New SolidBrush(QSL_F_TextBox3.BackColor)

            ' Each flag box must hold exactly the text "True" to add its style, and any other text
            ' clears that bit. So bold, italic and underline are rebuilt from Regular on each
            ' paint.
            If QSL_F_TextBox4.Text = "True" Then
                QSL_F_Style = (QSL_F_Style Or FontStyle.Bold)
            Else
                QSL_F_Style = (QSL_F_Style And (Not FontStyle.Bold))
            End If

            If QSL_F_TextBox5.Text = "True" Then
                QSL_F_Style = (QSL_F_Style Or FontStyle.Italic)
            Else
                QSL_F_Style = (QSL_F_Style And (Not FontStyle.Italic))
            End If

            If QSL_F_TextBox6.Text = "True" Then
                QSL_F_Style = (QSL_F_Style Or FontStyle.Underline)
            Else
                QSL_F_Style = (QSL_F_Style And (Not FontStyle.Underline))
            End If

            ' This is the outline radius. The edge brush draws the text at every integer offset in
            ' a square from -mX to mX, then the fill colour is drawn once at the origin on top.
            ' For example, mX = 2 gives 25 edge passes, and mX = 0 gives a single edge pass hidden
            ' under the fill.
            Dim mX As Integer = CInt(QSL_F_NumericUpDown1.Value)
            Dim mY As Integer = 0
            Dim edgeColor As New SolidBrush(QSL_F_TextBox9.BackColor)

            e.Graphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias

            ' This is the font that carries the style flags built above, and the Using block
            ' disposes it after drawing.
            Using font As New System.Drawing.Font(QSL_F_NUM1, QSL_F_NUM2, QSL_F_Style)
                For i As Integer = -mX To mX
                    For j As Integer = -mX To mX
                        e.Graphics.DrawString(QSLGL_TextBox1.Text, font, edgeColor, i, j)
                    Next
                Next
                e.Graphics.DrawString(QSLGL_TextBox1.Text, font, textColor, mY, mY)
            End Using

            Dim f1 As New Font(QSL_F_NUM1, QSL_F_NUM2)
            Const width As Integer = 500
            Const height As Integer = 375

            '文字を描画するビットマップの作成
            Dim bmp As New Bitmap(width, height)

            Dim sf As New StringFormat()
            Dim layoutWidth As Integer = 1024
            Dim g1 As Graphics = Graphics.FromImage(bmp)
            g1.DrawString(QSLGL_TextBox1.Text, f1, Brushes.Black, 0, 0, sf)
            Dim bounds As SizeF = g1.MeasureString(QSLGL_TextBox1.Text, f1, layoutWidth, sf)
            g1.Dispose() : bmp.Dispose() : sf.Dispose() : myFont.Dispose() : f1.Dispose() : textColor.Dispose() : edgeColor.Dispose()

        Catch ex As Exception
            MessageBox.Show("QSLGL_PictureBox1_Paint_DATE " & vbCrLf & "Error" & ex.Message)
        End Try
    End Sub

    Private Sub QSLGL_PictureBox1_MouseDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles QSLGL_PictureBox1.MouseDown
        Try
            If e.Button = System.Windows.Forms.MouseButtons.Left Then
                ' The grab point inside the box is kept as a Size so mouse move can subtract it
                ' from a Point, which keeps the box anchored where it was clicked.
                QSLGL_PictureBox1_NewSize = New Size(e.X + 0, e.Y + 0)
            End If

            If e.Button = System.Windows.Forms.MouseButtons.Right Then
                ContextMenuStrip1.Items.Clear()
                ' The menu is cleared and refilled on every right click, so it always holds just
                ' these four items.
                ContextMenuStrip1.Items.AddRange(New ToolStripItem() {QSL_Font_Color, QSL_Waku_Color, QSL_Waku_P, QSL_Waku_M})
                QSLGL_PictureBox1.ContextMenuStrip = ContextMenuStrip1
            End If

        Catch ex As Exception
        End Try
    End Sub

    Private Sub QSLGL_PictureBox1_MouseUP(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles QSLGL_PictureBox1.MouseUp
        Try

            QSL_GL1X = QSLGL_PictureBox1.Location.X
            QSL_GL1Y = QSLGL_PictureBox1.Location.Y

            QSLGL_PictureBox1.Location = New Point(QSL_GL1X, QSL_GL1Y)

            ' Invalidate repaints the box at its stored position, and BringToFront keeps it above
            ' sibling controls.
            QSLGL_PictureBox1.Invalidate()
            QSLGL_PictureBox1.BringToFront()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub QSLGL_PictureBox1_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles QSLGL_PictureBox1.MouseMove
        Try
            If e.Button = System.Windows.Forms.MouseButtons.Left Then
                ' The cursor position in form client coordinates, minus the grab offset, gives the
                ' new top-left corner. For example, the cursor at (300,200) with a grab at (10,5)
                ' puts the box at (290,195).
                CType(sender, PictureBox).Location = PointToClient(System.Windows.Forms.Cursor.Position) - QSLGL_PictureBox1_NewSize

                QSL_GL1X = QSLGL_PictureBox1.Location.X
                QSL_GL1Y = QSLGL_PictureBox1.Location.Y

                QSLGL_PictureBox1.Location = New Point(QSL_GL1X, QSL_GL1Y)
            End If

        Catch ex As Exception
            MessageBox.Show("QSLGL_PictureBox1_Mouse_Move" & vbCrLf & "Error" & ex.Message)
        End Try
    End Sub
    Private Sub QSLGL_CheckBox1_CheckedChanged(sender As Object, e As EventArgs) Handles QSLGL_CheckBox1.CheckedChanged

        If QSLGL_CheckBox1.Checked = True Then
            QSLGL_PictureBox1.Visible = True
        Else
            QSLGL_PictureBox1.Visible = False
        End If

    End Sub

#End Region
    '-------------------------------------(QSL_ System)------------------------------------------

End Class
