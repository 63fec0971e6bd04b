' Edits a list of named string values through twelve text boxes that scroll over the global field
' arrays. On load the values in g_strValue are copied into g_strEdit and the rows are drawn from
' g_strEdit. Each text box writes back into g_strEdit when it is validated. Button1 copies
' g_strEdit into g_strValue and closes, Button2 closes without copying, and closing always empties
' g_strEdit. The three arrays are indexed alike, with g_strFieldName setting the count, and a
' row's array index is its control's two-digit name suffix plus the scroll bar value.
Option Explicit On

Public Class frmProperty

    ''' <summary>
    ''' Compared with the highest field index: with an upper bound of 11 or less, every field fits
    ''' on screen and the scroll bar is pinned at 0.
    ''' </summary>
    Private Const mcst_intLineCNT As Integer = 11       '表示行数

    Private Sub frmProperty_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        Dim wk_cntIDX As Integer

        ' The loop bound comes from g_strFieldName, so g_strEdit must be at least as long as it.
        If g_strFieldName Is Nothing = True Then Exit Sub

        '編集領域クリア
        For wk_cntIDX = 0 To UBound(g_strFieldName)
            g_strEdit(wk_cntIDX) = ""
        Next
    End Sub

    Private Sub frmProperty_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim wk_cntIDX As Integer

        If g_strFieldName Is Nothing = True Then Exit Sub

        'スクロールバー初期化
        VScrollBar1.Value = 0
        ' With 20 fields the upper bound is 19, so Maximum is 8 and the page test gives 19 - 22 =
        ' -3, making LargeChange 1; the top row can then show fields 8 to 19.
        If UBound(g_strFieldName) < mcst_intLineCNT Then
            VScrollBar1.Maximum = 0
        Else
            VScrollBar1.Maximum = UBound(g_strFieldName) - mcst_intLineCNT
            If UBound(g_strFieldName) - mcst_intLineCNT - mcst_intLineCNT < 1 Then
                VScrollBar1.LargeChange = 1
            Else
                ' With 40 fields Maximum starts at 28 and LargeChange becomes 39 - 22 = 17, so
                ' Maximum grows to 44 and the reachable top value is still 28.
                VScrollBar1.LargeChange = UBound(g_strFieldName) - mcst_intLineCNT - mcst_intLineCNT
                ' The bar stops at Maximum - LargeChange + 1, so the page is added to keep the last
                ' fields in reach.
                VScrollBar1.Maximum = VScrollBar1.Maximum + VScrollBar1.LargeChange - 1
            End If
        End If

        '編集領域初期化
        For wk_cntIDX = 0 To UBound(g_strFieldName)
            ' Edits work on this copy so that Button2 can discard them; g_strValue is written only
            ' by Button1.
            g_strEdit(wk_cntIDX) = g_strValue(wk_cntIDX)
        Next

        'フィールド名設定
        Call msub_setFieldName()

    End Sub

    Private Sub msub_setFieldName()

        Dim intIDX As Integer
        Dim lblLineNo As Label
        Dim wk_objcntrl As Object
        Dim lblFieldName As Label
        Dim txtProperty As TextBox
        Dim lblBase As Label

        '画面コントロールの最終行取得
        For Each wk_objcntrl In Me.Controls
            ' Rows are matched by the last two characters of each control's name; when those are
            ' not digits, intIDX keeps its previous value.
            If IsNumeric(Mid(wk_objcntrl.Name, wk_objcntrl.Name.Length - 1, 2)) = True Then
                intIDX = CInt(Mid(wk_objcntrl.Name, wk_objcntrl.Name.Length - 1, 2))
            End If
            ' The first five characters pick the control kind; names matching no prefix, such as
            ' the scroll bar and the buttons, are left untouched.
            Select Case Mid(wk_objcntrl.name, 1, 5)
                Case "lblNo"
                    lblLineNo = CType(wk_objcntrl, Label)
                    ' Rows past the last field are hidden and blanked, so with 5 fields and the
                    ' bar at 0, rows 05 to 11 disappear.
                    If (intIDX + VScrollBar1.Value) > UBound(g_strFieldName) Then
                        lblLineNo.Visible = False
                        lblLineNo.Text = ""
                    Else
                        lblLineNo.Visible = True
                        lblLineNo.Text = CStr(intIDX + VScrollBar1.Value + 1)
                    End If
                    lblLineNo.BackColor = BackColor

                Case "lblFi"
                    lblFieldName = CType(wk_objcntrl, Label)
                    If (intIDX + VScrollBar1.Value) > UBound(g_strFieldName) Then
                        lblFieldName.Visible = False
                        lblFieldName.Text = ""
                    Else
                        lblFieldName.Visible = True
                        lblFieldName.Text = g_strFieldName(intIDX + VScrollBar1.Value)
                    End If
                    lblFieldName.BackColor = BackColor

                Case "txtPr"
                    txtProperty = CType(wk_objcntrl, TextBox)
                    If (intIDX + VScrollBar1.Value) > UBound(g_strFieldName) Then
                        txtProperty.Visible = False
                        txtProperty.Text = ""
                    Else
                        txtProperty.Visible = True
                        ' Text comes from g_strEdit rather than g_strValue, so values typed before
                        ' scrolling are shown again when their rows come back.
                        txtProperty.Text = g_strEdit(intIDX + VScrollBar1.Value)
                    End If

                Case "lblBa"
                    lblBase = CType(wk_objcntrl, Label)
                    If (intIDX + VScrollBar1.Value) > UBound(g_strFieldName) Then
                        lblBase.Visible = False
                    Else
                        lblBase.Visible = True
                    End If
                    lblBase.BackColor = BackColor
            End Select
        Next 'wk_objcntrl

    End Sub

    Private Sub txtProperty00_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtProperty00.Validated, _
                                                                                                     txtProperty01.Validated, _
                                                                                                     txtProperty02.Validated, _
                                                                                                     txtProperty03.Validated, _
                                                                                                     txtProperty04.Validated, _
                                                                                                     txtProperty05.Validated, _
                                                                                                     txtProperty06.Validated, _
                                                                                                     txtProperty07.Validated, _
                                                                                                     txtProperty08.Validated, _
                                                                                                     txtProperty09.Validated, _
                                                                                                     txtProperty10.Validated, _
                                                                                                     txtProperty11.Validated

        ' The array slot is the box's two-digit suffix plus the current scroll value, so box 03
        ' with the bar at 8 writes g_strEdit(11); sender is Object, so its Name and Text are
        ' resolved at run time.
        If g_strFieldName Is Nothing = True Then Exit Sub

        '値をセットする
        g_strEdit(CInt(Mid(sender.Name, sender.Name.Length - 1, 2)) + VScrollBar1.Value) = sender.text.ToString

    End Sub

    Private Sub VScrollBar1_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles VScrollBar1.Scroll
        ' Scroll comes before Value takes the new position, so the rows are drawn from NewValue.
        VScrollBar1.Value = e.NewValue
        ' Redrawing reloads every visible text box from g_strEdit at the new offset.
        Call msub_setFieldName()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Dim wk_cntIDX As Integer

        '編集領域を戻す
        If g_strFieldName IsNot Nothing Then
            ' The copy runs before Close because FormClosed then empties g_strEdit.
            For wk_cntIDX = 0 To UBound(g_strFieldName)
                g_strValue(wk_cntIDX) = g_strEdit(wk_cntIDX)
            Next
        End If

        Me.Close()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click

        ' Closing without copying leaves g_strValue unchanged, and FormClosed still clears the
        ' edits.
        Me.Close()

    End Sub

End Class
