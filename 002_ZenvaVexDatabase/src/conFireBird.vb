' Wraps a Firebird connection string and offers three ways to run SQL: a one-shot query that fills
' a DataTable, a one-shot statement committed in its own transaction, and a transaction spread
' over several calls. The multi-call path shares m_objCon, m_objTra and m_objCmd.
' gfnc_blnBeginTransaction must run first, then gfnc_blnExecute any number of times, then
' gfnc_blnEndTransaction to commit or roll back and close. Most methods catch errors themselves
' and return Nothing or False, showing the message only when error display is on. Column lookup
' builds catalog SQL from a scope value and runs it through the query method.
Imports System.Data
Imports FirebirdSql.Data.FirebirdClient


Public Class conFireBird
    'Const
    Private Const mcst_strMessageTitle As String = "FireBird System Error Message"


    'member
    Private m_strConnectString As String
    ''' <summary>
    ''' When False, msub_ShowMessage stays silent, so callers learn of a failure only through a
    ''' Nothing or False result.
    ''' </summary>
    Private m_blnShowError As Boolean
    ''' <summary>
    ''' The connection, transaction and command below live between gfnc_blnBeginTransaction and
    ''' gfnc_blnEndTransaction; m_objCmd is bound to both m_objCon and m_objTra.
    ''' </summary>
    Private m_objCon As FbConnection
    Private m_objCmd As FbCommand
    Private m_objTra As FbTransaction
    'Enum
    Public Enum g_enmScope
        USER
        ALL
        DBA
    End Enum

    ''' <summary>
    ''' Only the template is stored here, so the bracketed placeholders stay unreplaced and error
    ''' display stays off.
    ''' </summary>
    Public Sub New()
        m_strConnectString = "data source=[SRV];initial catalog=[DBN];user id=[UID];password=[PWD];" & _
                             "dialect=3;character set=SJIS_0208"
    End Sub


    Public Sub New( _
             ByVal strSRV As String, _
             ByVal strDBN As String, _
             ByVal strUID As String, _
             ByVal strPWD As String, _
             Optional ByVal blnShowError As Boolean = False)
        m_strConnectString = "data source=[SRV];initial catalog=[DBN];user id=[UID];password=[PWD];" & _
                             "dialect=3;character set=SJIS_0208"
        ' Each Replace swaps one placeholder in turn, e.g. strSRV "db1" turns "data source=[SRV]"
        ' into "data source=db1".
        m_strConnectString = m_strConnectString.Replace("[SRV]", strSRV)
        m_strConnectString = m_strConnectString.Replace("[DBN]", strDBN)
        m_strConnectString = m_strConnectString.Replace("[UID]", strUID)
        m_strConnectString = m_strConnectString.Replace("[PWD]", strPWD)
        m_blnShowError = blnShowError
    End Sub

    ''' <summary>
    ''' Same as the four-argument constructor, but the server part is fixed rather than passed in.
    ''' </summary>
    Public Sub New( _
             ByVal strDBN As String, _
             ByVal strUID As String, _
             ByVal strPWD As String, _
             Optional ByVal blnShowError As Boolean = False)
        m_strConnectString = "data source=[SRV];initial catalog=[DBN];user id=[UID];password=[PWD];" & _
                             "dialect=3;character set=SJIS_0208"
        ' Without a server name the database is on this machine.
        m_strConnectString = m_strConnectString.Replace("[SRV]", "localhost")
        m_strConnectString = m_strConnectString.Replace("[DBN]", strDBN)
        m_strConnectString = m_strConnectString.Replace("[UID]", strUID)
        m_strConnectString = m_strConnectString.Replace("[PWD]", strPWD)
        m_blnShowError = blnShowError
    End Sub

    ''' <summary>
    ''' The optional arrays give the SQL's @NAME parameters and their values, matched by index.
    ''' </summary>
    Public Function gfnc_getDataTable( _
             ByVal strSQL As String, _
             Optional ByVal strParName As String() = Nothing, _
             Optional ByVal strParValue As String() = Nothing) As DataTable

        Dim objCon As FbConnection
        Dim objCmd As FbCommand
        Dim objDat As FbDataAdapter
        Dim objDst As New DataSet
        Dim objDt As New DataTable

        ' The nested Try blocks keep a failed command or fill inside the outer block, so
        ' objCon.Close still runs after them; only a failure to create or open the connection
        ' skips it.
        Try
            '----------------------------------------------------------------------------------------------------
            '    Connectionオープン
            '----------------------------------------------------------------------------------------------------
            objCon = New FbConnection(m_strConnectString)
            objCon.Open()
            Try
                objCmd = New FbCommand(strSQL, objCon)
                ' Names and values pair by index, so strParValue needs at least as many items as
                ' strParName; a shorter array throws here, is caught, and the method returns
                ' Nothing.
                If strParName IsNot Nothing Then
                    For intIDX As Integer = 0 To UBound(strParName)
                        objCmd.Parameters.AddWithValue(strParName(intIDX), strParValue(intIDX))
                    Next
                End If
                objDat = New FbDataAdapter(objCmd)
                Try
                    objDat.Fill(objDst)
                    ' An empty result and any error both give Nothing, so callers cannot tell "no
                    ' rows" from "failed"; only the first table of the filled DataSet is returned.
                    If objDst.Tables(0).Rows.Count > 0 Then
                        objDt = objDst.Tables(0)
                    Else
                        objDt = Nothing
                    End If
                Catch ex As Exception
                    msub_ShowMessage(ex)
                    objDt = Nothing
                End Try
            Catch ex As Exception
                msub_ShowMessage(ex)
                objDt = Nothing
            End Try
            '----------------------------------------------------------------------------------------------------
            '----------------------------------------------------------------------------------------------------
            '    Connectionクローズ
            '----------------------------------------------------------------------------------------------------
            objCon.Close()
            '----------------------------------------------------------------------------------------------------
        Catch ex As Exception
            msub_ShowMessage(ex)
            objDt = Nothing
        End Try

        gfnc_getDataTable = objDt
    End Function

    ''' <summary>
    ''' Returns True only when the connection opened, the transaction started and the shared command
    ''' was bound to it; on a later failure the connection may be left open.
    ''' </summary>
    Public Function gfnc_blnBeginTransaction() As Boolean

        gfnc_blnBeginTransaction = False
        Try
            '----------------------------------------------------------------------------------------------------
            '    Connectionオープン
            '----------------------------------------------------------------------------------------------------
            m_objCon = New FbConnection(m_strConnectString)
            Try
                m_objCon.Open()
                Try
                    '------------------------------------------------------------------------------------------------
                    '    トランザクション開始
                    '------------------------------------------------------------------------------------------------
                    m_objTra = m_objCon.BeginTransaction
                    Try
                        ' The command starts with empty text; gfnc_blnExecute fills in CommandText
                        ' for each statement on this same transaction.
                        m_objCmd = New FbCommand("", m_objCon)
                        m_objCmd.Transaction = m_objTra
                        gfnc_blnBeginTransaction = True
                    Catch ex As Exception
                        msub_ShowMessage(ex)
                    End Try
                    '------------------------------------------------------------------------------------------------
                Catch ex As Exception
                    msub_ShowMessage(ex)
                End Try
            Catch ex As Exception
                msub_ShowMessage(ex)
            End Try
            '----------------------------------------------------------------------------------------------------
        Catch ex As Exception
            msub_ShowMessage(ex)
        End Try
    End Function

    ''' <summary>
    ''' The result stays at its default False unless ExecuteNonQuery finishes; called before
    ''' gfnc_blnBeginTransaction, m_objCmd is Nothing and the resulting error is caught and
    ''' reported.
    ''' </summary>
    Public Function gfnc_blnExecute( _
             ByVal strSQL As String) As Boolean

        Try
            m_objCmd.CommandText = strSQL
            Try
                m_objCmd.ExecuteNonQuery()
                gfnc_blnExecute = True
            Catch ex As Exception
                msub_ShowMessage(ex)
            End Try
        Catch ex As Exception
            msub_ShowMessage(ex)
        End Try
    End Function

    ''' <summary>
    ''' Returns True only on commit, so a rollback returns False even when it works. Exceptions
    ''' from Commit and Rollback reach the caller once the connection is closed.
    ''' </summary>
    Public Function gfnc_blnEndTransaction( _
             ByVal blnSuccess As Boolean) As Boolean

        Try
            If blnSuccess Then
                m_objTra.Commit()
                gfnc_blnEndTransaction = True
            Else
                m_objTra.Rollback()
            End If
        Finally
            ' m_objCmd.Connection is the same object as m_objCon, so both lines close the one
            ' connection opened in gfnc_blnBeginTransaction.
            m_objCmd.Connection.Close()
            m_objCon.Close()
        End Try
    End Function

    ''' <summary>
    ''' Runs a single statement in its own transaction: True only after Commit succeeds; a failure
    ''' in ExecuteNonQuery or Commit triggers a Rollback and returns False.
    ''' </summary>
    Public Function gfnc_blnTransaction( _
             ByVal strSQL As String) As Boolean

        Dim objCon As FbConnection
        Dim objTra As FbTransaction
        Dim objCmd As FbCommand

        gfnc_blnTransaction = False
        Try
            '----------------------------------------------------------------------------------------------------
            '    Connectionオープン
            '----------------------------------------------------------------------------------------------------
            objCon = New FbConnection(m_strConnectString)
            Try
                objCon.Open()
                Try
                    '------------------------------------------------------------------------------------------------
                    '    トランザクション開始
                    '------------------------------------------------------------------------------------------------
                    objTra = objCon.BeginTransaction
                    Try
                        objCmd = New FbCommand("", objCon)
                        objCmd.Transaction = objTra
                        Try
                            objCmd.CommandText = strSQL
                            Try
                                objCmd.ExecuteNonQuery()
                                objTra.Commit()
                                gfnc_blnTransaction = True
                            Catch ex As Exception
                                msub_ShowMessage(ex)
                                ' An exception from Rollback here is caught by the enclosing Try
                                ' at the next level out and reported there.
                                objTra.Rollback()
                            End Try
                        Catch ex As Exception
                            msub_ShowMessage(ex)
                        End Try
                        objCmd.Connection.Close()
                    Catch ex As Exception
                        msub_ShowMessage(ex)
                    End Try
                    '------------------------------------------------------------------------------------------------
                Catch ex As Exception
                    msub_ShowMessage(ex)
                End Try
            Catch ex As Exception
                msub_ShowMessage(ex)
            End Try
            ' Sits outside the inner blocks so the connection is closed even when opening,
            ' starting the transaction or running the statement failed.
            objCon.Close()
            '----------------------------------------------------------------------------------------------------
        Catch ex As Exception
            msub_ShowMessage(ex)
        End Try
    End Function

    Private Sub msub_ShowMessage( _
             ByVal ex As Exception)
        If m_blnShowError Then
            MsgBox(ex.Message, MsgBoxStyle.Critical, mcst_strMessageTitle)
        End If

    End Sub

    ''' <summary>
    ''' Parses "user/password@target", e.g. "a/b@c" gives {"a", "b", "c"}. Any space, an '@' count
    ''' other than one, or a '/' count other than one in the left part yields three empty strings.
    ''' </summary>
    Private Function mfnc_strConnectStringSplit( _
             ByVal strConnectString As String) As String()
        Dim strReturn As String()
        Dim strArray As String()
        Dim strArray2 As String()

        strReturn = {"", "", ""}

        strArray = strConnectString.Split(" ")
        If strArray.Length > 1 Then
            Return strReturn
        End If

        strArray = strConnectString.Split("@")
        If strArray.Length <> 2 Then
            Return strReturn
        End If

        strReturn(2) = strArray(1)
        strArray2 = strArray(0).Split("/")
        If strArray2.Length <> 2 Then
            ' The target was filled in before the '/' check, so it is cleared again to keep the
            ' all-empty result on failure.
            strReturn(2) = ""
            Return strReturn
        End If

        strReturn(0) = strArray2(0)
        strReturn(1) = strArray2(1)

        Return strReturn
    End Function

    ''' <summary>
    ''' Joins owner and table as "OWNER.TABLE", the form the two-argument overload splits on '.'.
    ''' </summary>
    Public Function gfnc_strGetFields( _
             ByVal intScope As Integer, _
             ByVal strOwner As String, _
             ByVal strTableName As String) As String()

        Return gfnc_strGetFields(intScope, strOwner & "." & strTableName)

    End Function

    Public Function gfnc_strGetFields( _
             ByVal intScope As Integer, _
             ByVal strTableName As String) As String()

        Dim strReturn As String() = Nothing
        Dim objDT As DataTable
        Dim intCNT As Integer

        ' This call sits outside the Try, so an error while building the SQL, such as a name
        ' without a '.', reaches the caller instead of the message box.
        objDT = gfnc_getDataTable(mfnc_sqlGetFields(intScope, strTableName))
        Try
            ' Nothing here covers both zero matching columns and a failed query, because
            ' gfnc_getDataTable maps both to Nothing; these message boxes show regardless of
            ' m_blnShowError.
            If objDT IsNot Nothing Then
                ' The array is sized to the row count, and each entry takes the trimmed first
                ' column, giving column names in COLUMN_ID order.
                ReDim strReturn(objDT.Rows.Count - 1)
                For intCNT = 0 To strReturn.Length - 1
                    strReturn(intCNT) = objDT.Rows(intCNT).Item(0).ToString.Trim
                Next
            Else
                MsgBox("条件に該当するフィールドがありません。", vbOKOnly)
            End If
        Catch ex As Exception
            MsgBox("フィールドデータの取得に失敗しました。", vbOKOnly)
        End Try

        gfnc_strGetFields = strReturn
    End Function

    Private Function mfnc_sqlGetFields( _
             ByVal intScope As Integer, _
             ByVal strTableName As String) As String

        Dim strTable As String()
        Dim strSQL As String

        strSQL = ""
        ' The part before the first '.' is the owner and the part after it is the table; USER
        ' scope uses only the table part.
        strTable = strTableName.Split(".")

        strSQL += "SELECT   COLUMN_NAME" + vbCrLf
        ' E.g. scope ALL with "HR.EMP" gives WHERE OWNER = 'HR' AND TABLE_NAME = 'EMP'; a scope
        ' outside 0 to 2 adds no FROM or WHERE, leaving only the SELECT and ORDER BY lines.
        Select Case intScope
            Case g_enmScope.USER
                strSQL += "FROM     USER_TAB_COLUMNS" + vbCrLf
                ' Single quotes are doubled so a name containing one stays inside the string
                ' literal.
                strSQL += "WHERE    TABLE_NAME = '" & strTable(1).Replace("'", "''") & "'" + vbCrLf
            Case g_enmScope.ALL
                strSQL += "FROM     ALL_TAB_COLUMNS" + vbCrLf
                strSQL += "WHERE    OWNER = '" & strTable(0).Replace("'", "''") & "'" + vbCrLf
                strSQL += " AND     TABLE_NAME = '" & strTable(1).Replace("'", "''") & "'" + vbCrLf
            Case g_enmScope.DBA
                strSQL += "FROM     DBA_TAB_COLUMNS" + vbCrLf
                strSQL += "WHERE    OWNER = '" & strTable(0).Replace("'", "''") & "'" + vbCrLf
                strSQL += " AND     TABLE_NAME = '" & strTable(1).Replace("'", "''") & "'" + vbCrLf
        End Select
        strSQL += "ORDER BY COLUMN_ID"

        mfnc_sqlGetFields = strSQL

    End Function
    ''' <summary>
    ''' Returns True when the probe query gives a first cell that converts to a Date. A Nothing
    ''' table, a missing row or a failed conversion throws inside the Try and gives False.
    ''' </summary>
    Public Function gfnc_blnConnect() As Boolean
        Dim objdt As DataTable
        Dim curDate As Date

        objdt = gfnc_getDataTable("SELECT SYSDATE FROM DUAL")
        Try
            If Not (objdt.Rows(0).Item(0) = Nothing) Then
                curDate = CType(objdt.Rows(0).Item(0), Date)
                gfnc_blnConnect = True
            Else
                gfnc_blnConnect = False
            End If
        Catch ex As Exception
            gfnc_blnConnect = False
            Exit Function
        End Try

    End Function
End Class
