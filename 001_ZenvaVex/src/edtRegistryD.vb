Imports Microsoft.Win32

Namespace Global.edtRegistryD

    ''' <summary>
    ''' Settings helper: each value is kept per user under HKEY_CURRENT_USER\Software\(app name).
    ''' An unset key reads as "" or 0. Errors go to a message box only when blnShowError is True.
    ''' </summary>
    Public Class edtRegistryD
        'Const
        Private Const mcst_strRootKey As String = "Software\"
        Private Const mcst_strMessageTitle As String = "Registry Error Message"

        ''' <summary>
        ''' Reads strKey under HKEY_CURRENT_USER\Software\strAppName as text. A missing subkey or
        ''' value gives "", and any exception is caught, so the caller gets "" and never an error.
        ''' </summary>
        Public Function gfnc_strRegistry( _
                 ByVal strAppName As String, _
                 ByVal strKey As String, _
                 Optional ByVal blnShowError As Boolean = False) As String

            Dim objKey As RegistryKey

            ' This is set before the Try, so a caught exception still returns "".
            gfnc_strRegistry = ""
            Try
                ' OpenSubKey opens the key read-only and returns Nothing when the subkey does not
                ' exist, which skips the read.
                objKey = Registry.CurrentUser.OpenSubKey(mcst_strRootKey & strAppName)
                If objKey IsNot Nothing Then
                    ' CStr also turns a number written by gfnc_blnSetRegistry into text, for
                    ' example the Integer 100 into "100".
                    gfnc_strRegistry = CStr(objKey.GetValue(strKey, ""))
                    objKey.Close()
                End If
            Catch ex As Exception
                msub_ShowMessage(ex, blnShowError)
            End Try
        End Function

        ''' <summary>
        ''' A value that is not a number reads as 0.
        ''' </summary>
        Public Function gfnc_intRegistry( _
                 ByVal strAppName As String, _
                 ByVal strKey As String, _
                 Optional ByVal blnShowError As Boolean = False) As Integer

            Dim strValue As String

            ' This stays 0 when the text is not numeric. For example, "12" gives 12, while "" and
            ' "abc" both give 0.
            gfnc_intRegistry = 0
            strValue = gfnc_strRegistry(strAppName, strKey, blnShowError)
            If IsNumeric(strValue) Then
                gfnc_intRegistry = CInt(strValue)
            End If
        End Function

        ''' <summary>
        ''' Creates the subkey if it is absent, then writes objValue under strKey. The result is
        ''' True only when the create, set and close all succeed.
        ''' </summary>
        Public Function gfnc_blnSetRegistry( _
                 ByVal strAppName As String, _
                 ByVal strKey As String, _
                 ByVal objValue As Object, _
                 Optional ByVal blnShowError As Boolean = False) As Boolean

            Dim objKey As RegistryKey

            gfnc_blnSetRegistry = False
            Try
                objKey = Registry.CurrentUser.CreateSubKey(mcst_strRootKey & strAppName)
                objKey.SetValue(strKey, objValue)
                objKey.Close()
                ' This is set only after Close, so True means the whole write went through.
                gfnc_blnSetRegistry = True
            Catch ex As Exception
                msub_ShowMessage(ex, blnShowError)
            End Try
        End Function

        Private Sub msub_ShowMessage( _
                 ByVal ex As Exception, _
                 ByVal blnShowError As Boolean)
            ' With blnShowError False the error is dropped, and the caller sees only the "", 0 or
            ' False default.
            If blnShowError Then
                MsgBox(ex.Message, MsgBoxStyle.Critical, mcst_strMessageTitle)
            End If
        End Sub

    End Class

End Namespace
