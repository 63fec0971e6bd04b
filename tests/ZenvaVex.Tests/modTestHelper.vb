Imports System.Reflection
Imports ZenvaVex.Database

''' <summary>
''' Dialogs and message boxes are answered from a timer that ticks inside their modal loop.
''' The test database is the one that scripts/setup.sh test creates.
''' </summary>
Module modTestHelper
    Public Const gC_SRV As String = "localhost"
    Public Const gC_DBN As String = "ZENVATEST"
    Public Const gC_UID As String = "ZENVA"
    Public Const gC_PWD As String = "ZENVAPW"

    Public Function gfnc_conTest() As conFireBird
        Return New conFireBird(gC_SRV, gC_DBN, gC_UID, gC_PWD, False)
    End Function

    ''' <summary>
    ''' Runs subAction once on the first shown form that fncMatch accepts.
    ''' </summary>
    Public Sub gsub_OnForm(ByVal fncMatch As Func(Of Form, Boolean), ByVal subAction As Action(Of Form))
        Dim objTimer As New Timer With {.Interval = 100}

        AddHandler objTimer.Tick, _
            Sub()
                Dim objForm As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Visible AndAlso fncMatch(f))
                If objForm IsNot Nothing Then
                    objTimer.Dispose()
                    subAction(objForm)
                End If
            End Sub
        objTimer.Start()
    End Sub

    ''' <summary>
    ''' Closes every message box that opens, keeping its text in lstText, until the result is disposed.
    ''' </summary>
    Public Function gfnc_objCloseMessages(ByVal lstText As List(Of String)) As IDisposable
        Dim objTimer As New Timer With {.Interval = 100}
        Dim objField As FieldInfo = GetType(MessageBox).Assembly.GetType("System.Windows.Forms.MessageBox+MessageBoxForm") _
                                    .GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)

        AddHandler objTimer.Tick, _
            Sub()
                For Each objForm As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Visible AndAlso objField.DeclaringType.IsInstanceOfType(f)).ToList
                    lstText.Add(CStr(objField.GetValue(objForm)))
                    objForm.Close()
                Next
            End Sub
        objTimer.Start()
        Return objTimer
    End Function

    Public Function gfnc_frmOpen(Of T As Form)() As T
        Return Application.OpenForms.OfType(Of T).FirstOrDefault(Function(f) f.Visible)
    End Function

    ''' <summary>
    ''' Closes the forms a test leaves open.
    ''' </summary>
    Public Sub gsub_CloseAll()
        For Each objForm As Form In Application.OpenForms.Cast(Of Form).ToList
            objForm.Close()
        Next
    End Sub

    ''' <summary>
    ''' Logs on through the logon form with its boxes typed in, and returns the main screen it opens.
    ''' </summary>
    Public Function gfnc_frmLogOn(Optional ByVal strUID As String = gC_UID, Optional ByVal strPWD As String = gC_PWD) As frmSql
        Dim objLogon As New frmLogon

        objLogon.Show()
        objLogon.txtSRV.Text = gC_SRV
        objLogon.txtDBN.Text = gC_DBN
        objLogon.txtUID.Text = strUID
        objLogon.txtPWD.Text = strPWD
        objLogon.cmdLogon.PerformClick()
        Return gfnc_frmOpen(Of frmSql)()
    End Function
End Module
