''' <summary>
''' Globals shared by the logon, main, option and parameter screens.
''' </summary>
Module modGlobal
    '接続情報
    Public g_strSRV As String
    Public g_strDBN As String
    Public g_strUID As String
    Public g_strPWD As String
    Public g_strViewCON As String
    Public g_strCON As String

    'オプション
    Public g_strPath As String
    Public g_intRowMax As Integer
    Public g_intFontSize As Integer
    Public g_intScope As Integer
    Public g_blnShowView As Boolean

    '再ログオン
    Public g_blnReLogon As Boolean

    'パラメータ (名前, 値, frmProperty の編集領域)
    Public g_strFieldName() As String
    Public g_strValue() As String
    Public g_strEdit() As String
End Module
