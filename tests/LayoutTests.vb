''' <summary>
''' Checks that the card's text areas can be dragged, that the basic-position button puts them back
''' at fixed places, and that the JA/DX radio buttons, the GL check box and the context-menu items
''' change the form's settings and the drawn card. Drag, Menu and Click raise protected mouse events
''' by reflection, so only the cursor position is real input.
''' </summary>
Public Class LayoutTests
    ''' <summary>Drags a text area with the left button so that its grab point ends at the form point.</summary>
    Private Shared Sub Drag(form As Form1, area As Control, target As Point)
        ' MouseDown at (5, 5) sets the grab point; the MouseMove event still carries (5, 5), so
        ' the new place can only come from the cursor, set 5 pixels right and down of the target
        ' in screen coordinates.
        Mouse(area, "MouseDown")
        Cursor.Position = form.PointToScreen(target + New Size(5, 5))
        Mouse(area, "MouseMove")
        Mouse(area, "MouseUp")
    End Sub

    <Fact>
    Public Sub DraggingMovesTheAreasAndBasicPositionPutsThemBack()
        Dim form = Open(Settings)
        Drag(form, form.QSLRem_PictureBox1, New Point(120, 60))
        Assert.Equal(New Point(120, 60), form.QSLRem_PictureBox1.Location)
        Drag(form, form.QSL_PictureBox15, New Point(425, 318))
        ' Dragging QSL_PictureBox15 is expected to move the mode box QSL_PictureBoxM1 too, to 10
        ' right and 40 down of the (90, 250) that Button14 restores.
        Assert.Equal(New Point(100, 290), form.QSL_PictureBoxM1.Location)
        Assert.Equal(New Point(425, 318), form.QSL_PictureBox15.Location)

        ' Button14 returns every listed area to its basic position, undoing both drags.
        Click(form.Button14)
        Assert.Equal(New Point(90, 250), form.QSL_PictureBoxM1.Location)
        Assert.Equal(New Point(70, 25), form.QSLRem_PictureBox1.Location)
        Assert.Equal(New Point(200, 70), form.QSLMy_PictureBox1.Location)
        Assert.Equal(New Point(150, 340), form.QTH_PictureBox1.Location)
        Assert.Equal(New Point(370, 200), form.QSLGL_PictureBox1.Location)
        form.Dispose()
    End Sub

    <Fact>
    Public Sub JaAndDxPickTheTextsAndTheGlBoxShowsTheGl()
        Dim form = Open(Settings)
        Click(form.RadioButton4)
        Assert.True(form.QTH_RadioButton2.Checked And form.QSL_Rem_RadioButton2.Checked)
        Click(form.RadioButton3)
        Assert.True(form.QTH_RadioButton1.Checked And form.QSL_Rem_RadioButton1.Checked)
        ' A raised MouseClick does not toggle a check box, so the state is set first and the click
        ' only runs the form's handler; this pattern recurs in the other test files.
        form.QSLGL_CheckBox1.Checked = False
        Click(form.QSLGL_CheckBox1)
        Assert.False(form.QSLGL_PictureBox1.Visible)
        form.Dispose()
    End Sub

    <Fact>
    Public Sub CardMenusSetColoursAndWidthsThatTheDrawnCardUses()
        Dim form = Open(Settings)
        ' Starting at 7, two Waku＋ steps are expected to end at 8, so the width is held at 8
        ' rather than reaching 9.
        form.P1_W_NumericUpDown1.Value = 7
        Menu(form, form.PictureBox1, "Waku＋")
        Menu(form, form.PictureBox1, "Waku＋")
        Assert.Equal(8D, form.P1_W_NumericUpDown1.Value)
        ' The chosen colour is stored as R,G,B text in the frame colour box.
        Answer = Color.Red
        Menu(form, form.PictureBox1, "Waku Color")
        Assert.Equal("255,0,0", form.P1_W_TextBox1.Text)
        Menu(form, form.QSL_PictureBoxM1, "Kisen_2")
        Assert.Equal(2D, form.Kisen_NumericUpDown1.Value)

        Answer = Color.Lime
        ' The right-pressed area decides what an item changes: Font Color on QSL_PictureBox11 sets
        ' a box's back colour, and Waku Color on QTH_PictureBox1 sets QSL_J_TextBox9, not
        ' P1_W_TextBox1.
        Menu(form, form.QSL_PictureBox11, "Font Color")
        Assert.Equal(Color.Lime.ToArgb(), form.QSL_F_TextBox3.BackColor.ToArgb())
        Menu(form, form.QTH_PictureBox1, "Waku Color")
        Assert.Equal("0,255,0", form.QSL_J_TextBox9.Text)
        ' From 1, two Waku ー steps end at 0, so 0 is the floor and the second step changes
        ' nothing.
        form.QSLMy_NumericUpDown1.Value = 1
        Menu(form, form.QSLMy_PictureBox1, "Waku ー")
        Menu(form, form.QSLMy_PictureBox1, "Waku ー")
        Assert.Equal(0D, form.QSLMy_NumericUpDown1.Value)

        Menu(form, form.PictureBox1, "Pic_Copy")
        Dim card = CType(ClipboardImage(), Bitmap)
        ' Pixel (1, 200) is on the card's left edge, inside the 8-wide frame in the red chosen
        ' earlier, so the copied card uses the menu's settings.
        Assert.Equal(Color.Red.ToArgb(), card.GetPixel(1, 200).ToArgb())
        form.Dispose()
    End Sub
End Class
