Imports System.Reflection
Imports System.Text

''' <summary>
''' Jobs 5-8: the main screen, the parameter and option dialogs it opens, and re-logon.
''' </summary>
Public Class SqlTests
    Implements IDisposable

    Private m_lstMsg As New List(Of String)

    Public Sub New()
        Microsoft.Win32.Registry.CurrentUser.DeleteSubKeyTree("Software\putF2E", False)
        g_blnReLogon = False
        ' With no names known, cmdParameter finds no earlier values to carry over.
        g_strFieldName = Nothing
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        gsub_CloseAll()
    End Sub

    ''' <summary>
    ''' Types the file name into the save dialog and clicks its save button.
    ''' </summary>
    Private Sub msub_Save(ByVal objDialog As SaveFileDialog, ByVal strFile As String)
        Dim objFlags As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance

        ' The save dialog is modal and offers no public way to fill it. Its private combo box and
        ' button are reached by reflection to type the name and press save.
        CType(GetType(FileDialog).GetField("fileNameComboBox", objFlags).GetValue(objDialog), ComboBox).Text = strFile
        CType(GetType(FileDialog).GetField("openSaveButton", objFlags).GetValue(objDialog), Button).PerformClick()
    End Sub

    <Fact>
    Public Sub OutputWritesParameterRowsQuotedUpToMaxRows()
        Dim objSql As frmSql = gfnc_frmLogOn()
        Dim strFile As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid.ToString & ".csv")
        Dim strDir As String = ""

        ' With a limit of 1, only the first matching row is written even if more match.
        g_intRowMax = 1
        objSql.txtSQL.Text = "SELECT ID, NAME, PRICE FROM SAMPLE_ITEM WHERE ID >= @MINID ORDER BY ID"
        ' The handler is registered before the click, because ShowDialog blocks. The timer then
        ' fills the dialog from inside its modal loop.
        gsub_OnForm(Function(f) TypeOf f Is frmProperty, _
                    Sub(f)
                        CType(f, frmProperty).txtProperty00.Text = "2"
                        ' Validation runs before Button1, so the text typed into the first box is
                        ' taken.
                        f.ValidateChildren(ValidationConstraints.Visible)
                        CType(f, frmProperty).Button1.PerformClick()
                    End Sub)
        objSql.cmdParameter.PerformClick()
        ' The save dialog is found by its caption.
        gsub_OnForm(Function(f) f.Text = "出力ファイル", _
                    Sub(f)
                        strDir = objSql.SaveFileDialog1.InitialDirectory
                        msub_Save(objSql.SaveFileDialog1, strFile)
                    End Sub)
        Using objMsg = gfnc_objCloseMessages(m_lstMsg)
            objSql.cmdOutput.PerformClick()
            Application.DoEvents()
            ' With @MINID still 2, this query asks for ID > 12 and finds no rows. The output stops
            ' at the no-data message without opening the save dialog.
            objSql.txtSQL.Text = "SELECT ID FROM SAMPLE_ITEM WHERE ID > @MINID + 10"
            objSql.cmdOutput.PerformClick()
            Application.DoEvents()
        End Using

        Assert.Equal(g_strPath, strDir)
        ' The header and every value are quoted, and the quotes inside the name are doubled. Only
        ' the row with ID 2 appears because of the one-row limit.
        Assert.Equal({"""ID"",""NAME"",""PRICE""", """2"",""みかん """"特選"""""",""80.5"""}, _
                     IO.File.ReadAllLines(strFile, Encoding.GetEncoding("Shift_JIS")))
        ' Format(1, "#,##0") gives "1" in the count message.
        Assert.Equal({"1 行出力しました", "出力するデータがありません"}, m_lstMsg)
    End Sub

    <Fact>
    Public Sub ParameterDialogListsNamesKeepsOnSetDropsOnCancel()
        Dim objSql As frmSql = gfnc_frmLogOn()
        ' Fourteen names are more than the dialog's twelve rows, so it has to scroll.
        Dim strNames As String() = Enumerable.Range(1, 14).Select(Function(i) "@P" & i).ToArray
        Dim strSeen As String() = Nothing

        Using objMsg = gfnc_objCloseMessages(m_lstMsg)
            ' The only @ sits inside quotes, so no parameter is found. The sub exits before
            ' assigning, which leaves g_strFieldName Nothing.
            objSql.txtSQL.Text = "SELECT '@NOT' FROM RDB$DATABASE"
            objSql.cmdParameter.PerformClick()
            Application.DoEvents()
        End Using
        Assert.Equal({"SQL にパラメータがありません"}, m_lstMsg)
        Assert.Null(g_strFieldName)

        ' '@NOT' is skipped and the repeated @P1 is counted once, so exactly @P1 to @P14 are
        ' expected, in order.
        objSql.txtSQL.Text = "SELECT 1 FROM RDB$DATABASE WHERE '@NOT' = '' AND " & String.Join(" = 1 AND ", strNames) & " = 1 OR @P1 = 2"
        gsub_OnForm(Function(f) TypeOf f Is frmProperty, _
                    Sub(f)
                        Dim objForm As frmProperty = CType(f, frmProperty)
                        objForm.txtProperty00.Text = "v1"
                        objForm.ValidateChildren(ValidationConstraints.Visible)
                        objForm.VScrollBar1.Value = objForm.VScrollBar1.Maximum
                        ' Setting Value alone does not raise the Scroll event, so OnScroll is
                        ' invoked to make the form move its rows.
                        GetType(ScrollBar).GetMethod("OnScroll", BindingFlags.NonPublic Or BindingFlags.Instance) _
                            .Invoke(objForm.VScrollBar1, {New ScrollEventArgs(ScrollEventType.ThumbPosition, objForm.VScrollBar1.Value)})
                        ' With 14 names in 12 rows, scrolling to the end makes @P3 the top row,
                        ' and the twelfth row shows No 14 with @P14.
                        strSeen = {objForm.lblNo11.Text, objForm.lblFieldName11.Text, objForm.lblFieldName00.Text}
                        objForm.txtProperty11.Text = "v14"
                        objForm.ValidateChildren(ValidationConstraints.Visible)
                        objForm.Button1.PerformClick()
                    End Sub)
        objSql.cmdParameter.PerformClick()

        Assert.Equal(strNames, g_strFieldName)
        Assert.Equal({"14", "@P14", "@P3"}, strSeen)
        ' The value typed in the top row before scrolling is kept for @P1, and the one typed after
        ' scrolling for @P14.
        Assert.Equal({"v1", "v14"}, {g_strValue(0), g_strValue(13)})

        gsub_OnForm(Function(f) TypeOf f Is frmProperty, _
                    Sub(f)
                        CType(f, frmProperty).txtProperty00.Text = "changed"
                        f.ValidateChildren(ValidationConstraints.Visible)
                        ' Button2 cancels, so "changed" must not replace v1.
                        CType(f, frmProperty).Button2.PerformClick()
                    End Sub)
        objSql.cmdParameter.PerformClick()
        Assert.Equal({"v1", "v14"}, {g_strValue(0), g_strValue(13)})

        ' End on the bar reaches the last of 30 names, and what is typed there is kept for it.
        objSql.txtSQL.Text = "SELECT 1 FROM RDB$DATABASE WHERE " & String.Join(" = 1 AND ", Enumerable.Range(1, 30).Select(Function(i) "@P" & i)) & " = 1"
        gsub_OnForm(Function(f) TypeOf f Is frmProperty, _
                    Sub(f)
                        Dim objForm As frmProperty = CType(f, frmProperty)
                        GetType(Control).GetMethod("OnKeyDown", BindingFlags.NonPublic Or BindingFlags.Instance) _
                            .Invoke(objForm.VScrollBar1, {New KeyEventArgs(Keys.End)})
                        strSeen = {objForm.lblNo11.Text, objForm.lblFieldName11.Text}
                        objForm.txtProperty11.Text = "v30"
                        objForm.ValidateChildren(ValidationConstraints.Visible)
                        objForm.Button1.PerformClick()
                    End Sub)
        objSql.cmdParameter.PerformClick()
        ' With 30 names, End puts the last one, @P30, in the twelfth row.
        Assert.Equal({"30", "@P30"}, strSeen)
        Assert.Equal("v30", g_strValue(29))

        ' Without names, as before the first パラメータ, the dialog still closes.
        g_strFieldName = Nothing
        ' Clearing both arrays mimics the state before the parameter button is first used.
        g_strEdit = Nothing
        Using objForm As New frmProperty
            objForm.Show()
            objForm.Button1.PerformClick()
        End Using
        ' Only the main screen must remain open after that dialog closes.
        Assert.Equal({objSql}, Application.OpenForms.Cast(Of Form))
    End Sub

    <Fact>
    Public Sub OptionsRefuseBadValuesAndSaveForNextStart()
        Dim objSql As frmSql = gfnc_frmLogOn()
        Dim blnValid As Boolean = True
        Dim objLogon As frmLogon

        gsub_OnForm(Function(f) TypeOf f Is frmOption, _
                    Sub(f)
                        Dim objForm As frmOption = CType(f, frmOption)
                        ' 65536 is one above the 65535 limit named in the message.
                        objForm.txtRowMax.Text = "65536"
                        blnValid = objForm.ValidateChildren()
                        objForm.txtRowMax.Focus()
                        ' Moving focus away validates the box. 99999999999 does not fit an Integer
                        ' and must also be refused.
                        objForm.txtRowMax.Text = "99999999999"
                        ' blnValid is combined with Or, so it ends False only if every one of
                        ' these checks refused the value.
                        blnValid = blnValid Or objForm.txtPath.Focus()
                        objForm.txtRowMax.Text = "100"
                        ' 7 is one below the minimum of 8 for the font size.
                        objForm.txtFontSize.Text = "7"
                        blnValid = blnValid Or objForm.ValidateChildren()
                        objForm.txtFontSize.Text = "99999999999"
                        blnValid = blnValid Or objForm.ValidateChildren()
                        objForm.txtFontSize.Text = "12"
                        objForm.txtPath.Text = "/tmp"
                        objForm.Button1.PerformClick()
                    End Sub)
        Using objMsg = gfnc_objCloseMessages(m_lstMsg)
            objSql.cmdOption.PerformClick()
        End Using

        Assert.False(blnValid)
        ' Distinct folds repeated messages, leaving one per box.
        Assert.Equal({"入力された値が不正です。" & vbCrLf & "1 ～ 65,535 の数値を入力してください", _
                      "入力された値が不正です。" & vbCrLf & "8 ～ 16 の数値を入力してください"}, m_lstMsg.Distinct)
        Assert.Equal({100, 12}, {g_intRowMax, g_intFontSize})
        ' msub_setFont runs after the dialog closes, so the new size reaches the SQL box at once.
        Assert.Equal(12, objSql.txtSQL.Font.SizeInPoints)

        gsub_OnForm(Function(f) TypeOf f Is frmOption, _
                    Sub(f)
                        CType(f, frmOption).txtRowMax.Text = "5"
                        ' Button2 cancels, so the 5 is neither applied nor saved.
                        CType(f, frmOption).Button2.PerformClick()
                    End Sub)
        objSql.cmdOption.PerformClick()
        Assert.Equal(100, g_intRowMax)

        objLogon = New frmLogon
        ' The globals are zeroed so that 100, 12 and /tmp can only come back from the saved
        ' settings when the logon form opens.
        g_intRowMax = 0
        g_intFontSize = 0
        g_strPath = ""
        objLogon.Show()
        Assert.Equal({100, 12}, {g_intRowMax, g_intFontSize})
        Assert.Equal("/tmp", g_strPath)
    End Sub

    <Fact>
    Public Sub ReLogonKeepsOptionsAndQuitCloses()
        Dim objSql As frmSql = gfnc_frmLogOn()
        Dim objLogon As frmLogon

        ' 7 exists only in memory. It survives only if the logon form skips reading the options.
        g_intRowMax = 7
        objSql.cmdReLogon.PerformClick()
        objLogon = gfnc_frmOpen(Of frmLogon)()

        Assert.True(objSql.IsDisposed)
        Assert.True(g_blnReLogon)
        ' The logon form shows the user that was saved at the last logon.
        Assert.Equal(gC_UID, objLogon.txtUID.Text)

        objLogon.txtPWD.Text = gC_PWD
        objLogon.cmdLogon.PerformClick()
        objSql = gfnc_frmOpen(Of frmSql)()
        Assert.Equal(gC_UID & "@" & gC_DBN, objSql.Text)
        Assert.Equal(7, g_intRowMax)

        objSql.cmdQuit.PerformClick()
        ' Quit closes the last open form.
        Assert.Empty(Application.OpenForms)
    End Sub
End Class
