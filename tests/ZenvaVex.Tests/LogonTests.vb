''' <summary>
''' Jobs 1-4 and 9: the logon form and the settings it reads and writes.
''' </summary>
Public Class LogonTests
    Implements IDisposable

    ''' <summary>
    ''' Reads the stored settings straight from the registry, independently of the forms.
    ''' </summary>
    Private m_objReg As New edtRegistryD.edtRegistryD
    Private m_lstMsg As New List(Of String)

    Public Sub New()
        ' Deletes the settings key so each test starts from defaults. False means no error is
        ' raised when the key is already absent.
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\putF2E", False)
        ' False makes the logon form read the options again when it opens.
        g_blnReLogon = False
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Closes forms the test left open, so the next test sees a clean Application.OpenForms.
        gsub_CloseAll()
    End Sub

    <Fact>
    Public Sub LogOnOpensMainScreenAndSavesAllButThePassword()
        Dim objSql As frmSql = gfnc_frmLogOn()

        Assert.NotNull(objSql)
        Assert.Equal(gC_UID & "@" & gC_DBN, objSql.Text)
        Assert.Empty(Application.OpenForms.OfType(Of frmLogon))
        Assert.Equal(gC_SRV, m_objReg.gfnc_strRegistry("putF2E", "strSRV", False))
        Assert.Equal(gC_DBN, m_objReg.gfnc_strRegistry("putF2E", "strDBN", False))
        Assert.Equal(gC_UID, m_objReg.gfnc_strRegistry("putF2E", "strUID", False))
        ' Reads Mono's registry store file for the key directly, to check that the password text
        ' appears in no stored value.
        Assert.DoesNotContain(gC_PWD, IO.File.ReadAllText(IO.Path.Combine(Environment.GetEnvironmentVariable("HOME"), _
                                       ".mono/registry/CurrentUser/software/putf2e/values.xml")))
    End Sub

    <Fact>
    Public Sub EmptyUserOrPasswordIsRefusedAndCancelEnds()
        Dim objLogon As New frmLogon

        ' The first click has both boxes empty and gives the user-name message. The second has the
        ' user set and gives the password message. DoEvents lets pending timer ticks run before
        ' the capture ends.
        Using objMsg = gfnc_objCloseMessages(m_lstMsg)
            objLogon.Show()
            objLogon.cmdLogon.PerformClick()
            objLogon.txtUID.Text = gC_UID
            objLogon.cmdLogon.PerformClick()
            Application.DoEvents()
        End Using

        Assert.Equal({"ユーザー名が入力されていません" & vbCrLf & "正しい値を入力して下さい", _
                      "パスワードが入力されていません" & vbCrLf & "正しい値を入力して下さい"}, m_lstMsg)
        ' A refused logon leaves the logon form shown and opens no main screen.
        Assert.True(objLogon.Visible)
        Assert.Null(gfnc_frmOpen(Of frmSql)())

        objLogon.cmdQuit.PerformClick()
        Assert.True(objLogon.IsDisposed)
    End Sub

    <Fact>
    Public Sub UserBoxTakesUserPasswordAndDatabaseUpperCased()
        ' Puts "uid/pwd@dbn" in lower case in the user box with the password box empty. It expects
        ' the three parts to come back upper-cased in the globals.
        Dim objSql As frmSql = gfnc_frmLogOn(gC_UID.ToLower & "/" & gC_PWD.ToLower & "@" & gC_DBN.ToLower, "")

        Assert.Equal(gC_UID & "@" & gC_DBN, objSql.Text)
        Assert.Equal({gC_UID, gC_PWD, gC_DBN}, {g_strUID, g_strPWD, g_strDBN})
        Assert.True(gfnc_conTest().gfnc_blnConnect())
    End Sub

    <Fact>
    Public Sub CommandLineOpensMainScreenAtOnce()
        Dim objProcess As Process
        Dim strWindows As String = ""
        ' The title is in quotes because xwininfo prints window names quoted. It follows the
        ' UID@DBN form the first test checks.
        Dim strTitle As String = """" & gC_UID & "@ZENVAVEX"""

        m_objReg.gfnc_blnSetRegistry("putF2E", "strSRV", gC_SRV, False)
        ' Starts the program as its own process with the logon on its command line, so the main
        ' screen should open without any typing.
        objProcess = Process.Start("mono", """" & GetType(frmLogon).Assembly.Location & """ " & _
                                   gC_UID & "/" & gC_PWD & "@ZENVAVEX")
        Try
            ' Polls up to 60 times at 500 ms, about 30 seconds in all, for the window to appear.
            For intTry As Integer = 1 To 60
                Threading.Thread.Sleep(500)
                strWindows = mfnc_strWindows()
                If strWindows.Contains(strTitle) Then Exit For
            Next
            Assert.Contains(strTitle, strWindows)
            Assert.False(objProcess.HasExited)
        Finally
            ' The process is killed in Finally, so it is ended even when an assertion fails.
            objProcess.Kill()
        End Try
    End Sub

    Private Function mfnc_strWindows() As String
        ' xwininfo -root -tree lists every X window together with its name.
        Dim objInfo As New ProcessStartInfo("xwininfo", "-root -tree") With {.UseShellExecute = False, .RedirectStandardOutput = True}

        Using objProcess As Process = Process.Start(objInfo)
            Return objProcess.StandardOutput.ReadToEnd()
        End Using
    End Function

    <Fact>
    Public Sub StartRestoresLastLogonAndOptions()
        Dim objLogon As New frmLogon

        objLogon.Show()
        ' These are the defaults read from an empty registry: 65535 rows, font size 9 and scope 0,
        ' with the path at the application folder.
        Assert.Equal({65535, 9, 0}, {g_intRowMax, g_intFontSize, g_intScope})
        Assert.Equal(frmLogon.GetAppPath(), g_strPath)
        Assert.False(g_blnShowView)
        objLogon.Close()

        For Each strKey As String In {"strSRV", "strDBN", "strUID"}
            ' The "!" suffix makes each stored value differ from any default.
            m_objReg.gfnc_blnSetRegistry("putF2E", strKey, strKey & "!", False)
        Next
        m_objReg.gfnc_blnSetRegistry("putF2E", "intRowMax", 100, False)
        m_objReg.gfnc_blnSetRegistry("putF2E", "intFontSize", 12, False)
        m_objReg.gfnc_blnSetRegistry("putF2E", "strPath", "/tmp", False)
        m_objReg.gfnc_blnSetRegistry("putF2E", "intScope", 2, False)
        ' The text "YES" is expected to read back as True for g_blnShowView.
        m_objReg.gfnc_blnSetRegistry("putF2E", "blnShowView", "YES", False)

        objLogon = New frmLogon
        objLogon.Show()
        Assert.Equal({"strSRV!", "strDBN!", "strUID!"}, {objLogon.txtSRV.Text, objLogon.txtDBN.Text, objLogon.txtUID.Text})
        Assert.Equal({100, 12, 2}, {g_intRowMax, g_intFontSize, g_intScope})
        Assert.Equal("/tmp", g_strPath)
        Assert.True(g_blnShowView)
    End Sub
End Class
