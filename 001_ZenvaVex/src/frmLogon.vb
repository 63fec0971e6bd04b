' Logon form that turns the typed or passed connection details into shared globals, saves them to
' the registry and then opens frmSql. The user box may hold a full string such as usr/pw@db, or
' only a user name, with the password and database taken from their own boxes. On load it refills
' the boxes from the registry. On a first logon it also loads display settings with defaults, and
' tries an automatic logon from the command line.
Imports ZenvaVex.Database
Public Class frmLogon

#Region "定数宣言"
    Private Const gC_THIS_PRGID As String = "putF2E"    'プログラムID

#Region "レジストリキー"
    'LogOn画面
    Private Const gC_REG_KEY_SRV As String = "strSRV"

    Private Const gC_REG_KEY_DBN As String = "strDBN"

    Private Const gC_REG_KEY_UID As String = "strUID"

#End Region

#End Region

    ''' <summary>
    ''' Returns the folder of the running assembly. It is the fallback for g_strPath when no path is
    ''' saved.
    ''' </summary>
    Public Shared Function GetAppPath() As String

        Return System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location)
    End Function

    Private Sub cmdLogon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdLogon.Click
        ' The form closes only after the check succeeds, so a bad entry leaves it open for another
        ' try.
        If mfnc_blnChkConnectString() = True Then
            Call frmSql.Show()
            Me.Close()
        End If
    End Sub

    Private Sub cmdQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdQuit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns True only once the globals are filled. Each input error shows a message and exits
    ''' with the default False.
    ''' </summary>
    Private Function mfnc_blnChkConnectString(Optional ByVal strParCON As String = "") As Boolean
        Dim blnRetValue As Boolean = False

        Dim conFB As conFireBird
        Dim regD As edtRegistryD.edtRegistryD

        Dim strData() As String
        Dim strTmp As String
        Dim strCON As String

        If strParCON.Trim.Length > 0 Then
            strCON = strParCON
        Else
            strCON = Me.txtUID.Text.Trim
        End If

        g_strSRV = Me.txtSRV.Text

        ' Cleared first, so an attempt that fails midway leaves no credentials from an earlier
        ' try.
        g_strUID = ""
        g_strPWD = ""
        g_strDBN = ""

        If strCON.Trim.Length = 0 Then
            strTmp = "ユーザー名が入力されていません" & vbCrLf & _
                     "正しい値を入力して下さい"
            MsgBox(strTmp, MsgBoxStyle.Critical, "ログインエラー")
            Exit Function
        End If

        ' The whole string is uppercased, including any embedded password. A password typed in
        ' txtPWD keeps its case.
        strCON = strCON.Trim.ToUpper

        ' Example: "usr/pw@db" becomes "USR/PW@DB". The @ split gives "USR/PW" and database "DB",
        ' and the / split below gives user "USR" and password "PW". Only the first two parts of
        ' each split are used.
        If InStr(strCON, "@") = 0 Then
            If Me.txtDBN.Text.Trim.Length > 0 Then
                g_strDBN = Me.txtDBN.Text.Trim
            End If
        Else
            strData = strCON.Split("@"c)

            strCON = strData(0)
            g_strDBN = strData(1)
        End If

        If InStr(strCON, "/") = 0 Then
            If Me.txtPWD.Text.Trim.Length = 0 Then
                strTmp = "パスワードが入力されていません" & vbCrLf & _
                         "正しい値を入力して下さい"
                MsgBox(strTmp, MsgBoxStyle.Critical, "ログインエラー")
                Exit Function
            End If

            g_strUID = strCON
            g_strPWD = Me.txtPWD.Text.Trim
        Else
            strData = strCON.Split("/"c)

            g_strUID = strData(0)
            g_strPWD = strData(1)
        End If

        ' g_strViewCON is the user, plus "@database" when a database was given.
        If g_strDBN.Trim.Length = 0 Then
            g_strViewCON = g_strUID
        Else
            g_strViewCON = g_strUID & "@" & g_strDBN
        End If

        conFB = New conFireBird(g_strSRV, g_strDBN, g_strUID, g_strPWD, False)
        regD = New edtRegistryD.edtRegistryD
        ' Only server, database and user are saved. The password is not.
        regD.gfnc_blnSetRegistry(gC_THIS_PRGID, gC_REG_KEY_SRV, g_strSRV, False)
        regD.gfnc_blnSetRegistry(gC_THIS_PRGID, gC_REG_KEY_DBN, g_strDBN, False)
        regD.gfnc_blnSetRegistry(gC_THIS_PRGID, gC_REG_KEY_UID, g_strUID, False)
        blnRetValue = True

        Return blnRetValue
    End Function

    Private Sub frmLogon_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim regD As edtRegistryD.edtRegistryD
        Dim strTmp As String

        regD = New edtRegistryD.edtRegistryD
        strTmp = regD.gfnc_strRegistry(gC_THIS_PRGID, gC_REG_KEY_SRV, False)
        ' An empty registry value keeps the box's current text.
        If strTmp <> "" Then Me.txtSRV.Text = strTmp
        strTmp = regD.gfnc_strRegistry(gC_THIS_PRGID, gC_REG_KEY_DBN, False)
        If strTmp <> "" Then Me.txtDBN.Text = strTmp
        strTmp = regD.gfnc_strRegistry(gC_THIS_PRGID, gC_REG_KEY_UID, False)
        If strTmp <> "" Then Me.txtUID.Text = strTmp

        ' On re-logon, the settings loaded the first time are kept.
        If Not g_blnReLogon Then
            ' A stored 0 counts as unset, so 65535 rows and font size 9 are the defaults.
            If regD.gfnc_intRegistry(gC_THIS_PRGID, "intRowMax", False) = 0 Then
                g_intRowMax = 65535
            Else
                g_intRowMax = regD.gfnc_intRegistry(gC_THIS_PRGID, "intRowMax", False)
            End If

            If regD.gfnc_intRegistry(gC_THIS_PRGID, "intFontSize", False) = 0 Then
                g_intFontSize = 9
            Else
                g_intFontSize = regD.gfnc_intRegistry(gC_THIS_PRGID, "intFontSize", False)
            End If

            ' In VB, comparing a string to Nothing is also true for "", so an empty saved path
            ' falls back to the application folder.
            If regD.gfnc_strRegistry(gC_THIS_PRGID, "strPath", False) = Nothing Then
                g_strPath = GetAppPath()

            Else
                g_strPath = regD.gfnc_strRegistry(gC_THIS_PRGID, "strPath", False)
            End If

            If regD.gfnc_strRegistry(gC_THIS_PRGID, "intScope", False) = Nothing Then
                g_intScope = 0
            Else
                g_intScope = regD.gfnc_intRegistry(gC_THIS_PRGID, "intScope", False)
            End If

            If regD.gfnc_strRegistry(gC_THIS_PRGID, "blnShowView", False) = Nothing Then
                strTmp = "NO"
            Else
                strTmp = regD.gfnc_strRegistry(gC_THIS_PRGID, "blnShowView", False)
            End If

            ' Only the exact value "YES" turns the view on.
            If strTmp = "YES" Then
                g_blnShowView = True
            Else
                g_blnShowView = False
            End If


            ' Command() gives the command-line arguments. When they are present and valid, the
            ' form is skipped and frmSql opens directly.
            g_strCON = Command()
            If g_strCON.Trim.Length > 0 Then
                If mfnc_blnChkConnectString(g_strCON) = True Then
                    Me.Hide()
                    Call frmSql.Show()
                    Me.Close()
                    Return
                End If
            End If
        End If

    End Sub
End Class
