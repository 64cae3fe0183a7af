' Lays out a row of five text fields, each a PictureBox showing the text of QSL_TextBox1 to
' QSL_TextBox5, at fixed offsets from a shared anchor in QSL_M1X and QSL_M1Y that also places
' QSL_PictureBoxM1. Each Paint handler sizes its box, moves it to its offset from the anchor and
' draws outlined text using one font, color and style setup read from the QSL_F_ controls.
' Dragging a field or QSLUr_PictureBox1 turns that box's new location back into the anchor and
' calls Refresh, so every field repaints at its offset and the row moves as one. A left MouseDown
' stores the grab offset each field's drag needs.
Option Strict Off
Option Explicit On

Imports System
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Drawing.Text
Imports Microsoft.VisualBasic.DateAndTime
Imports Microsoft.VisualBasic.FileIO

Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    '***************************************************************************
    ' QSLUr_PictureBox1_Drag (ローマ字氏名)
    '***************************************************************************
    Private Sub QSLUr_PictureBox1_MouseUP(sender As Object, e As MouseEventArgs) Handles QSLUr_PictureBox1.MouseUp

        Try

            ' Puts the row anchor at the same X as this box and 50 pixels below its top-left
            ' corner. For example, a box at (40, 100) gives an anchor of (40, 150), and
            ' QSL_PictureBoxM1 moves there.
            QSL_M1X = QSLUr_PictureBox1.Location.X
            QSL_M1Y = QSLUr_PictureBox1.Location.Y + 50
            QSL_PictureBoxM1.Location = New Point(QSL_M1X, QSL_M1Y)

            ' Refresh repaints the form and its child controls at once, so each field's Paint
            ' handler moves its box to the new anchor before this handler returns.
            Refresh()

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' While the left button is held, this moves the box with the cursor and carries the anchor
    ''' along on every move, so the fields follow during the drag and not only on release.
    ''' </summary>
    Private Sub QSLUr_PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles QSLUr_PictureBox1.MouseMove

        Try

            If e.Button = MouseButtons.Left Then

                ' The cursor is converted to form client coordinates and the stored grab offset is
                ' subtracted, which keeps the clicked point under the pointer. The result equals
                ' the box's Location only while the box's parent is the form itself.
                CType(sender, PictureBox).Location = PointToClient(System.Windows.Forms.Cursor.Position) - QSLUr_PictureBox1_NewSize

                QSL_M1X = QSLUr_PictureBox1.Location.X
                QSL_M1Y = QSLUr_PictureBox1.Location.Y + 50
                QSL_PictureBoxM1.Location = New Point(QSL_M1X, QSL_M1Y)

                Refresh()

            End If

        Catch ex As Exception

            ' Errors during a drag are reported here, while the MouseUp and MouseDown handlers
            ' catch errors and drop them without a message.
            MessageBox.Show("QSLUr_PictureBox1_Mouse_Move" & vbCrLf & "Error" & ex.Message)

        End Try

    End Sub

    '***************************************************************************
    ' QSL_PictureBox1_Paint (DATE)
    '***************************************************************************
    Private Sub QSL_PictureBox1_Paint(sender As Object, e As PaintEventArgs) Handles QSL_PictureBox1.Paint

        ' This runs on every repaint, including the ones the drag handlers force through Refresh.
        ' Because the box's size and position are set here from the anchor, after each repaint the
        ' box follows the anchor and not any position it was given earlier.
        Try

            ' The width is fixed for each field and the height is 20 for all. Text
            ' or outline that goes past the box edge is clipped.
            QSL_PictureBox1.Width = 50
            QSL_PictureBox1.Height = 20
            ' Field 1 sits 25 pixels right of and 3 pixels below the anchor. MouseUp and MouseMove
            ' below subtract the same 25 and 3, so a box dragged to (125, 203) gives an anchor of
            ' (100, 200), and this line puts the box back at (125, 203).
            QSL_PictureBox1.Location = New Point(QSL_M1X + 25, QSL_M1Y + 3)

            ' The font name, size, colors, style flags and outline width all come from the shared
            ' QSL_F_ controls, so all five fields render with the same look.
            Dim fonts As FontStyle = FontStyle.Regular
            Dim fontn As String = QSL_F_TextBox1.Text
            ' The size text is parsed with the current culture. Empty or non-numeric text, or a
            ' size of zero or less, leaves the field undrawn until the text is corrected; a
            ' message box shown from Paint would come back with every repaint.
            Dim fonts2 As Single
            If Not Single.TryParse(QSL_F_TextBox2.Text, fonts2) OrElse fonts2 <= 0 Then Exit Sub

            Dim myFont = New Font(fontn, fonts2, fonts)

            '文字列を描く準備-1
            Dim myBrush1 As New SolidBrush(QSL_F_TextBox3.BackColor) '文字列の文字色

            ' A style flag is set only when its text box holds the exact text "True"; any other
            ' text, including an empty box, leaves the flag off. Because fonts starts as Regular,
            ' the Else branches keep an already clear bit clear.
            If QSL_F_TextBox4.Text = "True" Then

                fonts = fonts Or FontStyle.Bold

            Else

                fonts = fonts And Not FontStyle.Bold

            End If

            If QSL_F_TextBox5.Text = "True" Then

                fonts = fonts Or FontStyle.Italic

            Else

                fonts = fonts And Not FontStyle.Italic

            End If

            If QSL_F_TextBox6.Text = "True" Then

                fonts = fonts Or FontStyle.Underline

            Else

                fonts = fonts And Not FontStyle.Underline

            End If

            '文字列を描く準備-2
            Dim tx As Integer = Convert.ToInt32(QSL_F_NumericUpDown1.Value)
            ' ty is the offset of the main text, so the text sits at the box's top-left corner.
            ' tx, taken from NumericUpDown1, is how many pixels the outline reaches in each
            ' direction.
            Dim ty As Integer = 0

            Dim myBrush As New SolidBrush(QSL_F_TextBox9.BackColor) '文字縁取り色

            '文字列を描く
            e.Graphics.TextRenderingHint = TextRenderingHint.AntiAlias

            Using textFont As New Font(fontn, fonts2, fonts)
                ' The outline is made by drawing the text in the outline color at every
                ' whole-pixel offset within tx on both axes, (2*tx+1)^2 times in all. tx = 2 gives
                ' 25 draws from (-2,-2) to (2,2), and tx = 10 gives 441 draws per repaint. tx = 0
                ' gives a single draw that the main text covers, and a negative tx skips the loops
                ' entirely.
                For i As Integer = -tx To tx
                    For j As Integer = -tx To tx
                        e.Graphics.DrawString(QSL_TextBox1.Text, textFont, myBrush, i, j)
                    Next
                Next

                ' The main text is drawn after all outline draws, so its fill color covers the
                ' middle of the outline and leaves only the border that tx spreads outward.
                e.Graphics.DrawString(QSL_TextBox1.Text, textFont, myBrush1, ty, ty)
            End Using

            '文字列の大きさ
            Dim font2 = New Font(fontn, fonts2)
            ' Measures the text on a 500 x 375 off-screen bitmap using the base size and no style
            ' flags, so any bold or italic chosen above is not reflected in the result.
            Dim b As New Bitmap(500, 375)
            Dim sf As New StringFormat()
            ' This value is passed to MeasureString as the maximum layout width, not as
            ' StringFormat flags, so text wider than 1024 units wraps in the measurement.
            Dim fmtflags As Integer = 1024
            Dim g As Graphics = Graphics.FromImage(b)

            g.DrawString(QSL_TextBox1.Text, font2, Brushes.Black, 0, 0, sf)

            Dim strSize As SizeF = g.MeasureString(QSL_TextBox1.Text, font2, fmtflags, sf)
            ' Releases the GDI+ objects this handler created. textFont has already been released
            ' by its Using block, so it is not listed here.
            g.Dispose() : b.Dispose() : sf.Dispose() : myFont.Dispose() : font2.Dispose() : myBrush1.Dispose() : myBrush.Dispose()

        Catch ex As Exception

            MessageBox.Show("QSL_PictureBox1_Paint_DATE " & vbCrLf & "Error" & ex.Message)

        End Try

    End Sub


    ''' <summary>
    ''' A left press records where inside the box the click landed, for MouseMove to subtract later.
    ''' A right press fills the shared ContextMenuStrip1 and attaches it to this box.
    ''' </summary>
    Private Sub QSL_PictureBox1_MouseDown(sender As Object, e As MouseEventArgs) Handles QSL_PictureBox1.MouseDown

        Try

            If e.Button = MouseButtons.Left Then

                ' e.X and e.Y are relative to the box, so a click 10 pixels right of and 5 pixels
                ' down from its corner stores (10, 5).
                QSL_PictureBox1_NewSize = New Size(e.X + 0, e.Y + 0)

            End If

            If e.Button = MouseButtons.Right Then

                ' All five fields share ContextMenuStrip1, so its items are cleared and the same
                ' four are added again on each right press, and the strip is attached to whichever
                ' box was pressed.
                ContextMenuStrip1.Items.Clear()
                ContextMenuStrip1.Items.AddRange(New ToolStripItem() {QSL_Font_Color, QSL_Waku_Color, QSL_Waku_P, QSL_Waku_M})
                QSL_PictureBox1.ContextMenuStrip = ContextMenuStrip1

            End If

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' Reverses Paint's placement: subtracting the (25, 3) offset turns the box's final location
    ''' back into the row anchor.
    ''' </summary>
    Private Sub QSL_PictureBox1_MouseUP(sender As Object, e As MouseEventArgs) Handles QSL_PictureBox1.MouseUp

        Try

            QSL_M1X = QSL_PictureBox1.Location.X - 25
            QSL_M1Y = QSL_PictureBox1.Location.Y - 3
            QSL_PictureBoxM1.Location = New Point(QSL_M1X, QSL_M1Y)

            ' The repaint moves the other four boxes to their offsets from the new anchor.
            Refresh()

        Catch ex As Exception

        End Try

    End Sub

    ''' <summary>
    ''' For example, with a grab offset of (10, 5) and the cursor at client point (200, 100), the
    ''' box moves to (190, 95) and the anchor becomes (165, 92). On Refresh, field 2 is then placed
    ''' at (260, 95).
    ''' </summary>
    Private Sub QSL_PictureBox1_MouseMove(sender As Object, e As MouseEventArgs) Handles QSL_PictureBox1.MouseMove

        Try

            If e.Button = MouseButtons.Left Then

                CType(sender, PictureBox).Location = PointToClient(System.Windows.Forms.Cursor.Position) - QSL_PictureBox1_NewSize

                QSL_M1X = QSL_PictureBox1.Location.X - 25
                QSL_M1Y = QSL_PictureBox1.Location.Y - 3
                QSL_PictureBoxM1.Location = New Point(QSL_M1X, QSL_M1Y)

                Refresh()

            End If

        Catch ex As Exception

            MessageBox.Show("QSL_PictureBox1_Mouse_Move" & vbCrLf & "Error" & ex.Message)

        End Try

    End Sub

    '***************************************************************************
    ' QSL_PictureBox2_Paint (TIME)
    '***************************************************************************
    Private Sub QSL_PictureBox2_Paint(sender As Object, e As PaintEventArgs) Handles QSL_PictureBox2.Paint

        ' Renders the same way as field 1, but shows QSL_TextBox2's text and sets its own box size
        ' and offset below.
        Try

            QSL_PictureBox2.Width = 47
            QSL_PictureBox2.Height = 20
            ' The box is 47 wide at X offset 95, so it spans 95 to 142. Field 1 ends at 75, which
            ' leaves a 20-pixel gap between them.
            QSL_PictureBox2.Location = New Point(QSL_M1X + 95, QSL_M1Y + 3)

            Dim fonts As FontStyle = FontStyle.Regular
            Dim fontn As String = QSL_F_TextBox1.Text
            Dim fonts2 As Single
            If Not Single.TryParse(QSL_F_TextBox2.Text, fonts2) OrElse fonts2 <= 0 Then Exit Sub

            Dim myFont = New Font(fontn, fonts2, fonts)

            '文字列を描く準備-1
            Dim myBrush1 As New SolidBrush(QSL_F_TextBox3.BackColor) '文字列の文字色

            If QSL_F_TextBox4.Text = "True" Then

                fonts = fonts Or FontStyle.Bold

            Else

                fonts = fonts And Not FontStyle.Bold

            End If

            If QSL_F_TextBox5.Text = "True" Then

                fonts = fonts Or FontStyle.Italic

            Else

                fonts = fonts And Not FontStyle.Italic

            End If

            If QSL_F_TextBox6.Text = "True" Then

                fonts = fonts Or FontStyle.Underline

            Else

                fonts = fonts And Not FontStyle.Underline

            End If

            '文字列を描く準備-2
            Dim tx As Integer = Convert.ToInt32(QSL_F_NumericUpDown1.Value)
            Dim ty As Integer = 0

            Dim myBrush As New SolidBrush(QSL_F_TextBox9.BackColor) '文字縁取り色

            '文字列を描く
            e.Graphics.TextRenderingHint = TextRenderingHint.AntiAlias

            Using textFont As New Font(fontn, fonts2, fonts)
                ' The same outline draws as field 1: tx = 1 gives 9 draws, from (-1,-1) to (1,1).
                For i As Integer = -tx To tx
                    For j As Integer = -tx To tx
                        e.Graphics.DrawString(QSL_TextBox2.Text, textFont, myBrush, i, j)
                    Next
                Next

                e.Graphics.DrawString(QSL_TextBox2.Text, textFont, myBrush1, ty, ty)
            End Using

            '文字列の大きさ
            Dim font2 = New Font(fontn, fonts2)
            Dim b As New Bitmap(500, 375)
            Dim sf As New StringFormat()
            Dim fmtflags As Integer = 1024
            Dim g As Graphics = Graphics.FromImage(b)

            g.DrawString(QSL_TextBox2.Text, font2, Brushes.Black, 0, 0, sf)

            Dim strSize As SizeF = g.MeasureString(QSL_TextBox2.Text, font2, fmtflags, sf)
            g.Dispose() : b.Dispose() : sf.Dispose() : myFont.Dispose() : font2.Dispose() : myBrush1.Dispose() : myBrush.Dispose()

        Catch ex As Exception

            MessageBox.Show("QSL_PictureBox2_Paint_TIME " & vbCrLf & "Error" & ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' Same as field 1's MouseDown, but the grab offset is kept in QSL_PictureBox2_NewSize for this
    ''' box's own MouseMove.
    ''' </summary>
    Private Sub QSL_PictureBox2_MouseDown(sender As Object, e As MouseEventArgs) Handles QSL_PictureBox2.MouseDown

        Try

            If e.Button = MouseButtons.Left Then

                QSL_PictureBox2_NewSize = New Size(e.X + 0, e.Y + 0)

            End If

            If e.Button = MouseButtons.Right Then

                ContextMenuStrip1.Items.Clear()
                ContextMenuStrip1.Items.AddRange(New ToolStripItem() {QSL_Font_Color, QSL_Waku_Color, QSL_Waku_P, QSL_Waku_M})
                QSL_PictureBox2.ContextMenuStrip = ContextMenuStrip1

            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub QSL_PictureBox2_MouseUP(sender As Object, e As MouseEventArgs) Handles QSL_PictureBox2.MouseUp

        Try

            ' The (95, 3) subtracted here must match the offset Paint adds. If one number changes
            ' without the other, the row jumps when the mouse is released.
            QSL_M1X = QSL_PictureBox2.Location.X - 95
            QSL_M1Y = QSL_PictureBox2.Location.Y - 3
            QSL_PictureBoxM1.Location = New Point(QSL_M1X, QSL_M1Y)

            Refresh()

        Catch ex As Exception

        End Try

    End Sub

    Private Sub QSL_PictureBox2_MouseMove(sender As Object, e As MouseEventArgs) Handles QSL_PictureBox2.MouseMove

        Try

            If e.Button = MouseButtons.Left Then

                ' The cursor position minus this box's own grab offset becomes its new location,
                ' before the anchor is derived from it.
                CType(sender, PictureBox).Location = PointToClient(System.Windows.Forms.Cursor.Position) - QSL_PictureBox2_NewSize

                QSL_M1X = QSL_PictureBox2.Location.X - 95
                QSL_M1Y = QSL_PictureBox2.Location.Y - 3
                QSL_PictureBoxM1.Location = New Point(QSL_M1X, QSL_M1Y)

                Refresh()

            End If

        Catch ex As Exception

            MessageBox.Show("QSL_PictureBox2_Mouse_Move" & vbCrLf & "Error" & ex.Message)

        End Try

    End Sub

    '***************************************************************************
    ' QSL_PictureBox3_Paint (Ur.SIGS)
    '***************************************************************************
    Private Sub QSL_PictureBox3_Paint(sender As Object, e As PaintEventArgs) Handles QSL_PictureBox3.Paint

        ' Same rendering as field 1, with QSL_TextBox3's text in a 55 x 20 box.
        Try

            QSL_PictureBox3.Width = 55
            QSL_PictureBox3.Height = 20
            ' At X offset 155 the box spans 155 to 210, which starts 13 pixels after field 2 ends
            ' at 142.
            QSL_PictureBox3.Location = New Point(QSL_M1X + 155, QSL_M1Y + 3)

            Dim fonts As FontStyle = FontStyle.Regular
            Dim fontn As String = QSL_F_TextBox1.Text
            Dim fonts2 As Single
            If Not Single.TryParse(QSL_F_TextBox2.Text, fonts2) OrElse fonts2 <= 0 Then Exit Sub

            Dim myFont = New Font(fontn, fonts2, fonts)

            '文字列を描く準備-1
            Dim myBrush1 As New SolidBrush(QSL_F_TextBox3.BackColor) '文字列の文字色

            If QSL_F_TextBox4.Text = "True" Then

                fonts = fonts Or FontStyle.Bold

            Else

                fonts = fonts And Not FontStyle.Bold

            End If

            If QSL_F_TextBox5.Text = "True" Then

                fonts = fonts Or FontStyle.Italic

            Else

                fonts = fonts And Not FontStyle.Italic

            End If

            If QSL_F_TextBox6.Text = "True" Then

                fonts = fonts Or FontStyle.Underline

            Else

                fonts = fonts And Not FontStyle.Underline

            End If

            '文字列を描く準備-2
            Dim tx As Integer = Convert.ToInt32(QSL_F_NumericUpDown1.Value)
            Dim ty As Integer = 0

            Dim myBrush As New SolidBrush(QSL_F_TextBox9.BackColor) '文字縁取り色

            '文字列を描く
            e.Graphics.TextRenderingHint = TextRenderingHint.AntiAlias

            Using textFont As New Font(fontn, fonts2, fonts)
                ' Each outline draw lands at (i, j) inside this box and is clipped at the box
                ' edge, so a wide outline can be cut off at the top and left.
                For i As Integer = -tx To tx
                    For j As Integer = -tx To tx
                        e.Graphics.DrawString(QSL_TextBox3.Text, textFont, myBrush, i, j)
                    Next
                Next

                e.Graphics.DrawString(QSL_TextBox3.Text, textFont, myBrush1, ty, ty)
            End Using

            '文字列の大きさ
            Dim font2 = New Font(fontn, fonts2)
            Dim b As New Bitmap(500, 375)
            Dim sf As New StringFormat()
            Dim fmtflags As Integer = 1024
            Dim g As Graphics = Graphics.FromImage(b)

            g.DrawString(QSL_TextBox3.Text, font2, Brushes.Black, 0, 0, sf)

            Dim strSize As SizeF = g.MeasureString(QSL_TextBox3.Text, font2, fmtflags, sf)
            g.Dispose() : b.Dispose() : sf.Dispose() : myFont.Dispose() : font2.Dispose() : myBrush1.Dispose() : myBrush.Dispose()

        Catch ex As Exception

            MessageBox.Show("QSL_PictureBox3_Paint_UrSigs " & vbCrLf & "Error" & ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' The grab offset for field 3 is stored in QSL_PictureBox3_NewSize. A right press gives this
    ''' box the same four menu items as the others.
    ''' </summary>
    Private Sub QSL_PictureBox3_MouseDown(sender As Object, e As MouseEventArgs) Handles QSL_PictureBox3.MouseDown

        Try

            If e.Button = MouseButtons.Left Then

                QSL_PictureBox3_NewSize = New Size(e.X + 0, e.Y + 0)

            End If

            If e.Button = MouseButtons.Right Then

                ContextMenuStrip1.Items.Clear()
                ContextMenuStrip1.Items.AddRange(New ToolStripItem() {QSL_Font_Color, QSL_Waku_Color, QSL_Waku_P, QSL_Waku_M})
                QSL_PictureBox3.ContextMenuStrip = ContextMenuStrip1

            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub QSL_PictureBox3_MouseUP(sender As Object, e As MouseEventArgs) Handles QSL_PictureBox3.MouseUp

        Try

            ' Subtracts field 3's Paint offset (155, 3): a box released at (255, 53) gives an
            ' anchor of (100, 50).
            QSL_M1X = QSL_PictureBox3.Location.X - 155
            QSL_M1Y = QSL_PictureBox3.Location.Y - 3
            QSL_PictureBoxM1.Location = New Point(QSL_M1X, QSL_M1Y)

            Refresh()

        Catch ex As Exception

        End Try

    End Sub

    Private Sub QSL_PictureBox3_MouseMove(sender As Object, e As MouseEventArgs) Handles QSL_PictureBox3.MouseMove

        Try

            If e.Button = MouseButtons.Left Then

                CType(sender, PictureBox).Location = PointToClient(System.Windows.Forms.Cursor.Position) - QSL_PictureBox3_NewSize

                ' The anchor is updated on every move, so the Refresh below drags the other fields
                ' live.
                QSL_M1X = QSL_PictureBox3.Location.X - 155
                QSL_M1Y = QSL_PictureBox3.Location.Y - 3
                QSL_PictureBoxM1.Location = New Point(QSL_M1X, QSL_M1Y)

                Refresh()

            End If

        Catch ex As Exception

            MessageBox.Show("QSL_PictureBox3_Mouse_Move" & vbCrLf & "Error" & ex.Message)

        End Try

    End Sub

    '***************************************************************************
    ' QSL_PictureBox4_Paint (BAND)
    '***************************************************************************
    Private Sub QSL_PictureBox4_Paint(sender As Object, e As PaintEventArgs) Handles QSL_PictureBox4.Paint

        ' Same rendering as field 1, with QSL_TextBox4's text in a 53 x 20 box.
        Try

            QSL_PictureBox4.Width = 53
            QSL_PictureBox4.Height = 20
            ' At X offset 230 the box spans 230 to 283, which leaves 20 pixels after field 3 ends
            ' at 210.
            QSL_PictureBox4.Location = New Point(QSL_M1X + 230, QSL_M1Y + 3)

            Dim fonts As FontStyle = FontStyle.Regular
            Dim fontn As String = QSL_F_TextBox1.Text
            Dim fonts2 As Single
            If Not Single.TryParse(QSL_F_TextBox2.Text, fonts2) OrElse fonts2 <= 0 Then Exit Sub

            Dim myFont = New Font(fontn, fonts2, fonts)

            '文字列を描く準備-1
            Dim myBrush1 As New SolidBrush(QSL_F_TextBox3.BackColor) '文字列の文字色

            If QSL_F_TextBox4.Text = "True" Then

                fonts = fonts Or FontStyle.Bold

            Else

                fonts = fonts And Not FontStyle.Bold

            End If

            If QSL_F_TextBox5.Text = "True" Then

                fonts = fonts Or FontStyle.Italic

            Else

                fonts = fonts And Not FontStyle.Italic

            End If

            If QSL_F_TextBox6.Text = "True" Then

                fonts = fonts Or FontStyle.Underline

            Else

                fonts = fonts And Not FontStyle.Underline

            End If

            '文字列を描く準備-2
            Dim tx As Integer = Convert.ToInt32(QSL_F_NumericUpDown1.Value)
            Dim ty As Integer = 0

            Dim myBrush As New SolidBrush(QSL_F_TextBox9.BackColor) '文字縁取り色

            '文字列を描く
            e.Graphics.TextRenderingHint = TextRenderingHint.AntiAlias

            Using textFont As New Font(fontn, fonts2, fonts)
                ' The same outline draws as field 1, using QSL_TextBox4's text.
                For i As Integer = -tx To tx
                    For j As Integer = -tx To tx
                        e.Graphics.DrawString(QSL_TextBox4.Text, textFont, myBrush, i, j)
                    Next
                Next

                e.Graphics.DrawString(QSL_TextBox4.Text, textFont, myBrush1, ty, ty)
            End Using

            '文字列の大きさ
            Dim font2 = New Font(fontn, fonts2)
            Dim b As New Bitmap(500, 375)
            Dim sf As New StringFormat()
            Dim fmtflags As Integer = 1024
            Dim g As Graphics = Graphics.FromImage(b)

            g.DrawString(QSL_TextBox4.Text, font2, Brushes.Black, 0, 0, sf)

            Dim strSize As SizeF = g.MeasureString(QSL_TextBox4.Text, font2, fmtflags, sf)
            g.Dispose() : b.Dispose() : sf.Dispose() : myFont.Dispose() : font2.Dispose() : myBrush1.Dispose() : myBrush.Dispose()

        Catch ex As Exception

            MessageBox.Show("QSL_PictureBox4_Paint_BAND " & vbCrLf & "Error" & ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' The grab offset for field 4 is stored in QSL_PictureBox4_NewSize. A right press attaches the
    ''' shared menu to this box.
    ''' </summary>
    Private Sub QSL_PictureBox4_MouseDown(sender As Object, e As MouseEventArgs) Handles QSL_PictureBox4.MouseDown

        Try

            If e.Button = MouseButtons.Left Then

                QSL_PictureBox4_NewSize = New Size(e.X + 0, e.Y + 0)

            End If

            If e.Button = MouseButtons.Right Then

                ContextMenuStrip1.Items.Clear()
                ContextMenuStrip1.Items.AddRange(New ToolStripItem() {QSL_Font_Color, QSL_Waku_Color, QSL_Waku_P, QSL_Waku_M})
                QSL_PictureBox4.ContextMenuStrip = ContextMenuStrip1

            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub QSL_PictureBox4_MouseUP(sender As Object, e As MouseEventArgs) Handles QSL_PictureBox4.MouseUp

        Try

            ' Subtracts field 4's Paint offset (230, 3) to recover the anchor.
            QSL_M1X = QSL_PictureBox4.Location.X - 230
            QSL_M1Y = QSL_PictureBox4.Location.Y - 3
            QSL_PictureBoxM1.Location = New Point(QSL_M1X, QSL_M1Y)

            Refresh()

        Catch ex As Exception

        End Try

    End Sub

    Private Sub QSL_PictureBox4_MouseMove(sender As Object, e As MouseEventArgs) Handles QSL_PictureBox4.MouseMove

        Try

            If e.Button = MouseButtons.Left Then

                ' Moves the box so the point first pressed stays under the cursor, then derives
                ' the anchor from the box's new location.
                CType(sender, PictureBox).Location = PointToClient(System.Windows.Forms.Cursor.Position) - QSL_PictureBox4_NewSize

                QSL_M1X = QSL_PictureBox4.Location.X - 230
                QSL_M1Y = QSL_PictureBox4.Location.Y - 3
                QSL_PictureBoxM1.Location = New Point(QSL_M1X, QSL_M1Y)

                Refresh()

            End If

        Catch ex As Exception

            MessageBox.Show("QSL_PictureBox4_Mouse_Move" & vbCrLf & "Error" & ex.Message)

        End Try

    End Sub

    '***************************************************************************
    ' QSL_PictureBox5_Paint (2x MODE)
    '***************************************************************************
    Private Sub QSL_PictureBox5_Paint(sender As Object, e As PaintEventArgs) Handles QSL_PictureBox5.Paint

        ' Same rendering as field 1, with QSL_TextBox5's text in a 55 x 20 box.
        Try

            QSL_PictureBox5.Width = 55
            QSL_PictureBox5.Height = 20
            ' At X offset 320 the box spans 320 to 375, so the whole row covers X 25 to 375
            ' measured from the anchor.
            QSL_PictureBox5.Location = New Point(QSL_M1X + 320, QSL_M1Y + 3)

            Dim fonts As FontStyle = FontStyle.Regular
            Dim fontn As String = QSL_F_TextBox1.Text
            Dim fonts2 As Single
            If Not Single.TryParse(QSL_F_TextBox2.Text, fonts2) OrElse fonts2 <= 0 Then Exit Sub

            Dim myFont = New Font(fontn, fonts2, fonts)

            '文字列を描く準備-1
            Dim myBrush1 As New SolidBrush(QSL_F_TextBox3.BackColor) '文字列の文字色

            If QSL_F_TextBox4.Text = "True" Then

                fonts = fonts Or FontStyle.Bold

            Else

                fonts = fonts And Not FontStyle.Bold

            End If

            If QSL_F_TextBox5.Text = "True" Then

                fonts = fonts Or FontStyle.Italic

            Else

                fonts = fonts And Not FontStyle.Italic

            End If

            If QSL_F_TextBox6.Text = "True" Then

                fonts = fonts Or FontStyle.Underline

            Else

                fonts = fonts And Not FontStyle.Underline

            End If

            '文字列を描く準備-2
            Dim tx As Integer = Convert.ToInt32(QSL_F_NumericUpDown1.Value)
            Dim ty As Integer = 0

            Dim myBrush As New SolidBrush(QSL_F_TextBox9.BackColor) '文字縁取り色

            '文字列を描く
            e.Graphics.TextRenderingHint = TextRenderingHint.AntiAlias

            Using textFont As New Font(fontn, fonts2, fonts)
                ' The same outline draws as field 1, using QSL_TextBox5's text.
                For i As Integer = -tx To tx
                    For j As Integer = -tx To tx
                        e.Graphics.DrawString(QSL_TextBox5.Text, textFont, myBrush, i, j)
                    Next
                Next

                e.Graphics.DrawString(QSL_TextBox5.Text, textFont, myBrush1, ty, ty)
            End Using

            '文字列の大きさ
            Dim font2 = New Font(fontn, fonts2)
            Dim b As New Bitmap(500, 375)
            Dim sf As New StringFormat()
            Dim fmtflags As Integer = 1024
            Dim g As Graphics = Graphics.FromImage(b)

            g.DrawString(QSL_TextBox5.Text, font2, Brushes.Black, 0, 0, sf)

            Dim strSize As SizeF = g.MeasureString(QSL_TextBox5.Text, font2, fmtflags, sf)
            g.Dispose() : b.Dispose() : sf.Dispose() : myFont.Dispose() : font2.Dispose() : myBrush1.Dispose() : myBrush.Dispose()

        Catch ex As Exception

            MessageBox.Show("QSL_PictureBox5_Paint_2xMODE " & vbCrLf & "Error" & ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' The grab offset for field 5 is stored in QSL_PictureBox5_NewSize. A right press attaches the
    ''' shared menu to this box.
    ''' </summary>
    Private Sub QSL_PictureBox5_MouseDown(sender As Object, e As MouseEventArgs) Handles QSL_PictureBox5.MouseDown

        Try

            If e.Button = MouseButtons.Left Then

                QSL_PictureBox5_NewSize = New Size(e.X + 0, e.Y + 0)

            End If

            If e.Button = MouseButtons.Right Then

                ContextMenuStrip1.Items.Clear()
                ContextMenuStrip1.Items.AddRange(New ToolStripItem() {QSL_Font_Color, QSL_Waku_Color, QSL_Waku_P, QSL_Waku_M})
                QSL_PictureBox5.ContextMenuStrip = ContextMenuStrip1

            End If

        Catch ex As Exception

        End Try

    End Sub

    Private Sub QSL_PictureBox5_MouseUP(sender As Object, e As MouseEventArgs) Handles QSL_PictureBox5.MouseUp

        Try

            ' Subtracts field 5's Paint offset (320, 3): a box released at (420, 53) gives an
            ' anchor of (100, 50).
            QSL_M1X = QSL_PictureBox5.Location.X - 320
            QSL_M1Y = QSL_PictureBox5.Location.Y - 3
            QSL_PictureBoxM1.Location = New Point(QSL_M1X, QSL_M1Y)

            ' The repaint moves fields 1 to 4 to their offsets from the anchor this box set.
            Refresh()

        Catch ex As Exception

        End Try

    End Sub

    '***************************************************************************

End Class
