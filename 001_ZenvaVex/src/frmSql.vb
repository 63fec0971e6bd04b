Imports System.Text
Imports System.Text.RegularExpressions
Imports ZenvaVex.Database

''' <summary>
''' Main screen: outputs the rows of the SQL typed in txtSQL to a CSV file, and opens the parameter
''' and option dialogs and the logon form again.
''' </summary>
Public Class frmSql

    Private Sub frmSql_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = g_strViewCON
        Call msub_setFont()
    End Sub

    Private Sub msub_setFont()
        Me.txtSQL.Font = New System.Drawing.Font(Me.txtSQL.Font.FontFamily, g_intFontSize)
    End Sub

    ''' <summary>
    ''' Writes the column names and at most g_intRowMax rows, each value quoted, in Shift_JIS.
    ''' </summary>
    Private Sub cmdOutput_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOutput.Click
        Dim conFB As conFireBird
        Dim objDT As DataTable
        Dim strLine As New List(Of String)
        Dim intCNT As Integer

        conFB = New conFireBird(g_strSRV, g_strDBN, g_strUID, g_strPWD, True)
        objDT = conFB.gfnc_getDataTable(Me.txtSQL.Text, g_strFieldName, g_strValue)
        If objDT Is Nothing Then
            MsgBox("出力するデータがありません", MsgBoxStyle.Information, "出力")
            Exit Sub
        End If

        Me.SaveFileDialog1.InitialDirectory = g_strPath
        If Me.SaveFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub

        intCNT = Math.Min(objDT.Rows.Count, g_intRowMax)
        Using objWriter As New System.IO.StreamWriter(Me.SaveFileDialog1.FileName, False, Encoding.GetEncoding("Shift_JIS"))
            objWriter.NewLine = vbCrLf
            For Each objCol As DataColumn In objDT.Columns
                strLine.Add(mfnc_strQuote(objCol.ColumnName))
            Next
            objWriter.WriteLine(String.Join(",", strLine))
            For intRow As Integer = 0 To intCNT - 1
                strLine.Clear()
                For Each objValue As Object In objDT.Rows(intRow).ItemArray
                    strLine.Add(mfnc_strQuote(objValue.ToString))
                Next
                objWriter.WriteLine(String.Join(",", strLine))
            Next
        End Using

        MsgBox(Format(intCNT, "#,##0") & " 行出力しました", MsgBoxStyle.Information, "出力")
    End Sub

    Private Function mfnc_strQuote(ByVal strValue As String) As String
        Return """" & strValue.Replace("""", """""") & """"
    End Function

    ''' <summary>
    ''' Collects the SQL's @NAME parameters in order of first appearance; a name already known keeps
    ''' its value. An @ inside '...' or "..." is not a parameter.
    ''' </summary>
    Private Sub cmdParameter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdParameter.Click
        Dim strName As New List(Of String)
        Dim strValue() As String
        Dim intIDX As Integer
        Dim intOld As Integer

        For Each objMatch As Match In Regex.Matches(Me.txtSQL.Text, "'[^']*'|""[^""]*""|@\w+")
            If objMatch.Value.StartsWith("@") AndAlso Not strName.Contains(objMatch.Value) Then
                strName.Add(objMatch.Value)
            End If
        Next
        If strName.Count = 0 Then
            MsgBox("SQL にパラメータがありません", MsgBoxStyle.Information, "パラメータ")
            Exit Sub
        End If

        ReDim strValue(strName.Count - 1)
        For intIDX = 0 To strName.Count - 1
            intOld = If(g_strFieldName Is Nothing, -1, Array.IndexOf(g_strFieldName, strName(intIDX)))
            strValue(intIDX) = If(intOld >= 0, g_strValue(intOld), "")
        Next
        g_strFieldName = strName.ToArray
        g_strValue = strValue
        ' Mono validates every row's box when frmProperty closes, hidden rows too, and their
        ' indexes run to 11, so the edit area holds at least twelve.
        ReDim g_strEdit(Math.Max(strName.Count, 12) - 1)

        Using objForm As New frmProperty
            objForm.ShowDialog(Me)
        End Using
    End Sub

    Private Sub cmdOption_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdOption.Click
        Using objForm As New frmOption
            objForm.ShowDialog(Me)
        End Using
        Call msub_setFont()
    End Sub

    ''' <summary>
    ''' The logon form reads the options again only while g_blnReLogon is False, so they are kept.
    ''' </summary>
    Private Sub cmdReLogon_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdReLogon.Click
        g_blnReLogon = True
        Call frmLogon.Show()
        Me.Close()
    End Sub

    Private Sub cmdQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdQuit.Click
        Me.Close()
    End Sub

End Class
