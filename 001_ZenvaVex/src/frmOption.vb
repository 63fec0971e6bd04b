''' <summary>
''' Lets the user view and change shared settings held in global variables: row maximum, font size,
''' a folder path, a scope choice and a view flag. Load copies the globals into the controls,
''' mapping scope 0, 1 and 2 to the three option buttons. The Validating handlers keep focus in the
''' two numeric boxes until their text is in range. Button1 writes each control back to its global,
''' persists it through the registry helper under the "putF2E" section, then closes. Button2 closes
''' without touching the globals.
''' </summary>
Public Class frmOption
    Private objRegistry As New edtRegistryD.edtRegistryD

    Private Sub frmOption_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        txtRowMax.Text = Microsoft.VisualBasic.Format(g_intRowMax, "#,##0")
        txtFontSize.Text = Microsoft.VisualBasic.Format(g_intFontSize, "#,##0")

        txtPath.Text = g_strPath

        ' A scope outside 0 to 2 leaves the option buttons as the designer set them.
        Select Case g_intScope
            Case 0
                optUSER.Checked = True
            Case 1
                optALL.Checked = True
            Case 2
                optDBA.Checked = True
        End Select

        chkShowView.Checked = g_blnShowView

    End Sub
    Private Sub txtRowMax_LostFocus(sender As Object, e As EventArgs) Handles txtRowMax.LostFocus
        If IsNumeric(txtRowMax.Text) Then
            ' Only numeric text is reformatted, for example "1234.6" rounds to 1235 and shows as
            ' "1,235". Anything else is left for Validating to reject.
            txtRowMax.Text = Microsoft.VisualBasic.Format(Math.Round(CDbl(txtRowMax.Text)), "#,##0")
        End If
    End Sub
    Private Sub txtRowMax_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtRowMax.Validating
        Dim strMessage As String
        Dim blnError As Boolean

        strMessage = "入力された値が不正です。" & vbCrLf & "1 ～ 65,535 の数値を入力してください"
        blnError = False

        If IsNumeric(txtRowMax.Text) Then
            ' Rounded as CInt rounds, so "0.4" becomes 0 and is rejected, while "0.6" becomes 1 and
            ' passes; as a Double, a value past the Integer range does not overflow.
            If Math.Round(CDbl(txtRowMax.Text)) <= 0 Then
                blnError = True
            ElseIf CDbl(txtRowMax.Text) > 65535 Then
                blnError = True
            End If
        Else
            blnError = True
        End If

        If blnError Then
            MsgBox(strMessage, MsgBoxStyle.Critical)
            ' Cancelling keeps focus in the box, so the form cannot move on with a bad value.
            e.Cancel = True
        End If

    End Sub
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        ' CInt also rounds, matching the rounding the validation applied. The clamp below repeats
        ' the upper bound.
        g_intRowMax = CInt(txtRowMax.Text)
        If g_intRowMax > 65535 Then g_intRowMax = 65535
        ' Each global is saved as soon as it is updated, so the registry and the globals end up
        ' holding the same values.
        objRegistry.gfnc_blnSetRegistry("putF2E", "intRowMax", g_intRowMax, False)

        g_intFontSize = CInt(txtFontSize.Text)
        objRegistry.gfnc_blnSetRegistry("putF2E", "intFontSize", g_intFontSize, False)

        g_strPath = txtPath.Text.Trim()
        objRegistry.gfnc_blnSetRegistry("putF2E", "strPath", g_strPath, False)

        ' If no option is checked, g_intScope keeps its previous value and that value is saved
        ' again.
        If True = optUSER.Checked Then
            g_intScope = 0
        ElseIf True = optALL.Checked Then
            g_intScope = 1
        ElseIf True = optDBA.Checked Then
            g_intScope = 2
        End If
        objRegistry.gfnc_blnSetRegistry("putF2E", "intScope", g_intScope, False)

        g_blnShowView = chkShowView.Checked
        ' The flag is stored as the text "YES" or "NO", not as a number.
        If g_blnShowView Then
            objRegistry.gfnc_blnSetRegistry("putF2E", "blnShowView", "YES", False)
        Else
            objRegistry.gfnc_blnSetRegistry("putF2E", "blnShowView", "NO", False)
        End If

        Me.Close()

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    Private Sub txtFontSize_Validating(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles txtFontSize.Validating
        Dim strMessage As String
        Dim blnError As Boolean

        strMessage = "入力された値が不正です。" & vbCrLf & "8 ～ 16 の数値を入力してください"
        blnError = False

        If IsNumeric(txtFontSize.Text) Then
            ' As with the row maximum, 7.6 rounds to 8 and is accepted, while 16.2 is compared
            ' unrounded and rejected.
            If Math.Round(CDbl(txtFontSize.Text)) < 8 Then
                blnError = True
            ElseIf CDbl(txtFontSize.Text) > 16 Then
                blnError = True
            End If
        Else
            blnError = True
        End If

        If blnError Then
            MsgBox(strMessage, MsgBoxStyle.Critical)
            e.Cancel = True
        End If

    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim strPath As String

        strPath = txtPath.Text

        If Me.FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtPath.Text = FolderBrowserDialog1.SelectedPath.Trim
        Else
            ' Cancelling the dialog puts back the text captured before it opened.
            txtPath.Text = strPath
        End If


    End Sub

    Private Sub optHdr_01_CheckedChanged(sender As Object, e As EventArgs)

    End Sub

    Private Sub optHdr_00_Click(sender As Object, e As EventArgs)

    End Sub
End Class
