' Partial class for the main window that holds the overlay layout fields, the context-menu items
' and the startup routine. Form1_Load prepares the window in a fixed order: it stops a second
' running copy, sets the window geometry, reads the INI file and keeps the window on screen. It
' then creates the work folders, checks for a window of class "TThwin", and shows the card image
' with the overlay picture boxes placed on it. Last, it fills the combo boxes, turns stored
' "r,g,b" texts into swatch colours and starts Timer1. The overlay position fields are checked for
' range only after LOAD_ini_File has run, so the clamps act on whatever values exist at that
' point.
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private HamlogOnOff As String = ""

    Private HamlogEditON As String = ""

    Dim MailTX_NO As String = "NO"
    Dim TenpuTXT As String = ""
    Dim MailTenpTXT As String = ""
    ''' <summary>
    ''' Read once when the form instance is created; being ReadOnly, it keeps that moment for the
    ''' life of the form.
    ''' </summary>
    Private ReadOnly JST_T As Date = Date.Now

    Private Const THW_QSL As Integer = 10
    Private Const THW_TEISEI As Integer = 20
    Private Const THW_Get_CALL As Integer = 100
    Private Const THW_Get_QSL As Integer = 110

    ''' <summary>
    ''' Default pixel positions of the overlay boxes inside the 640x422 card picture. Form1_Load
    ''' uses the same numbers as fallbacks when a value is out of range, except the Rem Y fallback,
    ''' which is 25.
    ''' </summary>
    Private QSL_M1X As Integer = 90
    Private QSL_M1Y As Integer = 250
    Private QSL_My1X As Integer = 200
    Private QSL_My1Y As Integer = 70
    Private QSL_JCC1X As Integer = 150
    Private QSL_JCC1Y As Integer = 340
    Private QSL_GL1X As Integer = 370
    Private QSL_GL1Y As Integer = 200
    Private QSL_Rem1X As Integer = 70
    Private QSL_Rem1Y As Integer = 250

    Private Pic1_AD As String = "C:\"
    Private Pic1_JPG As String = "C:\RALTETO\Q513_QSL.jpg"

    ''' <summary>
    ''' Each menu item gets its click handler when the field is created, so the handlers are wired
    ''' before the constructor body runs. The groups below repeat the same colour and border-width
    ''' actions, one group per overlay.
    ''' </summary>
    Private ReadOnly P1_Image As New ToolStripMenuItem("Load_Pic (画像取り込む)", Nothing, New EventHandler(AddressOf P1_Image_Click))
    Private ReadOnly P1_Copy As New ToolStripMenuItem("Pic_Copy (コピー)", Nothing, New EventHandler(AddressOf P1_Copy_Click))
    Private ReadOnly P1_Waku_Color As New ToolStripMenuItem("Waku Color (枠色)", Nothing, New EventHandler(AddressOf P1_Waku_Color_Click))
    Private ReadOnly P1_Waku_P As New ToolStripMenuItem("Waku＋ (枠幅＋)", Nothing, New EventHandler(AddressOf P1_Waku_P_Click))
    Private ReadOnly P1_Waku_M As New ToolStripMenuItem("Waku ー (枠幅 ー)", Nothing, New EventHandler(AddressOf P1_Waku_M_Click))

    ''' <summary>
    ''' Ruling-line items: one colour entry plus three line choices.
    ''' </summary>
    Private ReadOnly Kisen_Font_Color As New ToolStripMenuItem("K Color (罫線 色)", Nothing, New EventHandler(AddressOf Kisen_Color_Click))
    Private ReadOnly RulingLine1MenuItem As New ToolStripMenuItem("Kisen_1 (罫線 1)", Nothing, New EventHandler(AddressOf Kisen_1_Click))
    Private ReadOnly RulingLine2MenuItem As New ToolStripMenuItem("Kisen_2 (罫線 2)", Nothing, New EventHandler(AddressOf Kisen_2_Click))
    Private ReadOnly RulingLine3MenuItem As New ToolStripMenuItem("Kisen_3 (罫線 3)", Nothing, New EventHandler(AddressOf Kisen_3_Click))

    Private ReadOnly QSL_Font_Color As New ToolStripMenuItem("Font Color (Font 色)", Nothing, New EventHandler(AddressOf QSL_Font_Color_Click))
    Private ReadOnly QSL_Waku_Color As New ToolStripMenuItem("Waku Color (枠色)", Nothing, New EventHandler(AddressOf QSL_Waku_Color_Click))
    Private ReadOnly QSL_Waku_P As New ToolStripMenuItem("Waku ＋(枠幅 ＋)", Nothing, New EventHandler(AddressOf QSL_Waku_P_Click))
    Private ReadOnly QSL_Waku_M As New ToolStripMenuItem("Waku ー (枠幅 ー)", Nothing, New EventHandler(AddressOf QSL_Waku_M_Click))

    Private ReadOnly QSLMy_Font_Color As New ToolStripMenuItem("Font Color (Font 色)", Nothing, New EventHandler(AddressOf QSLMy_Font_Color_Click))
    Private ReadOnly QSLMy_Waku_Color As New ToolStripMenuItem("Waku Color (枠色)", Nothing, New EventHandler(AddressOf QSLMy_Waku_Color_Click))
    Private ReadOnly QSLMy_Waku_P As New ToolStripMenuItem("Waku ＋ (枠幅 ＋)", Nothing, New EventHandler(AddressOf QSLMy_Waku_P_Click))
    Private ReadOnly QSLMy_Waku_M As New ToolStripMenuItem("Waku ー (枠幅 ー)", Nothing, New EventHandler(AddressOf QSLMy_Waku_M_Click))

    Private ReadOnly QSLRem_Font_Color As New ToolStripMenuItem("Font Color (Font 色)", Nothing, New EventHandler(AddressOf QSLRem_Font_Color_Click))
    Private ReadOnly QSLRem_Waku_Color As New ToolStripMenuItem("Waku Color (枠色)", Nothing, New EventHandler(AddressOf QSLRem_Waku_Color_Click))
    Private ReadOnly QSLRem_Waku_P As New ToolStripMenuItem("Waku ＋ (枠幅 ＋)", Nothing, New EventHandler(AddressOf QSLRem_Waku_P_Click))
    Private ReadOnly QSLRem_Waku_M As New ToolStripMenuItem("Waku ー (枠幅 ー)", Nothing, New EventHandler(AddressOf QSLRem_Waku_M_Click))

    Private ReadOnly QSLJCC_Font_Color As New ToolStripMenuItem("Font Color (Font 色)", Nothing, New EventHandler(AddressOf QSLJCC_Font_Color_Click))
    Private ReadOnly QSLJCC_Waku_Color As New ToolStripMenuItem("Waku Color (枠色)", Nothing, New EventHandler(AddressOf QSLJCC_Waku_Color_Click))
    Private ReadOnly QSLJCC_Waku_P As New ToolStripMenuItem("Waku ＋(枠 幅＋)", Nothing, New EventHandler(AddressOf QSLJCC_Waku_P_Click))
    Private ReadOnly QSLJCC_Waku_M As New ToolStripMenuItem("Waku ー (枠幅 ー)", Nothing, New EventHandler(AddressOf QSLJCC_Waku_M_Click))

    ''' <summary>
    ''' Builds the designer controls. Everything else about the startup state is set in Form1_Load.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Order matters here. The geometry is set before LOAD_ini_File so INI values can override it,
    ''' and the on-screen check and the colour parsing come after it so they see the loaded values.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load

        ' Processes pending window messages before the startup checks begin.
        My.Application.DoEvents()

        '多重起動のチェック
        Dim ps As Process() =
            Process.GetProcessesByName(Process.GetCurrentProcess().ProcessName)
        ' The list includes this process, so more than one entry means another process with the
        ' same executable name is running. End terminates at once without running the rest of
        ' Load.
        If ps.Length > 1 Then
            MessageBox.Show("多重起動はできません。")
            End
        End If

        'デザイナーで設定してもフォーム表示前に変わっているので設定（メインタブチャンネルメモが変わる）
        Me.Left = 10
        Me.Top = 90
        Me.Width = 969 + 0
        Me.Height = 500 + 0

        ' Fixed 90x20 tabs. With OwnerDrawFixed the control does not paint the tab captions
        ' itself; a DrawItem handler must draw them.
        TabControl1.SizeMode = TabSizeMode.Fixed
        TabControl1.ItemSize = New Size(90, 20)
        TabControl1.DrawMode = TabDrawMode.OwnerDrawFixed

        '－－－－－　ＳＥＴ１ （INI 読込み）－－－－スタート
        Call LOAD_ini_File()
        '－－－－－　ＳＥＴ１ （INI 読込み）－－－－エンド

        Try
            ' Only the top-left corner is checked, against the primary screen's working area.
            ' Example: a loaded Left of 2500 on a 1920-wide working area becomes 90, and a
            ' negative Top becomes 90.
            Dim w As Integer = Screen.PrimaryScreen.WorkingArea.Width
            Dim h As Integer = Screen.PrimaryScreen.WorkingArea.Height
            If Me.Left < 0 Then Me.Left = 90
            If Me.Top < 0 Then Me.Top = 90

            ' -32000 is the coordinate Windows reports for a minimized window; a saved minimized
            ' position is pulled back to 90.
            If Me.Left = -32000 Then Me.Left = 90
            If Me.Top = -32000 Then Me.Top = 90

            If w < Me.Left Then Me.Left = 90
            If h < Me.Top Then Me.Top = 90

        Catch ex As Exception
            ' On failure the window keeps its current position and startup continues.
            Dim rst1 = MessageBox.Show("Form1_Form_SET_Error ! " + vbCrLf + ex.Message, "N201_Form1_SET1", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
        End Try

        Dim AD As String
        ' Makes sure the Email_AD folder under the program folder exists before anything uses it.
        AD = System.Windows.Forms.Application.StartupPath + "\Email_AD"
        Dim isExistsDirectory As Boolean = System.IO.Directory.Exists(AD)
        If isExistsDirectory = False Then
            System.IO.Directory.CreateDirectory(AD)
        End If

        ' Same for the QSLp folder.
        AD = System.Windows.Forms.Application.StartupPath + "\QSLp"
        isExistsDirectory = System.IO.Directory.Exists(AD)
        If isExistsDirectory = False Then
            System.IO.Directory.CreateDirectory(AD)
        End If

        'HamLog起動確認
        Try
            Dim i As Integer
            ' Looks up a top-level window by class name only; passing Nothing as the title means
            ' any title matches.
            Dim cName As String = "TThwin"
            Dim wName As String = Nothing
            i = FindWindow32(cName, wName)
            ' A result below 1 means no such window was found. Application.Exit only asks the
            ' message loop to end, so the rest of this Load handler still runs after OK.
            If i < 1 Then
                Dim rst1 = MessageBox.Show("HamLog を起動してください" + vbCrLf + "Q513_1010pはHamlogの交信情報を使ってQSLを発行します" + vbCrLf + "Hamlogを起動してからQ513_1010pを起動して下さい", "Q513_1010pを１度終了します", MessageBoxButtons.OK, MessageBoxIcon.Warning, MessageBoxDefaultButton.Button1)
                If rst1 = System.Windows.Forms.DialogResult.OK Then
                    Application.Exit() ''アプリケーションを終了する
                End If
            End If
        Catch ex As Exception

        End Try

        '**************************************************************************************

        If (TextBox1.Text = "") Then TextBox1.Text = Application.StartupPath + "\"
        ' Empty path boxes fall back to the program folder and the default card image there.
        If (TextBox2.Text = "") Then
            TextBox2.Text = Application.StartupPath + "\Q513_QSL.jpg"
        End If

        '初期JPG　存在確認
        Dim ib As Boolean
        ib = IO.File.Exists(TextBox2.Text)
        ' If the image file is missing, both boxes are reset together, even when only the file
        ' name was wrong, so folder and file stay consistent.
        If ib = False Then
            TextBox1.Text = Application.StartupPath + "\"
            TextBox2.Text = Application.StartupPath + "\Q513_QSL.jpg"
        End If

        With PictureBox1
            .Visible = True
            ' Fixed 640x422 area with the image stretched to fit. The overlay coordinate limits
            ' below are chosen to fall inside this size.
            .Width = 640
            .Height = 422
            .SizeMode = PictureBoxSizeMode.StretchImage
            ' LoadAsync loads the image in the background, so a large or slow file does not hold
            ' up the rest of startup. On Windows the separator replacement leaves the path
            ' unchanged.
            .LoadAsync(TextBox2.Text.Replace("\", IO.Path.DirectorySeparatorChar))
            .Location = New Point(0, 0)
            .BringToFront()
            .Invalidate()
        End With

        ' Each coordinate is checked on its own: X must lie in 0..600 and Y in 100..420, or it is
        ' replaced by the default. Example: QSL_M1Y = 50 fails the lower bound and becomes 250,
        ' while X = 120 is kept.
        If QSL_M1X > 600 Then
            QSL_M1X = 90
        End If
        If QSL_M1X < 0 Then
            QSL_M1X = 90
        End If
        If QSL_M1Y > 420 Then
            QSL_M1Y = 250
        End If
        If QSL_M1Y < 100 Then
            QSL_M1Y = 250
        End If
        'JCC_1
        QSL_PictureBoxM1.Location = New Point(QSL_M1X, QSL_M1Y)

        ' Same X and Y ranges; any Y outside 100..420 becomes 70.
        If QSL_My1X > 600 Then
            QSL_My1X = 200
        End If
        If QSL_My1X < 0 Then
            QSL_My1X = 200
        End If
        If QSL_My1Y > 420 Then
            QSL_My1Y = 70
        End If
        If QSL_My1Y < 100 Then
            QSL_My1Y = 70
        End If
        'JCC_My
        QSLMy_PictureBox1.Location = New Point(QSL_My1X, QSL_My1Y)

        ' Same ranges; Y falls back to 340.
        If QSL_JCC1X > 600 Then
            QSL_JCC1X = 150
        End If
        If QSL_JCC1X < 0 Then
            QSL_JCC1X = 150
        End If
        If QSL_JCC1Y > 420 Then
            QSL_JCC1Y = 340
        End If
        If QSL_JCC1Y < 100 Then
            QSL_JCC1Y = 340
        End If
        'JCC_2
        QTH_PictureBox1.Location = New Point(QSL_JCC1X, QSL_JCC1Y)

        ' Same ranges; X falls back to 370 and Y to 200.
        If QSL_GL1X > 600 Then
            QSL_GL1X = 370
        End If
        If QSL_GL1X < 0 Then
            QSL_GL1X = 370
        End If
        If QSL_GL1Y > 420 Then
            QSL_GL1Y = 200
        End If
        If QSL_GL1Y < 100 Then
            QSL_GL1Y = 200
        End If
        'JCC_GL
        QSLGL_PictureBox1.Location = New Point(QSL_GL1X, QSL_GL1Y)

        If QSL_Rem1X > 600 Then
            QSL_Rem1X = 70
        End If
        If QSL_Rem1X < 0 Then
            QSL_Rem1X = 70
        End If
        ' This overlay uses a narrower Y range of 0..150, and an out-of-range value becomes 25.
        ' Example: a stored 250 becomes 25.
        If QSL_Rem1Y > 150 Then
            QSL_Rem1Y = 25
        End If
        If QSL_Rem1Y < 0 Then
            QSL_Rem1Y = 25
        End If
        'JCC_Rem
        QSLRem_PictureBox1.Location = New Point(QSL_Rem1X, QSL_Rem1Y)

        Try
            ' Making the overlays children of PictureBox1 draws them on top of the card image.
            ' Their Location values then count from the picture's top-left corner, which is why
            ' the positions above were set relative to the 640x422 area.
            PictureBox1.Controls.Add(QSL_PictureBoxM1)
            PictureBox1.Controls.Add(QSL_PictureBox1)
            PictureBox1.Controls.Add(QSL_PictureBox11)
            PictureBox1.Controls.Add(QSL_PictureBox2)
            PictureBox1.Controls.Add(QSL_PictureBox12)
            PictureBox1.Controls.Add(QSL_PictureBox3)
            PictureBox1.Controls.Add(QSL_PictureBox13)
            PictureBox1.Controls.Add(QSL_PictureBox4)
            PictureBox1.Controls.Add(QSL_PictureBox14)
            PictureBox1.Controls.Add(QSL_PictureBox5)
            PictureBox1.Controls.Add(QSL_PictureBox15)

            ' A control has only one parent, so each Add also removes the box from the container
            ' the designer placed it in.
            PictureBox1.Controls.Add(QSLMy_PictureBox1)
            PictureBox1.Controls.Add(QSLUr_PictureBox1)
            PictureBox1.Controls.Add(QSLCof_PictureBox1)
            PictureBox1.Controls.Add(QSLRem_PictureBox1)
            PictureBox1.Controls.Add(QTH_PictureBox1)
            PictureBox1.Controls.Add(QSLGL_PictureBox1)
            PictureBox1.Controls.Add(QSLRIG_PictureBox1)

        Catch ex As Exception
            MessageBox.Show(" Error !!   QSLp_LOAD_ini_SET()      " + vbCrLf +
                    "Error:" + ex.Message)
        End Try

        Try
            ' Lists are cleared before filling so the entries appear only once.
            With ComboBox1
                .Items.Clear()
            End With
            With ComboBox1
                .Items.Add("P")
                .Items.Add("X")
                .Items.Add("Q")

            End With

            With ComboBox2
                .Items.Clear()
            End With
            With ComboBox2
                ' Port choices: 25, 587 and 465 are the usual SMTP ports.
                .Items.Add(25)
                .Items.Add(587)
                .Items.Add(465)
            End With

            With ComboBox9
                .Items.Clear()
            End With
            With ComboBox9
                ' 110 and 995 are the usual POP3 ports, plain and over SSL.
                .Items.Add(110)
                .Items.Add(995)
            End With

            With ComboBox3
                .Items.Clear()
            End With
            With ComboBox3
                .Items.Add("ON")
                .Items.Add("OFF")
            End With

        Catch ex As Exception

        End Try

        ' CheckBox31 decides whether the POP fields can be edited; green marks them as active.
        ' This reflects the checkbox state only at load time.
        If CheckBox31.Checked Then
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

        Try

            ' Parses "r,g,b" text into a background colour. Example: "255,128,0" gives mm = 3, n =
            ' "255", remainder "128,0", y = 3, z = "128", m = "0", so the colour is (255,128,0). A
            ' missing comma makes Substring throw, non-numbers make CInt throw, and values above
            ' 255 make FromArgb throw. The empty Catch then leaves the back colour unchanged.
            Dim r, g, b As Integer           '背景色
            Dim F_RGB As String = P1_W_TextBox1.Text
            Dim mm As Integer = F_RGB.IndexOf(",")
            Dim n As String = F_RGB.Substring(0, mm)
            r = CInt(n)
            Dim i As String = F_RGB.Remove(0, mm + 1)
            Dim y As Integer = i.IndexOf(",")
            Dim z As String = i.Substring(0, y)
            g = CInt(z)
            Dim m As String = i.Remove(0, y + 1)
            b = CInt(m)
            P1_W_TextBox1.BackColor = Color.FromArgb(r, g, b)

        Catch ex As Exception

        End Try

        '   JCCのＦＯＮＴ色
        Try

            Dim r, g, b As Integer           '背景色
            ' Same parse applied to the JCC font colour text. The box's own background shows the
            ' colour its text names.
            Dim F_RGB As String = QSL_M_TextBox3.Text
            Dim mm As Integer = F_RGB.IndexOf(",")
            Dim n As String = F_RGB.Substring(0, mm)
            r = CInt(n)
            Dim i As String = F_RGB.Remove(0, mm + 1)
            Dim y As Integer = i.IndexOf(",")
            Dim z As String = i.Substring(0, y)
            g = CInt(z)
            Dim m As String = i.Remove(0, y + 1)
            b = CInt(m)
            QSL_M_TextBox3.BackColor = Color.FromArgb(r, g, b)

        Catch ex As Exception

        End Try

        '　JCCの枠色
        Try

            Dim r, g, b As Integer           '背景色
            ' JCC border colour, parsed the same way.
            Dim F_RGB As String = QSL_M_TextBox9.Text
            Dim mm As Integer = F_RGB.IndexOf(",")
            Dim n As String = F_RGB.Substring(0, mm)
            r = CInt(n)
            Dim i As String = F_RGB.Remove(0, mm + 1)
            Dim y As Integer = i.IndexOf(",")
            Dim z As String = i.Substring(0, y)
            g = CInt(z)
            Dim m As String = i.Remove(0, y + 1)
            b = CInt(m)
            QSL_M_TextBox9.BackColor = Color.FromArgb(r, g, b)

        Catch ex As Exception

        End Try

        '  リモートＦＯＮＴ色
        Try

            Dim r, g, b As Integer           '背景色
            ' Font colour for the remote station text.
            Dim F_RGB As String = QSL_F_TextBox3.Text
            Dim mm As Integer = F_RGB.IndexOf(",")
            Dim n As String = F_RGB.Substring(0, mm)
            r = CInt(n)
            Dim i As String = F_RGB.Remove(0, mm + 1)
            Dim y As Integer = i.IndexOf(",")
            Dim z As String = i.Substring(0, y)
            g = CInt(z)
            Dim m As String = i.Remove(0, y + 1)
            b = CInt(m)
            QSL_F_TextBox3.BackColor = Color.FromArgb(r, g, b)

        Catch ex As Exception

        End Try

        '　リモートの枠色
        Try

            Dim r, g, b As Integer           '背景色
            ' Border colour for the remote station text.
            Dim F_RGB As String = QSL_F_TextBox9.Text
            Dim mm As Integer = F_RGB.IndexOf(",")
            Dim n As String = F_RGB.Substring(0, mm)
            r = CInt(n)
            Dim i As String = F_RGB.Remove(0, mm + 1)
            Dim y As Integer = i.IndexOf(",")
            Dim z As String = i.Substring(0, y)
            g = CInt(z)
            Dim m As String = i.Remove(0, y + 1)
            b = CInt(m)
            QSL_F_TextBox9.BackColor = Color.FromArgb(r, g, b)

        Catch ex As Exception

        End Try

        '  その他FONT色
        Try

            Dim r, g, b As Integer           '背景色
            ' Font colour for the other text.
            Dim F_RGB As String = QSL_R_TextBox3.Text
            Dim mm As Integer = F_RGB.IndexOf(",")
            Dim n As String = F_RGB.Substring(0, mm)
            r = CInt(n)
            Dim i As String = F_RGB.Remove(0, mm + 1)
            Dim y As Integer = i.IndexOf(",")
            Dim z As String = i.Substring(0, y)
            g = CInt(z)
            Dim m As String = i.Remove(0, y + 1)
            b = CInt(m)
            QSL_R_TextBox3.BackColor = Color.FromArgb(r, g, b)

        Catch ex As Exception

        End Try

        '　その他の枠色
        Try

            Dim r, g, b As Integer           '背景色
            ' Border colour for the other text.
            Dim F_RGB As String = QSL_R_TextBox9.Text
            Dim mm As Integer = F_RGB.IndexOf(",")
            Dim n As String = F_RGB.Substring(0, mm)
            r = CInt(n)
            Dim i As String = F_RGB.Remove(0, mm + 1)
            Dim y As Integer = i.IndexOf(",")
            Dim z As String = i.Substring(0, y)
            g = CInt(z)
            Dim m As String = i.Remove(0, y + 1)
            b = CInt(m)
            QSL_R_TextBox9.BackColor = Color.FromArgb(r, g, b)

        Catch ex As Exception

        End Try

        '   自局情報ＦＯＮＴ色
        Try

            Dim r, g, b As Integer           '背景色
            ' Font colour for the own-station information.
            Dim F_RGB As String = QSL_J_TextBox3.Text
            Dim mm As Integer = F_RGB.IndexOf(",")
            Dim n As String = F_RGB.Substring(0, mm)
            r = CInt(n)
            Dim i As String = F_RGB.Remove(0, mm + 1)
            Dim y As Integer = i.IndexOf(",")
            Dim z As String = i.Substring(0, y)
            g = CInt(z)
            Dim m As String = i.Remove(0, y + 1)
            b = CInt(m)
            QSL_J_TextBox3.BackColor = Color.FromArgb(r, g, b)

        Catch ex As Exception

        End Try

        '　自局情報の枠色
        Try

            Dim r, g, b As Integer           '背景色
            ' Border colour for the own-station information.
            Dim F_RGB As String = QSL_J_TextBox9.Text
            Dim mm As Integer = F_RGB.IndexOf(",")
            Dim n As String = F_RGB.Substring(0, mm)
            r = CInt(n)
            Dim i As String = F_RGB.Remove(0, mm + 1)
            Dim y As Integer = i.IndexOf(",")
            Dim z As String = i.Substring(0, y)
            g = CInt(z)
            Dim m As String = i.Remove(0, y + 1)
            b = CInt(m)
            QSL_J_TextBox9.BackColor = Color.FromArgb(r, g, b)

        Catch ex As Exception

        End Try

        ' The one-second timer starts only after all setup is done, so its first Tick sees fully
        ' initialised controls.
        Timer1.Interval = 1000
        Timer1.Enabled = True   'タイマー起動
        ' Forces an immediate repaint so the colours and positions set above are shown right away.
        Me.Refresh()
    End Sub

End Class
