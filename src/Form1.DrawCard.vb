' Renders a QSL card image. PictureBox1's current picture is rescaled into a 640×422 bitmap, and
' the shared _graphics field is pointed at that bitmap, so every later step draws onto it. In a
' fixed order the method then draws a border frame, a ruled grid and a series of text labels. Each
' label sits at the Location of a marker PictureBox, is styled from text boxes and NumericUpDowns
' sharing a name prefix such as QSL_F_, and gets a halo by being stamped repeatedly in a shadow
' color before being drawn once in its font color. Every section has its own Try, so one bad
' setting shows a message box and the remaining sections still draw; the fields QSL_M1X/QSL_M1Y
' are reused by two sections, so their order matters. Finally a picture path from TextBox2 is
' loaded asynchronously into PictureBox1.
Imports TKMP   'enumの位置にかかわらず

Partial Public Class Form1

    ''2025 -10 QSLp編集 Graphics
    ''------------------------------------------
    Private Sub QSLp_Print_SET()
        ''-----------------------------------------------
        'PictureBox1【QSL】に対して描画する準備
        Try
            With Me.PictureBox1
                ' StretchImage makes the control scale the 640×422 bitmap to its own size on
                ' screen. All drawing below uses unscaled pixel coordinates taken from marker
                ' controls, so text lands where a marker appears only while PictureBox1 itself is
                ' 640×422.
                .SizeMode = PictureBoxSizeMode.StretchImage
                ' New Bitmap(image, 640, 422) resamples the current picture into a fresh bitmap of
                ' exactly that size, so every call works on the same pixel grid whatever the
                ' source resolution. If this step throws, the empty Catch swallows it and
                ' _graphics keeps whatever it held before, or stays Nothing.
                .Image = New Bitmap(PictureBox1.Image, 640, 422) '640 × 422
                ' _graphics is a field of the form, not a local, so it outlives this call and
                ' keeps pointing at this bitmap afterwards. It is recreated on each call so that
                ' it targets the bitmap just assigned to Image.
                _graphics = Graphics.FromImage(.Image) 'ImageからGraphicsオブジェクトの作成（[_graphics]を表示中のPictureBox1.Imageに対しての描画オブジェクト
                ''↓ PictureBox1画像に対しての描画オブジェクトが[_graphics]
                _graphics = Graphics.FromImage(PictureBox1.Image)
            End With
        Catch ex As Exception
        End Try
        'イメージの表示
        Try
            ''---------pictureBox1-----------
            'PictureBox1現在の画像表示 640,422
            _graphics.DrawImage(PictureBox1.Image, 0, 0, 640, 422)
        Catch ex As Exception
            ' Reached when _graphics cannot be used, for example when it is still Nothing because
            ' the first Try failed on the very first call. Every later section then fails the same
            ' way and shows its own message.
            MessageBox.Show("PictureBox1        Error !! QSL_Print_SET()  " & vbCrLf & "Error:" & ex.Message)
        End Try
        ''--------------------------------------------------------------
        Try
            ''♦waku 窓枠　線３重色♦
            ''♦waku 窓枠　線色☆彡
            Dim solidBrush1 As New SolidBrush(P1_W_TextBox1.BackColor)      'BackColor窓枠　線色☆彡
            ' The NumericUpDown gives a Decimal, and Convert.ToInt32 rounds halves to the even
            ' neighbour, so 2.5 becomes 2. Only whole widths 0 to 8 match one of the If tests
            ' below; any other value leaves the border undrawn.
            Dim P1_W_Width2 As Integer = Convert.ToInt32(P1_W_NumericUpDown1.Value)     ''LineWidth？
            'Penオブジェクト作成
            Dim myPen As New Pen(solidBrush1, P1_W_Width2)
            ' GDI+ draws a zero-width pen as a one-pixel line. This rectangle starts at -5,-5, so
            ' its top and left edges lie outside the bitmap, while its right and bottom edges sit
            ' at the control's Width and Height.
            If P1_W_Width2 = 0 Then
                _graphics.DrawRectangle(myPen, -5, -5, PictureBox1.Width + 5, PictureBox1.Height + 5)
            End If
            ' For widths 1 to 8 the rectangle is inset by half the width, rounded down, and shrunk
            ' by the full width, because GDI+ centers the pen on the outline. For example, width 4
            ' gives a rectangle at 2,2 of size Width-4 by Height-4, whose stroke covers x 0 to 4
            ' on the left and Width-4 to Width on the right.
            If P1_W_Width2 = 1 Then
                _graphics.DrawRectangle(myPen, 0, 0, PictureBox1.Width - 1, PictureBox1.Height - 1)
            End If
            If P1_W_Width2 = 2 Then
                _graphics.DrawRectangle(myPen, 1, 1, PictureBox1.Width - 2, PictureBox1.Height - 2)
            End If
            ' Odd widths reuse the inset of the even width below them (3 uses 1, like 2). The
            ' centered stroke therefore reaches half a pixel past the top-left edge.
            If P1_W_Width2 = 3 Then
                _graphics.DrawRectangle(myPen, 1, 1, PictureBox1.Width - 3, PictureBox1.Height - 3)
            End If
            If P1_W_Width2 = 4 Then
                _graphics.DrawRectangle(myPen, 2, 2, PictureBox1.Width - 4, PictureBox1.Height - 4)
            End If
            If P1_W_Width2 = 5 Then
                _graphics.DrawRectangle(myPen, 2, 2, PictureBox1.Width - 5, PictureBox1.Height - 5)
            End If
            If P1_W_Width2 = 6 Then
                _graphics.DrawRectangle(myPen, 3, 3, PictureBox1.Width - 6, PictureBox1.Height - 6)
            End If
            If P1_W_Width2 = 7 Then
                _graphics.DrawRectangle(myPen, 3, 3, PictureBox1.Width - 7, PictureBox1.Height - 7)
            End If
            ' Width 8 is the largest value handled. For larger values the Pen is still created and
            ' disposed, but nothing is drawn.
            If P1_W_Width2 = 8 Then
                _graphics.DrawRectangle(myPen, 4, 4, PictureBox1.Width - 8, PictureBox1.Height - 8)
            End If
            ''-------------------------------
            'オブジェクトの破棄
            myPen.Dispose()
            solidBrush1.Dispose()
        Catch ex As Exception
            MessageBox.Show("PictureBox1_Error !! QSL_Waku_Yakituke" & vbCrLf & "Error:" & ex.Message)
        End Try

        ''-------------------------------------------
        'My Point座標
        Try
            ''♦keisen 罫線　始点終点座標♦
            ''♦keisen 罫線色　書込♦
            QSL_M1X = QSL_PictureBoxM1.Location.X  '始点X
            ' QSL_M1X/QSL_M1Y are form fields, not locals. This grid reads them from marker
            ' QSL_PictureBoxM1, but the My-text section further down overwrites the same fields
            ' with QSLMy_PictureBox1's position, so the grid must stay ahead of that section or it
            ' would be drawn in the wrong place.
            QSL_M1Y = QSL_PictureBoxM1.Location.Y  '始点Y
            Dim solidBrush1 As New SolidBrush(Kisen_TextBox1.BackColor)      'BackColor線色
            ' The pen width is rounded by Convert.ToInt32 like the frame width; a width of 0 still
            ' draws one-pixel lines rather than nothing.
            Dim KisenWidth1 As Integer = Convert.ToInt32(Kisen_NumericUpDown1.Value)    ''LineWidth 書込
            'Penオブジェクト作成
            Dim myPen As New Pen(solidBrush1, KisenWidth1)

            '罫線を引く
            ''↓ 枠
            _graphics.DrawLine(myPen, QSL_M1X, QSL_M1Y - 28, QSL_M1X + 200, QSL_M1Y - 28) '枠上部横線
            ' The grid is 380×78 pixels with its top-left at the marker. The line drawn just
            ' before it runs 200 pixels wide, 28 pixels above the grid's top edge.
            _graphics.DrawRectangle(myPen, QSL_M1X, QSL_M1Y + 0, 380, 78)    ''長方形の枠

            ' The horizontal rules at +25 and +50 split the 78-pixel height into rows of 25, 25
            ' and 28 pixels.
            _graphics.DrawLine(myPen, QSL_M1X, QSL_M1Y + 25, QSL_M1X + 380, QSL_M1Y + 25)  '枠内横線
            _graphics.DrawLine(myPen, QSL_M1X, QSL_M1Y + 50, QSL_M1X + 380, QSL_M1Y + 50)  '枠内横線
            ' The vertical dividers run only from the top to +50, so they cut the upper two rows
            ' into columns and leave the bottom row as a single cell. With offsets 87, 153, 213
            ' and 310 the columns are 87, 66, 60, 97 and 70 pixels wide, the last running from 310
            ' to 380.
            _graphics.DrawLine(myPen, QSL_M1X + 87, QSL_M1Y + 0, QSL_M1X + 87, QSL_M1Y + 50)  '枠下部縦線
            _graphics.DrawLine(myPen, QSL_M1X + 153, QSL_M1Y + 0, QSL_M1X + 153, QSL_M1Y + 50)  '枠下部縦線
            _graphics.DrawLine(myPen, QSL_M1X + 213, QSL_M1Y + 0, QSL_M1X + 213, QSL_M1Y + 50)  '枠下部縦線
            _graphics.DrawLine(myPen, QSL_M1X + 310, QSL_M1Y + 0, QSL_M1X + 310, QSL_M1Y + 50)  '枠下部縦線
            'オブジェクトの破棄
            myPen.Dispose()
            solidBrush1.Dispose()
        Catch ex As Exception
            MessageBox.Show("PictureBox1_QSLKeisen_Error !! QSL_Keisen_Yakituke()  " & vbCrLf & "Error:" & ex.Message)

        End Try

        ' ''------------------------------------------------------------------
        ''--------------------------------
        'ラジオ切替　リモート
        '--- Rem_RadioButton1
        Try
            'ラジオ切替
            'Graphic  色　サイズ　配置　変更上書き
            Dim s As String = ""
            ' The text is QSLUr_TextBox1, two spaces, then one of two remark boxes chosen by the
            ' radio buttons. If neither is checked, s stays empty and DrawString leaves nothing
            ' visible. RadioButton2 is tested last, so it wins if both report Checked.
            If QSL_Rem_RadioButton1.Checked = True Then
                'リモート： Ur&Rem
                s = QSLUr_TextBox1.Text & "  " & QSLRem_TextBox2.Text
            End If
            If QSL_Rem_RadioButton2.Checked = True Then
                'リモート  Rem
                s = QSLUr_TextBox1.Text & "  " & QSLRem_TextBox3.Text
            End If
            ''----------------------------------------------
            Dim fontFamilyName1 As String = QSL_R_TextBox1.Text      'FontFamily 書込
            ' Convert.ToSingle parses with the current culture, so empty or non-numeric text
            ' throws. That jumps to this section's Catch, shows its message and skips only the
            ' remote text; the sections after it still run. A size of 0 or less makes the Font
            ' constructor throw in the same way.
            Dim fontSize1 As Single = Convert.ToSingle(QSL_R_TextBox2.Text) 'FontSize  書込
            Dim fontStyle1 As FontStyle = FontStyle.Regular        'FontStyle   書込　初期化
            ' Each flag is set only when its box holds the text "True", starting from Regular, so
            ' the Else branches just keep the flag clear. For example, the three boxes reading
            ' "True", "False", "True" give Bold Or Underline.
            If QSL_R_TextBox4.Text = "True" Then fontStyle1 = fontStyle1 Or FontStyle.Bold Else fontStyle1 = fontStyle1 And Not FontStyle.Bold
            If QSL_R_TextBox5.Text = "True" Then fontStyle1 = fontStyle1 Or FontStyle.Italic Else fontStyle1 = fontStyle1 And Not FontStyle.Italic
            If QSL_R_TextBox6.Text = "True" Then fontStyle1 = fontStyle1 Or FontStyle.Underline Else fontStyle1 = fontStyle1 And Not FontStyle.Underline
            Dim font1 As New Font(fontFamilyName1, fontSize1, fontStyle1)


            ' The text color is the BackColor of QSL_R_TextBox3, not its text. The shadow color
            ' below is read the same way from QSL_R_TextBox9.
            Dim solidBrush1 As New SolidBrush(QSL_R_TextBox3.BackColor)   'FontColor 書込
            '--------------------------------------
            QSL_Rem1X = QSLRem_PictureBox1.Location.X
            ' QSL_Rem1X/Y are form fields holding the marker's Location in its parent's client
            ' coordinates. DrawString treats that point as the top-left corner of the text, so the
            ' text extends right and down from the marker.
            QSL_Rem1Y = QSLRem_PictureBox1.Location.Y

            'Integer
            Dim solidBrush2 As New SolidBrush(QSL_R_TextBox9.BackColor)    'BackColor影の濃さ
            ' The shadow width is the halo radius in pixels, rounded to an Integer as for the pen
            ' widths above.
            Dim ShadowWidth1 As Integer = Convert.ToInt32(QSL_R_NumericUpDown1.Value)    '影幅    'LineWidth1 書込
            'アンチエイリアス
            _graphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
            ' font2, inside the Using block, is the font actually drawn with; it is disposed even
            ' if a DrawString call throws.
            Using font2 As New Font(fontFamilyName1, fontSize1, fontStyle1)
                ' The text is stamped in the shadow color at every offset from -w to +w on both
                ' axes, (2w+1)² times, forming a square halo. For example, w = 2 gives 25 stamps
                ' reaching 2 pixels out. With w = 0 the single stamp is covered exactly by the
                ' main text, and a negative w gives an empty range, so no shadow is drawn.
                For i As Integer = 0 - ShadowWidth1 To ShadowWidth1
                    For j As Integer = 0 - ShadowWidth1 To ShadowWidth1
                        _graphics.DrawString(s, font2, solidBrush2, QSL_Rem1X + i, QSL_Rem1Y + j)
                    Next j
                Next i
                ' The font-colored text is drawn after the loop so that it covers the center of
                ' the halo; drawn before the loop it would be buried under the shadow color.
                _graphics.DrawString(s, font2, solidBrush1, QSL_Rem1X, QSL_Rem1Y)

            End Using
            font1.Dispose() : solidBrush1.Dispose() : solidBrush2.Dispose()
        Catch ex As Exception
            MessageBox.Show("QSL_Rem_PictureBox1_Yakituke_Error !!" & vbCrLf & "Error:" & ex.Message)

        End Try
        '-----------------
        'JCC1 切替　JCC/JCG
        '---
        Try
            '''なかったらブランク
            Dim s As String = ""
            ' The JCC/JCG text comes from one of two boxes chosen by the radio buttons. With
            ' neither checked the empty string is drawn and the field is blank on the card; with
            ' both checked, RadioButton2's box wins.
            If QTH_RadioButton1.Checked = True Then
                s = QTH_TextBox1.Text
            End If
            If QTH_RadioButton2.Checked = True Then
                s = QTH_TextBox2.Text
            End If
            'Graphic 　色　フォント　サイズ　特技　配置　変更上書き
            Dim fontFamilyName2 As String = QSL_J_TextBox1.Text      'FontFamily
            ' This section takes its family, size, style, colors and shadow from the QSL_J_ boxes,
            ' independent of the remote section's QSL_R_ settings, so the two can be styled
            ' differently.
            Dim fontSize2 As Single = Convert.ToSingle(QSL_J_TextBox2.Text) 'FontSize
            Dim fontStyle2 As FontStyle = FontStyle.Regular        'FontStyle
            If QSL_J_TextBox4.Text = "True" Then fontStyle2 = fontStyle2 Or FontStyle.Bold Else fontStyle2 = fontStyle2 And Not FontStyle.Bold
            If QSL_J_TextBox5.Text = "True" Then fontStyle2 = fontStyle2 Or FontStyle.Italic Else fontStyle2 = fontStyle2 And Not FontStyle.Italic
            If QSL_J_TextBox6.Text = "True" Then fontStyle2 = fontStyle2 Or FontStyle.Underline Else fontStyle2 = fontStyle2 And Not FontStyle.Underline
            Dim font1 As New Font(fontFamilyName2, fontSize2, fontStyle2)


            Dim solidBrush2 As New SolidBrush(QSL_J_TextBox3.BackColor)   'FontColor
            '--------------------------------------
            QSL_JCC1X = QTH_PictureBox1.Location.X
            ' As with the remote text, the position is kept in form fields (QSL_JCC1X/Y) rather
            ' than locals, so it remains readable after this method returns.
            QSL_JCC1Y = QTH_PictureBox1.Location.Y

            'Integer
            Dim solidBrush3 As New SolidBrush(QSL_J_TextBox9.BackColor)    'BackColor影の濃さ
            ' QSL_J_NumericUpDown1 sets this halo; a value of 1 gives 9 shadow stamps at offsets
            ' -1 to 1 around the marker point.
            Dim ShadowWidth2 As Integer = Convert.ToInt32(QSL_J_NumericUpDown1.Value)    '影幅    'LineWidth1
            'アンチエイリアス
            _graphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
            Using font2 As New Font(fontFamilyName2, fontSize2, fontStyle2)
                For i As Integer = 0 - ShadowWidth2 To ShadowWidth2
                    For j As Integer = 0 - ShadowWidth2 To ShadowWidth2
                        _graphics.DrawString(s, font2, solidBrush3, QSL_JCC1X + i, QSL_JCC1Y + j)
                    Next j
                Next i
                _graphics.DrawString(s, font2, solidBrush2, QSL_JCC1X, QSL_JCC1Y)

            End Using
            font1.Dispose() : solidBrush2.Dispose() : solidBrush3.Dispose()

        Catch ex As Exception
            MessageBox.Show("QSL_QTH_PictureBox1_Yakituke_Error !!" & vbCrLf & "Error:" & ex.Message)

        End Try
        '''''''''''''''''''''''''''''''''''''''''''''''''''''''
        'My　MyQTH　Name Mycall Comment File...
        Try
            ' The My text uses the QSL_M_ boxes for font and colors, but its shadow width comes
            ' from QSLMy_NumericUpDown1 rather than a QSL_M_ control.
            Dim fontFamilyName2 As String = QSL_M_TextBox1.Text      'FontFamily
            Dim fontSize2 As Single = Convert.ToSingle(QSL_M_TextBox2.Text) 'FontSize
            Dim fontStyle2 As FontStyle = FontStyle.Regular        'FontStyle
            If QSL_M_TextBox4.Text = "True" Then fontStyle2 = fontStyle2 Or FontStyle.Bold Else fontStyle2 = fontStyle2 And Not FontStyle.Bold
            If QSL_M_TextBox5.Text = "True" Then fontStyle2 = fontStyle2 Or FontStyle.Italic Else fontStyle2 = fontStyle2 And Not FontStyle.Italic
            If QSL_M_TextBox6.Text = "True" Then fontStyle2 = fontStyle2 Or FontStyle.Underline Else fontStyle2 = fontStyle2 And Not FontStyle.Underline
            Dim font1 As New Font(fontFamilyName2, fontSize2, fontStyle2)


            Dim solidBrush2 As New SolidBrush(QSL_M_TextBox3.BackColor)   'FontColor
            '--------------------------------------
            QSL_M1X = QSLMy_PictureBox1.Location.X
            ' These lines overwrite the QSL_M1X/QSL_M1Y values the grid section used. After this
            ' method the fields hold QSLMy_PictureBox1's position, not QSL_PictureBoxM1's.
            QSL_M1Y = QSLMy_PictureBox1.Location.Y

            'Integer
            Dim solidBrush3 As New SolidBrush(QSL_M_TextBox9.BackColor)    'BackColor影の濃さ
            Dim ShadowWidth2 As Integer = Convert.ToInt32(QSLMy_NumericUpDown1.Value)    '影幅    'LineWidth1
            'アンチエイリアス
            _graphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
            Using font2 As New Font(fontFamilyName2, fontSize2, fontStyle2)
                For i As Integer = 0 - ShadowWidth2 To ShadowWidth2
                    For j As Integer = 0 - ShadowWidth2 To ShadowWidth2
                        ' An empty QSLMy_TextBox1 turns every DrawString here into a no-op, so the
                        ' field leaves no trace, shadow included.
                        _graphics.DrawString(QSLMy_TextBox1.Text, font2, solidBrush3, QSL_M1X + i, QSL_M1Y + j)
                    Next j
                Next i
                _graphics.DrawString(QSLMy_TextBox1.Text, font2, solidBrush2, QSL_M1X, QSL_M1Y)

            End Using
            font1.Dispose() : solidBrush2.Dispose() : solidBrush3.Dispose()

        Catch ex As Exception
            MessageBox.Show("QSL_My_PictureBox1_Yakituke_Error !!" & vbCrLf & "Error:" & ex.Message)

        End Try

        '-------------------------------------------------
        'GrayLine（GL）
        Try
            ' From here on every text section takes its font, colors and shadow from the same
            ' QSL_F_ boxes. Changing one of them restyles the gray-line text, all ten numbered
            ' fields, the QSLCof text, the ToRadio line and the rig text together.
            Dim fontFamilyName2 As String = QSL_F_TextBox1.Text      'FontFamily
            Dim fontSize2 As Single = Convert.ToSingle(QSL_F_TextBox2.Text) 'FontSize
            Dim fontStyle2 As FontStyle = FontStyle.Regular        'FontStyle
            If QSL_F_TextBox4.Text = "True" Then fontStyle2 = fontStyle2 Or FontStyle.Bold Else fontStyle2 = fontStyle2 And Not FontStyle.Bold
            If QSL_F_TextBox5.Text = "True" Then fontStyle2 = fontStyle2 Or FontStyle.Italic Else fontStyle2 = fontStyle2 And Not FontStyle.Italic
            If QSL_F_TextBox6.Text = "True" Then fontStyle2 = fontStyle2 Or FontStyle.Underline Else fontStyle2 = fontStyle2 And Not FontStyle.Underline
            Dim font1 As New Font(fontFamilyName2, fontSize2, fontStyle2)


            Dim solidBrush2 As New SolidBrush(QSL_F_TextBox3.BackColor)   'FontColor
            '--------------------------------------
            QSL_GL1X = QSLGL_PictureBox1.Location.X
            ' QSL_GL1X/Y are form fields like the other stored positions, whereas the numbered
            ' sections below keep their positions in locals.
            QSL_GL1Y = QSLGL_PictureBox1.Location.Y

            'Integer
            Dim solidBrush3 As New SolidBrush(QSL_F_TextBox9.BackColor)    'BackColor影の濃さ
            Dim ShadowWidth2 As Integer = Convert.ToInt32(QSL_F_NumericUpDown1.Value)    '影幅    'LineWidth1
            'アンチエイリアス
            _graphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
            Using font2 As New Font(fontFamilyName2, fontSize2, fontStyle2)
                For i As Integer = 0 - ShadowWidth2 To ShadowWidth2
                    For j As Integer = 0 - ShadowWidth2 To ShadowWidth2
                        _graphics.DrawString(QSLGL_TextBox1.Text, font2, solidBrush3, QSL_GL1X + i, QSL_GL1Y + j)
                    Next j
                Next i
                _graphics.DrawString(QSLGL_TextBox1.Text, font2, solidBrush2, QSL_GL1X, QSL_GL1Y)

            End Using
            font1.Dispose() : solidBrush2.Dispose() : solidBrush3.Dispose()

        Catch ex As Exception
            MessageBox.Show("QSLGL_PictureBox1_Yakituke_Error !!" & vbCrLf & "Error:" & ex.Message)

        End Try
        ''------------------------
        'Draw　From  QSL.  X
        Try
            ' Each numbered section pairs QSL_TextBoxN with marker QSL_PictureBoxN, drawn in the
            ' order 1, 11, 2, 12, 3, 13, 4, 14, 5, 15. To add a field, copy a section and change
            ' both the text box and the marker, keeping them matched.
            Dim fontFamilyName2 As String = QSL_F_TextBox1.Text      'FontFamily
            ' An invalid QSL_F_TextBox2 size throws in every section that reads it, so one bad
            ' value produces one message box per section, fourteen in all.
            Dim fontSize2 As Single = Convert.ToSingle(QSL_F_TextBox2.Text) 'FontSize
            Dim fontStyle2 As FontStyle = FontStyle.Regular        'FontStyle
            If QSL_F_TextBox4.Text = "True" Then fontStyle2 = fontStyle2 Or FontStyle.Bold Else fontStyle2 = fontStyle2 And Not FontStyle.Bold
            If QSL_F_TextBox5.Text = "True" Then fontStyle2 = fontStyle2 Or FontStyle.Italic Else fontStyle2 = fontStyle2 And Not FontStyle.Italic
            If QSL_F_TextBox6.Text = "True" Then fontStyle2 = fontStyle2 Or FontStyle.Underline Else fontStyle2 = fontStyle2 And Not FontStyle.Underline
            Dim font1 As New Font(fontFamilyName2, fontSize2, fontStyle2)


            Dim solidBrush2 As New SolidBrush(QSL_F_TextBox3.BackColor)   'FontColor
            '--------------------------------------
            Dim QSLTo1X As Integer = QSL_PictureBox1.Location.X
            Dim QSLTo1Y As Integer = QSL_PictureBox1.Location.Y

            'Integer
            Dim solidBrush3 As New SolidBrush(QSL_F_TextBox9.BackColor)    'BackColor影の濃さ
            Dim ShadowWidth2 As Integer = Convert.ToInt32(QSL_F_NumericUpDown1.Value)    '影幅    'LineWidth1
            'アンチエイリアス
            _graphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
            Using font2 As New Font(fontFamilyName2, fontSize2, fontStyle2)
                ' The number of calls grows with the square of the width: a shadow width of 3
                ' makes this loop issue 49 DrawString calls, and across the fourteen QSL_F_
                ' sections that is 686 shadow stamps per redraw.
                For i As Integer = 0 - ShadowWidth2 To ShadowWidth2
                    For j As Integer = 0 - ShadowWidth2 To ShadowWidth2
                        _graphics.DrawString(QSL_TextBox1.Text, font2, solidBrush3, QSLTo1X + i, QSLTo1Y + j)
                    Next j
                Next i
                _graphics.DrawString(QSL_TextBox1.Text, font2, solidBrush2, QSLTo1X, QSLTo1Y)

            End Using
            font1.Dispose() : solidBrush2.Dispose() : solidBrush3.Dispose()

        Catch ex As Exception
            MessageBox.Show("QSL_PictureBox1_YakitukeError !!" & vbCrLf & "Error:" & ex.Message)

        End Try

        ''-------
        'Draw From QSL. 11
        Try
            ' Styling is read again from the QSL_F_ boxes here instead of once for all sections;
            ' every section gets the same values only because nothing changes those boxes during
            ' this call.
            Dim fontFamilyName2 As String = QSL_F_TextBox1.Text      'FontFamily
            Dim fontSize2 As Single = Convert.ToSingle(QSL_F_TextBox2.Text) 'FontSize
            Dim fontStyle2 As FontStyle = FontStyle.Regular        'FontStyle
            If QSL_F_TextBox4.Text = "True" Then fontStyle2 = fontStyle2 Or FontStyle.Bold Else fontStyle2 = fontStyle2 And Not FontStyle.Bold
            If QSL_F_TextBox5.Text = "True" Then fontStyle2 = fontStyle2 Or FontStyle.Italic Else fontStyle2 = fontStyle2 And Not FontStyle.Italic
            If QSL_F_TextBox6.Text = "True" Then fontStyle2 = fontStyle2 Or FontStyle.Underline Else fontStyle2 = fontStyle2 And Not FontStyle.Underline
            Dim font1 As New Font(fontFamilyName2, fontSize2, fontStyle2)


            Dim solidBrush2 As New SolidBrush(QSL_F_TextBox3.BackColor)   'FontColor
            '--------------------------------------
            Dim QSLTo1X As Integer = QSL_PictureBox11.Location.X
            Dim QSLTo1Y As Integer = QSL_PictureBox11.Location.Y

            'Integer
            Dim solidBrush3 As New SolidBrush(QSL_F_TextBox9.BackColor)    'BackColor影の濃さ
            Dim ShadowWidth2 As Integer = Convert.ToInt32(QSL_F_NumericUpDown1.Value)    '影幅    'LineWidth1
            'アンチエイリアス
            _graphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
            Using font2 As New Font(fontFamilyName2, fontSize2, fontStyle2)
                For i As Integer = 0 - ShadowWidth2 To ShadowWidth2
                    For j As Integer = 0 - ShadowWidth2 To ShadowWidth2
                        _graphics.DrawString(QSL_TextBox11.Text, font2, solidBrush3, QSLTo1X + i, QSLTo1Y + j)
                    Next j
                Next i
                _graphics.DrawString(QSL_TextBox11.Text, font2, solidBrush2, QSLTo1X, QSLTo1Y)

            End Using
            font1.Dispose() : solidBrush2.Dispose() : solidBrush3.Dispose()

        Catch ex As Exception
            MessageBox.Show("QSL_PictureBox11_YakitukeError !!" & vbCrLf & "Error:" & ex.Message)

        End Try
        'TextBox2.Text From QSL.
        'Draw From QSL. 2
        Try
            ' Field 2 follows field 11 in the drawing order; where markers overlap, text drawn
            ' later covers earlier text and its halo.
            Dim fontFamilyName2 As String = QSL_F_TextBox1.Text      'FontFamily
            Dim fontSize2 As Single = Convert.ToSingle(QSL_F_TextBox2.Text) 'FontSize
            Dim fontStyle2 As FontStyle = FontStyle.Regular        'FontStyle
            If QSL_F_TextBox4.Text = "True" Then fontStyle2 = fontStyle2 Or FontStyle.Bold Else fontStyle2 = fontStyle2 And Not FontStyle.Bold
            If QSL_F_TextBox5.Text = "True" Then fontStyle2 = fontStyle2 Or FontStyle.Italic Else fontStyle2 = fontStyle2 And Not FontStyle.Italic
            If QSL_F_TextBox6.Text = "True" Then fontStyle2 = fontStyle2 Or FontStyle.Underline Else fontStyle2 = fontStyle2 And Not FontStyle.Underline
            Dim font1 As New Font(fontFamilyName2, fontSize2, fontStyle2)


            Dim solidBrush2 As New SolidBrush(QSL_F_TextBox3.BackColor)   'FontColor
            '--------------------------------------
            Dim QSLTo1X As Integer = QSL_PictureBox2.Location.X
            Dim QSLTo1Y As Integer = QSL_PictureBox2.Location.Y

            'Integer
            Dim solidBrush3 As New SolidBrush(QSL_F_TextBox9.BackColor)    'BackColor影の濃さ
            Dim ShadowWidth2 As Integer = Convert.ToInt32(QSL_F_NumericUpDown1.Value)    '影幅    'LineWidth1
            'アンチエイリアス
            _graphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
            Using font2 As New Font(fontFamilyName2, fontSize2, fontStyle2)
                For i As Integer = 0 - ShadowWidth2 To ShadowWidth2
                    For j As Integer = 0 - ShadowWidth2 To ShadowWidth2
                        _graphics.DrawString(QSL_TextBox2.Text, font2, solidBrush3, QSLTo1X + i, QSLTo1Y + j)
                    Next j
                Next i
                _graphics.DrawString(QSL_TextBox2.Text, font2, solidBrush2, QSLTo1X, QSLTo1Y)

            End Using
            font1.Dispose() : solidBrush2.Dispose() : solidBrush3.Dispose()

        Catch ex As Exception
            MessageBox.Show("QSL_PictureBox2_YakitukeError !!" & vbCrLf & "Error:" & ex.Message)

        End Try

        'TextBox12.Text From QSL.
        'Draw From QSL. 12
        Try
            ' Field 12 reads the same QSL_F_ style boxes as field 2, so the two always share font,
            ' color and halo.
            Dim fontFamilyName2 As String = QSL_F_TextBox1.Text      'FontFamily
            Dim fontSize2 As Single = Convert.ToSingle(QSL_F_TextBox2.Text) 'FontSize
            Dim fontStyle2 As FontStyle = FontStyle.Regular        'FontStyle
            If QSL_F_TextBox4.Text = "True" Then fontStyle2 = fontStyle2 Or FontStyle.Bold Else fontStyle2 = fontStyle2 And Not FontStyle.Bold
            If QSL_F_TextBox5.Text = "True" Then fontStyle2 = fontStyle2 Or FontStyle.Italic Else fontStyle2 = fontStyle2 And Not FontStyle.Italic
            If QSL_F_TextBox6.Text = "True" Then fontStyle2 = fontStyle2 Or FontStyle.Underline Else fontStyle2 = fontStyle2 And Not FontStyle.Underline
            Dim font1 As New Font(fontFamilyName2, fontSize2, fontStyle2)


            Dim solidBrush2 As New SolidBrush(QSL_F_TextBox3.BackColor)   'FontColor
            '--------------------------------------
            Dim QSLTo1X As Integer = QSL_PictureBox12.Location.X
            Dim QSLTo1Y As Integer = QSL_PictureBox12.Location.Y

            'Integer
            Dim solidBrush3 As New SolidBrush(QSL_F_TextBox9.BackColor)    'BackColor影の濃さ
            Dim ShadowWidth2 As Integer = Convert.ToInt32(QSL_F_NumericUpDown1.Value)    '影幅    'LineWidth1
            'アンチエイリアス
            _graphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
            Using font2 As New Font(fontFamilyName2, fontSize2, fontStyle2)
                For i As Integer = 0 - ShadowWidth2 To ShadowWidth2
                    For j As Integer = 0 - ShadowWidth2 To ShadowWidth2
                        _graphics.DrawString(QSL_TextBox12.Text, font2, solidBrush3, QSLTo1X + i, QSLTo1Y + j)
                    Next j
                Next i
                _graphics.DrawString(QSL_TextBox12.Text, font2, solidBrush2, QSLTo1X, QSLTo1Y)

            End Using
            font1.Dispose() : solidBrush2.Dispose() : solidBrush3.Dispose()

        Catch ex As Exception
            MessageBox.Show("QSL_PictureBox12_YakitukeError !!" & vbCrLf & "Error:" & ex.Message)

        End Try

        ''------------------------
        'Draw From QSL. 3
        Try
            ' If QSL_F_TextBox1 names a family while QSL_F_TextBox2 is valid, the Font is built
            ' here; a failure still affects only this one section.
            Dim fontFamilyName2 As String = QSL_F_TextBox1.Text      'FontFamily
            Dim fontSize2 As Single = Convert.ToSingle(QSL_F_TextBox2.Text) 'FontSize
            Dim fontStyle2 As FontStyle = FontStyle.Regular        'FontStyle
            If QSL_F_TextBox4.Text = "True" Then fontStyle2 = fontStyle2 Or FontStyle.Bold Else fontStyle2 = fontStyle2 And Not FontStyle.Bold
            If QSL_F_TextBox5.Text = "True" Then fontStyle2 = fontStyle2 Or FontStyle.Italic Else fontStyle2 = fontStyle2 And Not FontStyle.Italic
            If QSL_F_TextBox6.Text = "True" Then fontStyle2 = fontStyle2 Or FontStyle.Underline Else fontStyle2 = fontStyle2 And Not FontStyle.Underline
            Dim font1 As New Font(fontFamilyName2, fontSize2, fontStyle2)


            Dim solidBrush2 As New SolidBrush(QSL_F_TextBox3.BackColor)   'FontColor
            '--------------------------------------
            Dim QSLTo1X As Integer = QSL_PictureBox3.Location.X
            Dim QSLTo1Y As Integer = QSL_PictureBox3.Location.Y

            'Integer
            Dim solidBrush3 As New SolidBrush(QSL_F_TextBox9.BackColor)    'BackColor影の濃さ
            Dim ShadowWidth2 As Integer = Convert.ToInt32(QSL_F_NumericUpDown1.Value)    '影幅    'LineWidth1
            'アンチエイリアス
            _graphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
            Using font2 As New Font(fontFamilyName2, fontSize2, fontStyle2)
                For i As Integer = 0 - ShadowWidth2 To ShadowWidth2
                    For j As Integer = 0 - ShadowWidth2 To ShadowWidth2
                        _graphics.DrawString(QSL_TextBox3.Text, font2, solidBrush3, QSLTo1X + i, QSLTo1Y + j)
                    Next j
                Next i
                _graphics.DrawString(QSL_TextBox3.Text, font2, solidBrush2, QSLTo1X, QSLTo1Y)

            End Using
            font1.Dispose() : solidBrush2.Dispose() : solidBrush3.Dispose()

        Catch ex As Exception
            MessageBox.Show("QSL_PictureBox3_YakitukeError !!" & vbCrLf & "Error:" & ex.Message)

        End Try
        '--------------
        'Draw From QSL. 13
        Try
            ' Field 13 behaves exactly like field 3; only the text box and the marker differ.
            Dim fontFamilyName2 As String = QSL_F_TextBox1.Text      'FontFamily
            Dim fontSize2 As Single = Convert.ToSingle(QSL_F_TextBox2.Text) 'FontSize
            Dim fontStyle2 As FontStyle = FontStyle.Regular        'FontStyle
            If QSL_F_TextBox4.Text = "True" Then fontStyle2 = fontStyle2 Or FontStyle.Bold Else fontStyle2 = fontStyle2 And Not FontStyle.Bold
            If QSL_F_TextBox5.Text = "True" Then fontStyle2 = fontStyle2 Or FontStyle.Italic Else fontStyle2 = fontStyle2 And Not FontStyle.Italic
            If QSL_F_TextBox6.Text = "True" Then fontStyle2 = fontStyle2 Or FontStyle.Underline Else fontStyle2 = fontStyle2 And Not FontStyle.Underline
            Dim font1 As New Font(fontFamilyName2, fontSize2, fontStyle2)


            Dim solidBrush2 As New SolidBrush(QSL_F_TextBox3.BackColor)   'FontColor
            '--------------------------------------
            Dim QSLTo1X As Integer = QSL_PictureBox13.Location.X
            Dim QSLTo1Y As Integer = QSL_PictureBox13.Location.Y

            'Integer
            Dim solidBrush3 As New SolidBrush(QSL_F_TextBox9.BackColor)    'BackColor影の濃さ
            Dim ShadowWidth2 As Integer = Convert.ToInt32(QSL_F_NumericUpDown1.Value)    '影幅    'LineWidth1
            'アンチエイリアス
            _graphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
            Using font2 As New Font(fontFamilyName2, fontSize2, fontStyle2)
                For i As Integer = 0 - ShadowWidth2 To ShadowWidth2
                    For j As Integer = 0 - ShadowWidth2 To ShadowWidth2
                        _graphics.DrawString(QSL_TextBox13.Text, font2, solidBrush3, QSLTo1X + i, QSLTo1Y + j)
                    Next j
                Next i
                _graphics.DrawString(QSL_TextBox13.Text, font2, solidBrush2, QSLTo1X, QSLTo1Y)

            End Using
            font1.Dispose() : solidBrush2.Dispose() : solidBrush3.Dispose()

        Catch ex As Exception
            MessageBox.Show("QSL_PictureBox13_YakitukeError !!" & vbCrLf & "Error:" & ex.Message)

        End Try
        '--------------
        'Draw From QSL. 4
        Try
            ' Field 4 has the same structure as the other numbered sections; if it throws, only
            ' this field is missing from the card.
            Dim fontFamilyName2 As String = QSL_F_TextBox1.Text      'FontFamily
            Dim fontSize2 As Single = Convert.ToSingle(QSL_F_TextBox2.Text) 'FontSize
            Dim fontStyle2 As FontStyle = FontStyle.Regular        'FontStyle
            If QSL_F_TextBox4.Text = "True" Then fontStyle2 = fontStyle2 Or FontStyle.Bold Else fontStyle2 = fontStyle2 And Not FontStyle.Bold
            If QSL_F_TextBox5.Text = "True" Then fontStyle2 = fontStyle2 Or FontStyle.Italic Else fontStyle2 = fontStyle2 And Not FontStyle.Italic
            If QSL_F_TextBox6.Text = "True" Then fontStyle2 = fontStyle2 Or FontStyle.Underline Else fontStyle2 = fontStyle2 And Not FontStyle.Underline
            Dim font1 As New Font(fontFamilyName2, fontSize2, fontStyle2)


            Dim solidBrush2 As New SolidBrush(QSL_F_TextBox3.BackColor)   'FontColor
            '--------------------------------------
            Dim QSLTo1X As Integer = QSL_PictureBox4.Location.X
            Dim QSLTo1Y As Integer = QSL_PictureBox4.Location.Y

            'Integer
            Dim solidBrush3 As New SolidBrush(QSL_F_TextBox9.BackColor)    'BackColor影の濃さ
            Dim ShadowWidth2 As Integer = Convert.ToInt32(QSL_F_NumericUpDown1.Value)    '影幅    'LineWidth1
            'アンチエイリアス
            _graphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
            Using font2 As New Font(fontFamilyName2, fontSize2, fontStyle2)
                For i As Integer = 0 - ShadowWidth2 To ShadowWidth2
                    For j As Integer = 0 - ShadowWidth2 To ShadowWidth2
                        _graphics.DrawString(QSL_TextBox4.Text, font2, solidBrush3, QSLTo1X + i, QSLTo1Y + j)
                    Next j
                Next i
                _graphics.DrawString(QSL_TextBox4.Text, font2, solidBrush2, QSLTo1X, QSLTo1Y)

            End Using
            font1.Dispose() : solidBrush2.Dispose() : solidBrush3.Dispose()

        Catch ex As Exception
            MessageBox.Show("QSL_PictureBox4_YakitukeError !!" & vbCrLf & "Error:" & ex.Message)

        End Try

        ''--------------------
        'Draw From QSL. 14
        Try
            ' Field 14 reuses the QSL_F_ style; a "True" in QSL_F_TextBox6 underlines it together
            ' with every other QSL_F_ field.
            Dim fontFamilyName2 As String = QSL_F_TextBox1.Text      'FontFamily
            Dim fontSize2 As Single = Convert.ToSingle(QSL_F_TextBox2.Text) 'FontSize
            Dim fontStyle2 As FontStyle = FontStyle.Regular        'FontStyle
            If QSL_F_TextBox4.Text = "True" Then fontStyle2 = fontStyle2 Or FontStyle.Bold Else fontStyle2 = fontStyle2 And Not FontStyle.Bold
            If QSL_F_TextBox5.Text = "True" Then fontStyle2 = fontStyle2 Or FontStyle.Italic Else fontStyle2 = fontStyle2 And Not FontStyle.Italic
            If QSL_F_TextBox6.Text = "True" Then fontStyle2 = fontStyle2 Or FontStyle.Underline Else fontStyle2 = fontStyle2 And Not FontStyle.Underline
            Dim font1 As New Font(fontFamilyName2, fontSize2, fontStyle2)


            Dim solidBrush2 As New SolidBrush(QSL_F_TextBox3.BackColor)   'FontColor
            '--------------------------------------
            Dim QSLTo1X As Integer = QSL_PictureBox14.Location.X
            Dim QSLTo1Y As Integer = QSL_PictureBox14.Location.Y

            'Integer
            Dim solidBrush3 As New SolidBrush(QSL_F_TextBox9.BackColor)    'BackColor影の濃さ
            Dim ShadowWidth2 As Integer = Convert.ToInt32(QSL_F_NumericUpDown1.Value)    '影幅    'LineWidth1
            'アンチエイリアス
            _graphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
            Using font2 As New Font(fontFamilyName2, fontSize2, fontStyle2)
                For i As Integer = 0 - ShadowWidth2 To ShadowWidth2
                    For j As Integer = 0 - ShadowWidth2 To ShadowWidth2
                        _graphics.DrawString(QSL_TextBox14.Text, font2, solidBrush3, QSLTo1X + i, QSLTo1Y + j)
                    Next j
                Next i
                _graphics.DrawString(QSL_TextBox14.Text, font2, solidBrush2, QSLTo1X, QSLTo1Y)

            End Using
            font1.Dispose() : solidBrush2.Dispose() : solidBrush3.Dispose()

        Catch ex As Exception
            MessageBox.Show("QSL_PictureBox14_YakitukeError !!" & vbCrLf & "Error:" & ex.Message)

        End Try
        ''-------------
        'Draw From QSL. 5
        Try
            ' Field 5 is drawn after field 14 and before field 15, so later text overwrites it
            ' where they overlap.
            Dim fontFamilyName2 As String = QSL_F_TextBox1.Text      'FontFamily
            Dim fontSize2 As Single = Convert.ToSingle(QSL_F_TextBox2.Text) 'FontSize
            Dim fontStyle2 As FontStyle = FontStyle.Regular        'FontStyle
            If QSL_F_TextBox4.Text = "True" Then fontStyle2 = fontStyle2 Or FontStyle.Bold Else fontStyle2 = fontStyle2 And Not FontStyle.Bold
            If QSL_F_TextBox5.Text = "True" Then fontStyle2 = fontStyle2 Or FontStyle.Italic Else fontStyle2 = fontStyle2 And Not FontStyle.Italic
            If QSL_F_TextBox6.Text = "True" Then fontStyle2 = fontStyle2 Or FontStyle.Underline Else fontStyle2 = fontStyle2 And Not FontStyle.Underline
            Dim font1 As New Font(fontFamilyName2, fontSize2, fontStyle2)


            Dim solidBrush2 As New SolidBrush(QSL_F_TextBox3.BackColor)   'FontColor
            '--------------------------------------
            Dim QSLTo1X As Integer = QSL_PictureBox5.Location.X
            Dim QSLTo1Y As Integer = QSL_PictureBox5.Location.Y

            'Integer
            Dim solidBrush3 As New SolidBrush(QSL_F_TextBox9.BackColor)    'BackColor影の濃さ
            Dim ShadowWidth2 As Integer = Convert.ToInt32(QSL_F_NumericUpDown1.Value)    '影幅    'LineWidth1
            'アンチエイリアス
            _graphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
            Using font2 As New Font(fontFamilyName2, fontSize2, fontStyle2)
                For i As Integer = 0 - ShadowWidth2 To ShadowWidth2
                    For j As Integer = 0 - ShadowWidth2 To ShadowWidth2
                        _graphics.DrawString(QSL_TextBox5.Text, font2, solidBrush3, QSLTo1X + i, QSLTo1Y + j)
                    Next j
                Next i
                _graphics.DrawString(QSL_TextBox5.Text, font2, solidBrush2, QSLTo1X, QSLTo1Y)

            End Using
            font1.Dispose() : solidBrush2.Dispose() : solidBrush3.Dispose()

        Catch ex As Exception
            MessageBox.Show("QSL_PictureBox5_YakitukeError !!" & vbCrLf & "Error:" & ex.Message)

        End Try
        ''-------------
        'Draw From QSL. 15
        Try
            ' Field 15 is the last numbered field; the sections that follow draw the QSLCof text,
            ' the ToRadio line and the rig text.
            Dim fontFamilyName2 As String = QSL_F_TextBox1.Text      'FontFamily
            Dim fontSize2 As Single = Convert.ToSingle(QSL_F_TextBox2.Text) 'FontSize
            Dim fontStyle2 As FontStyle = FontStyle.Regular        'FontStyle
            If QSL_F_TextBox4.Text = "True" Then fontStyle2 = fontStyle2 Or FontStyle.Bold Else fontStyle2 = fontStyle2 And Not FontStyle.Bold
            If QSL_F_TextBox5.Text = "True" Then fontStyle2 = fontStyle2 Or FontStyle.Italic Else fontStyle2 = fontStyle2 And Not FontStyle.Italic
            If QSL_F_TextBox6.Text = "True" Then fontStyle2 = fontStyle2 Or FontStyle.Underline Else fontStyle2 = fontStyle2 And Not FontStyle.Underline
            Dim font1 As New Font(fontFamilyName2, fontSize2, fontStyle2)


            Dim solidBrush2 As New SolidBrush(QSL_F_TextBox3.BackColor)   'FontColor
            '--------------------------------------
            Dim QSLTo1X As Integer = QSL_PictureBox15.Location.X
            Dim QSLTo1Y As Integer = QSL_PictureBox15.Location.Y

            'Integer
            Dim solidBrush3 As New SolidBrush(QSL_F_TextBox9.BackColor)    'BackColor影の濃さ
            Dim ShadowWidth2 As Integer = Convert.ToInt32(QSL_F_NumericUpDown1.Value)    '影幅    'LineWidth1
            'アンチエイリアス
            _graphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
            Using font2 As New Font(fontFamilyName2, fontSize2, fontStyle2)
                For i As Integer = 0 - ShadowWidth2 To ShadowWidth2
                    For j As Integer = 0 - ShadowWidth2 To ShadowWidth2
                        _graphics.DrawString(QSL_TextBox15.Text, font2, solidBrush3, QSLTo1X + i, QSLTo1Y + j)
                    Next j
                Next i
                _graphics.DrawString(QSL_TextBox15.Text, font2, solidBrush2, QSLTo1X, QSLTo1Y)

            End Using
            font1.Dispose() : solidBrush2.Dispose() : solidBrush3.Dispose()

        Catch ex As Exception
            MessageBox.Show("QSL_PictureBox15_YakitukeError !!" & vbCrLf & "Error:" & ex.Message)

        End Try
        ''-------------
        'QSLCof 描画
        Try
            ' The QSLCof text is styled by the same QSL_F_ boxes as the numbered fields.
            Dim fontFamilyName2 As String = QSL_F_TextBox1.Text      'FontFamily
            Dim fontSize2 As Single = Convert.ToSingle(QSL_F_TextBox2.Text) 'FontSize
            Dim fontStyle2 As FontStyle = FontStyle.Regular        'FontStyle
            If QSL_F_TextBox4.Text = "True" Then fontStyle2 = fontStyle2 Or FontStyle.Bold Else fontStyle2 = fontStyle2 And Not FontStyle.Bold
            If QSL_F_TextBox5.Text = "True" Then fontStyle2 = fontStyle2 Or FontStyle.Italic Else fontStyle2 = fontStyle2 And Not FontStyle.Italic
            If QSL_F_TextBox6.Text = "True" Then fontStyle2 = fontStyle2 Or FontStyle.Underline Else fontStyle2 = fontStyle2 And Not FontStyle.Underline
            Dim font1 As New Font(fontFamilyName2, fontSize2, fontStyle2)


            Dim solidBrush2 As New SolidBrush(QSL_F_TextBox3.BackColor)   'FontColor
            '--------------------------------------
            Dim QSLTo1X As Integer = QSLCof_PictureBox1.Location.X
            Dim QSLTo1Y As Integer = QSLCof_PictureBox1.Location.Y

            'Integer
            Dim solidBrush3 As New SolidBrush(QSL_F_TextBox9.BackColor)    'BackColor影の濃さ
            Dim ShadowWidth2 As Integer = Convert.ToInt32(QSL_F_NumericUpDown1.Value)    '影幅    'LineWidth1
            'アンチエイリアス
            _graphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
            Using font2 As New Font(fontFamilyName2, fontSize2, fontStyle2)
                For i As Integer = 0 - ShadowWidth2 To ShadowWidth2
                    For j As Integer = 0 - ShadowWidth2 To ShadowWidth2
                        _graphics.DrawString(QSLCof_TextBox1.Text, font2, solidBrush3, QSLTo1X + i, QSLTo1Y + j)
                    Next j
                Next i
                _graphics.DrawString(QSLCof_TextBox1.Text, font2, solidBrush2, QSLTo1X, QSLTo1Y)

            End Using
            font1.Dispose() : solidBrush2.Dispose() : solidBrush3.Dispose()

        Catch ex As Exception
            MessageBox.Show("QSLCof_PictureBox1_YakitukeError !!" & vbCrLf & "Error:" & ex.Message)

        End Try
        ''-------------
        'Draw ToRadio Ur
        Try
            ' This section draws a fixed "ToRadio " label, so it never comes out blank the way the
            ' other fields can.
            Dim fontFamilyName2 As String = QSL_F_TextBox1.Text      'FontFamily
            Dim fontSize2 As Single = Convert.ToSingle(QSL_F_TextBox2.Text) 'FontSize
            Dim fontStyle2 As FontStyle = FontStyle.Regular        'FontStyle
            If QSL_F_TextBox4.Text = "True" Then fontStyle2 = fontStyle2 Or FontStyle.Bold Else fontStyle2 = fontStyle2 And Not FontStyle.Bold
            If QSL_F_TextBox5.Text = "True" Then fontStyle2 = fontStyle2 Or FontStyle.Italic Else fontStyle2 = fontStyle2 And Not FontStyle.Italic
            If QSL_F_TextBox6.Text = "True" Then fontStyle2 = fontStyle2 Or FontStyle.Underline Else fontStyle2 = fontStyle2 And Not FontStyle.Underline
            Dim font1 As New Font(fontFamilyName2, fontSize2, fontStyle2)


            Dim solidBrush2 As New SolidBrush(QSL_F_TextBox3.BackColor)   'FontColor
            '--------------------------------------
            Dim QSLTo1X As Integer = QSLUr_PictureBox1.Location.X
            Dim QSLTo1Y As Integer = QSLUr_PictureBox1.Location.Y

            'Integer
            Dim solidBrush3 As New SolidBrush(QSL_F_TextBox9.BackColor)    'BackColor影の濃さ
            Dim ShadowWidth2 As Integer = Convert.ToInt32(QSL_F_NumericUpDown1.Value)    '影幅    'LineWidth1
            'アンチエイリアス
            _graphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
            Using font2 As New Font(fontFamilyName2, fontSize2, fontStyle2)
                For i As Integer = 0 - ShadowWidth2 To ShadowWidth2
                    For j As Integer = 0 - ShadowWidth2 To ShadowWidth2
                        ' The label is "ToRadio ", the QSLUr_TextBox1 text and two trailing
                        ' spaces, so "ABC" becomes "ToRadio ABC  ". QSLUr_TextBox1 also starts the
                        ' remote line drawn earlier, so its text appears twice on the card.
                        _graphics.DrawString("ToRadio " & QSLUr_TextBox1.Text & "  ", font2, solidBrush3, QSLTo1X + i, QSLTo1Y + j)
                    Next j
                Next i
                _graphics.DrawString("ToRadio " & QSLUr_TextBox1.Text & "  ", font2, solidBrush2, QSLTo1X, QSLTo1Y)

            End Using
            font1.Dispose() : solidBrush2.Dispose() : solidBrush3.Dispose()

        Catch ex As Exception
            MessageBox.Show("QSL_UR_PictureBox1_YakitukeError !!" & vbCrLf & "Error:" & ex.Message)

        End Try


        ''------------------------------------------------------------------
        ''--------------------------------
        'ラジオ切替 RIG1
        '--- 
        Try
            'ラジオ切替
            Dim s As String = ""
            ' Three radio buttons choose among three rig text boxes. They are tested in the order
            ' 1, 2, 3, so if several report Checked the last one wins, and with none checked the
            ' text is empty.
            If QSLRig_RadioButton1.Checked = True Then
                s = QSLRIG_TextBox1.Text
            End If
            If QSLRig_RadioButton2.Checked = True Then
                s = QSLRIG_TextBox2.Text
            End If
            If QSLRig_RadioButton3.Checked = True Then
                s = QSLRIG_TextBox3.Text
            End If
            'Graphic 　色　フォント　サイズ　特技　配置　変更上書き
            Dim fontFamilyName1 As String = QSL_F_TextBox1.Text      'FontFamily
            Dim fontSize1 As Single = Convert.ToSingle(QSL_F_TextBox2.Text) 'FontSize
            Dim fontStyle1 As FontStyle = FontStyle.Regular        'FontStyle
            If QSL_F_TextBox4.Text = "True" Then fontStyle1 = fontStyle1 Or FontStyle.Bold Else fontStyle1 = fontStyle1 And Not FontStyle.Bold
            If QSL_F_TextBox5.Text = "True" Then fontStyle1 = fontStyle1 Or FontStyle.Italic Else fontStyle1 = fontStyle1 And Not FontStyle.Italic
            If QSL_F_TextBox6.Text = "True" Then fontStyle1 = fontStyle1 Or FontStyle.Underline Else fontStyle1 = fontStyle1 And Not FontStyle.Underline
            Dim font1 As New Font(fontFamilyName1, fontSize1, fontStyle1)


            Dim solidBrush1 As New SolidBrush(QSL_F_TextBox3.BackColor)   'FontColor
            '--------------------------------------
            Dim RIGX1 As Integer = QSLRIG_PictureBox1.Location.X  '始点X
            ' RIGX1/RIGY1 are locals, so unlike the remote, QTH, My and gray-line positions, the
            ' rig position is not kept after the call.
            Dim RIGY1 As Integer = QSLRIG_PictureBox1.Location.Y  '始点Y
            'Integer
            Dim solidBrush2 As New SolidBrush(QSL_F_TextBox9.BackColor)    'BackColor影の濃さ
            Dim ShadowWidth1 As Integer = Convert.ToInt32(QSL_F_NumericUpDown1.Value)    '影幅    'LineWidth1
            'アンチエイリアス
            _graphics.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAlias
            Using font2 As New Font(fontFamilyName1, fontSize1, fontStyle1)
                For i As Integer = 0 - ShadowWidth1 To ShadowWidth1
                    For j As Integer = 0 - ShadowWidth1 To ShadowWidth1
                        ' The halo is stamped with solidBrush2, which in this section holds the
                        ' shadow color; solidBrush1 is the font color used for the final draw.
                        _graphics.DrawString(s, font2, solidBrush2, RIGX1 + i, RIGY1 + j)
                    Next j
                Next i
                _graphics.DrawString(s, font2, solidBrush1, RIGX1, RIGY1)

            End Using
            font1.Dispose() : solidBrush1.Dispose() : solidBrush2.Dispose()

        Catch ex As Exception
            MessageBox.Show("QSLTIG_PictureBox1_YakitukeError !!" & vbCrLf & "Error:" & ex.Message)
        End Try
        ''--------------------------------------------------------------------------------------

        'WebLoad
        ' Mono shows InitialImage while it loads; keeping the drawn card there holds it in
        ' PictureBox1.Image until the picture is back, as .NET does.
        PictureBox1.InitialImage = PictureBox1.Image
        ' LoadAsync returns at once and reads the picture in the background. When it completes,
        ' PictureBox1.Image becomes the loaded picture, while _graphics still refers to the
        ' 640×422 bitmap drawn above. Backslashes are turned into the platform separator so that a
        ' Windows-style path in TextBox2 also resolves where the separator is "/"; on Windows the
        ' Replace changes nothing.
        PictureBox1.LoadAsync(TextBox2.Text.Replace("\", IO.Path.DirectorySeparatorChar))

    End Sub    ''QSLp_Print_SET

End Class
