' Holds the state and native declarations of a Windows Forms form: FTP connection settings, QSL
' file paths, timestamp strings, picture-box sizes and a Graphics object, along with constants and
' user32 imports for exchanging WM_COPYDATA messages with another window. No methods are declared
' here, so how these fields are filled and read is decided by the rest of the partial class. The
' message constants split into bit flags in bits 16 to 23 and small numeric command codes that
' stay below &H10000, so the two groups never overlap.
Imports System.Threading
Imports System.Runtime.InteropServices.Marshal

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class Form1
    Inherits System.Windows.Forms.Form

    Private QSLpSaveAD As String
    Private QSLpLoadAD As String
    Private E_QSLp_Name As String
    Private F_QSLp_Name As String
    Private Url_QSLp As String

    Private FtpUserName As String
    Private FtpPassword As String
    Private FtpUrl As String
    Private FtpDir As String

    ''' <summary>
    ''' ReadOnly fields can only be assigned in their declaration or in a constructor; none of these
    ''' three has an initializer here.
    ''' </summary>
    Private ReadOnly FtpFileName As String
    Private ReadOnly UploadFileDir As String
    Private ReadOnly UploadFileName As String
    Private ftpCredential As System.Net.NetworkCredential

    Private LastVer As String

    Private TimUTC_YMDHMS As String
    Private TimYMD As String

    Private TimY As String
    Private TimYu As String
    Private TimMu As String
    Private TimDu As String
    Private TimHu As String
    Private TimMmu As String
    Private TimSu As String

    Private TimYj As String
    Private TimMj As String
    Private TimDj As String
    Private TimHj As String
    Private TimMmj As String
    Private TimSj As String


    Private Pic1W As Integer
    Private Pic1H As Integer
    Private _graphics As Graphics

    ''' <summary>
    ''' This is the standard Windows message number for WM_COPYDATA, the message the SendMessage
    ''' import below is shaped to carry.
    ''' </summary>
    Private Const WM_COPYDATA As Integer = &H4A

    ''' <summary>
    ''' Each flag has an "n" partner equal to its complement within 24 bits. For example,
    ''' &amp;HFFFFFF Xor &amp;H10000 = &amp;HFEFFFF, so ANDing a value with THW_ENTERn clears only
    ''' the ENTER bit.
    ''' </summary>
    Const THW_ENTER As Integer = &H10000
    Const THW_ENTERn As Integer = &HFEFFFF
    Const THW_FOCUS As Integer = &H20000
    Const THW_FOCUSn As Integer = &HFDFFFF
    Const THW_SAVEBOX_ON As Integer = &H40000
    Const THW_SAVEBOX_OFF As Integer = &H80000
    ''' <summary>
    ''' This mask clears both save-box bits at once (&amp;HFFFFFF Xor &amp;HC0000 = &amp;HF3FFFF),
    ''' so only one of ON or OFF can be set afterward.
    ''' </summary>
    Const THW_SAVEBOXn As Integer = &HF3FFFF
    Const THW_APPLIHWND As Integer = &H100000
    Const THW_APPLIHWNDn As Integer = &HEFFFFF

    Const THW_OFF As Integer = &H0
    ''' <summary>
    ''' Unlike the other "n" constants, this is a selection mask for the whole flag byte (bits 16 to
    ''' 23), not a complement.
    ''' </summary>
    Const THW_COMMANDn As Integer = &HFF0000

    Const THW_CALL As Integer = 0
    Const THW_PORTABLE As Integer = 1
    Const THW_DATE As Integer = 2
    Const THW_TIME As Integer = 3
    Const THW_HIS As Integer = 4
    Const THW_MY As Integer = 5
    Const THW_FREQ As Integer = 6
    Const THW_MODE As Integer = 7
    Const THW_CODE As Integer = 8
    Const THW_GL As Integer = 9
    Const THW_NAME As Integer = 11
    Const THW_QTH As Integer = 12
    Const THW_REMARKS1 As Integer = 13
    Const THW_REMARKS2 As Integer = 14
    Const THW_ALL As Integer = 15
    Const THW_CLEAR As Integer = 16
    Const THW_DUP As Integer = 17
    Const THW_SAVE As Integer = 18
    Const THW_SPOINT As Integer = 19
    Const THW_TEISEIDATAUP As Integer = 21
    Const THW_PTTONOFF As Integer = 22
    Const THW_PTTON As Integer = 23
    Const THW_PTTOFF As Integer = 24

    ''' <summary>
    ''' Most Get codes are the matching command code plus 100, for example THW_DATE 2 and
    ''' THW_Get_DATE 102. THW_Get_DX (116) and THW_GetTEISEI (120) have no plain counterpart.
    ''' </summary>
    Const THW_Get_PORTABLE As Integer = 101
    Const THW_Get_DATE As Integer = 102
    Const THW_Get_TIME As Integer = 103
    Const THW_Get_HIS As Integer = 104
    Const THW_Get_MY As Integer = 105
    Const THW_Get_FREQ As Integer = 106
    Const THW_Get_MODE As Integer = 107
    Const THW_Get_CODE As Integer = 108
    Const THW_Get_GL As Integer = 109
    Const THW_Get_NAME As Integer = 111
    Const THW_Get_QTH As Integer = 112
    Const THW_Get_REMARKS1 As Integer = 113
    Const THW_Get_REMARKS2 As Integer = 114
    Const THW_Get_ALL As Integer = 115
    Const THW_Get_DX As Integer = 116
    Const THW_GetDUP As Integer = 117
    Const THW_GetSAVE As Integer = 118
    Const THW_GetSPOINT As Integer = 119
    Const THW_GetTEISEI As Integer = 120
    Const THW_GetTEISEIDATAUP As Integer = 121
    Const THW_GetPTTONOFF As Integer = 122
    Const THW_GetPTTON As Integer = 123
    Const THW_GetPTTOFF As Integer = 124

    Private Declare Function PrintWindow Lib "User32" (ByVal hWnd As IntPtr, ByVal hdcBlt As IntPtr, ByVal nFlags As Integer) As Boolean
    Private Declare Function GetAsyncKeyState Lib "user32" (ByVal vKey As Integer) As Integer

    ''' <summary>
    ''' This binds to the ANSI FindWindowA, so both strings are marshaled as LPStr to match it; the
    ''' handle is returned as an Integer.
    ''' </summary>
    Declare Function FindWindow32 Lib "user32.dll" Alias "FindWindowA" (<Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.LPStr)> ByVal cName As String, <Runtime.InteropServices.MarshalAs(Runtime.InteropServices.UnmanagedType.LPStr)> ByVal wName As String) As Integer
    ''' <summary>
    ''' lParam is passed ByRef so the native side receives a pointer to the COPYDATASTRUCT, which is
    ''' the form WM_COPYDATA expects.
    ''' </summary>
    Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal wnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByRef lParam As COPYDATASTRUCT) As Integer
    Declare Function SetForegroundWindow Lib "user32.dll" (ByVal wnd As Integer) As Integer

    Private PictureBox1_NewSize As Size
    Private QSL_PictureBoxM1_NewSize As Size
    Private QSLMy_PictureBox1_NewSize As Size
    Private QSLCof_PictureBox1_NewSize As Size
    Private QSLUr_PictureBox1_NewSize As Size

    Private QSL_PictureBox1_NewSize As Size
    Private QSL_PictureBox2_NewSize As Size
    Private QSL_PictureBox3_NewSize As Size
    Private QSL_PictureBox4_NewSize As Size
    Private QSL_PictureBox5_NewSize As Size
    Private QSL_PictureBox11_NewSize As Size
    Private QSL_PictureBox12_NewSize As Size
    Private QSL_PictureBox13_NewSize As Size
    Private QSL_PictureBox14_NewSize As Size
    Private QSL_PictureBox15_NewSize As Size
    Private QSLRig_PictureBox1_NewSize As Size
    Private QSLRem_PictureBox1_NewSize As Size
    Private QSLGL_PictureBox1_NewSize As Size
    Private QTH_PictureBox1_NewSize As Size

    ''' <summary>
    ''' This is the designer's component container, matching the DesignerGenerated attribute on the
    ''' class.
    ''' </summary>
    Private components As System.ComponentModel.IContainer


End Class
