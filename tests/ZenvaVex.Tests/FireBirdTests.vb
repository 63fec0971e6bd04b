Imports ZenvaVex.Database

''' <summary>
''' Jobs 10-14: conFireBird's public calls against the test database.
''' </summary>
Public Class FireBirdTests
    ''' <summary>
    ''' xunit builds a new instance for each test, so every test gets its own connection object. The
    ''' field initializer runs before New, so m_conFB is already set when the constructor uses it.
    ''' </summary>
    Private m_conFB As conFireBird = gfnc_conTest()

    Public Sub New()
        ' RECREATE drops and rebuilds TEST_TRN, so each test starts with an empty table.
        m_conFB.gfnc_blnTransaction("RECREATE TABLE TEST_TRN (ID INTEGER NOT NULL PRIMARY KEY, NAME VARCHAR(20))")
    End Sub

    Private Function mfnc_objIDs() As Object()
        ' Returns the IDs as boxed objects, so they compare with Object arrays. An empty result
        ' comes back as Nothing, so this is only called while TEST_TRN has rows.
        Return m_conFB.gfnc_getDataTable("SELECT ID FROM TEST_TRN ORDER BY ID").Rows.Cast(Of DataRow).Select(Function(r) r(0)).ToArray
    End Function

    <Fact>
    Public Sub GetDataTableGivesRowsOrNothing()
        Dim objDT As DataTable = m_conFB.gfnc_getDataTable("SELECT ID, NAME, PRICE FROM SAMPLE_ITEM ORDER BY ID")

        Assert.Equal(3, objDT.Rows.Count)
        ' The comma inside the name must survive as part of one value, and PRICE must come back as
        ' a Decimal.
        Assert.Equal(New Object() {3, "ぶどう, 巨峰", 500D}, objDT.Rows(2).ItemArray)
        Assert.True(m_conFB.gfnc_blnTransaction("INSERT INTO TEST_TRN VALUES (1, '漢字ﾃｽﾄ')"))
        Assert.Equal("漢字ﾃｽﾄ", m_conFB.gfnc_getDataTable("SELECT NAME FROM TEST_TRN").Rows(0)(0))
        ' An empty result and an invalid statement both give Nothing.
        Assert.Null(m_conFB.gfnc_getDataTable("SELECT ID FROM SAMPLE_ITEM WHERE ID < 0"))
        Assert.Null(m_conFB.gfnc_getDataTable("SELECT NOTHING FROM NOWHERE"))
    End Sub

    <Fact>
    Public Sub TransactionCommitsOrRollsBackOneStatement()
        Assert.True(m_conFB.gfnc_blnTransaction("INSERT INTO TEST_TRN VALUES (1, 'A')"))
        ' ID 2 of SAMPLE_ITEM becomes 1, which collides with the row just inserted. The whole
        ' statement is rolled back, so only ID 1 remains.
        Assert.False(m_conFB.gfnc_blnTransaction("INSERT INTO TEST_TRN SELECT ID - 1, NAME FROM SAMPLE_ITEM"))
        Assert.Equal(New Object() {1}, mfnc_objIDs())
    End Sub

    <Fact>
    Public Sub BeginExecuteEndCommitsOrRollsBackTogether()
        Assert.True(m_conFB.gfnc_blnBeginTransaction())
        Assert.True(m_conFB.gfnc_blnExecute("INSERT INTO TEST_TRN VALUES (1, 'A')"))
        Assert.True(m_conFB.gfnc_blnExecute("INSERT INTO TEST_TRN VALUES (2, 'B')"))
        Assert.True(m_conFB.gfnc_blnEndTransaction(True))

        Assert.True(m_conFB.gfnc_blnBeginTransaction())
        Assert.True(m_conFB.gfnc_blnExecute("INSERT INTO TEST_TRN VALUES (3, 'C')"))
        ' The duplicate ID 1 fails inside the open transaction. Ending it with False then rolls
        ' back ID 3 as well, leaving 1 and 2.
        Assert.False(m_conFB.gfnc_blnExecute("INSERT INTO TEST_TRN VALUES (1, 'D')"))
        Assert.False(m_conFB.gfnc_blnEndTransaction(False))

        Assert.Equal(New Object() {1, 2}, mfnc_objIDs())
    End Sub

    <Fact>
    Public Sub GetFieldsListsColumnsInOrderByScope()
        Dim strColumns As String() = {"ID", "NAME", "PRICE"}
        Dim lstMsg As New List(Of String)

        ' USER scope takes one owner-qualified table name, while ALL and DBA take the owner and
        ' the table separately.
        Assert.Equal(strColumns, m_conFB.gfnc_strGetFields(conFireBird.g_enmScope.USER, "ANYONE.SAMPLE_ITEM"))
        Assert.Equal(strColumns, m_conFB.gfnc_strGetFields(conFireBird.g_enmScope.ALL, gC_UID, "SAMPLE_ITEM"))
        Assert.Equal(strColumns, m_conFB.gfnc_strGetFields(conFireBird.g_enmScope.DBA, gC_UID, "SAMPLE_ITEM"))
        Assert.Equal("RDB$DESCRIPTION", m_conFB.gfnc_strGetFields(conFireBird.g_enmScope.ALL, "SYSDBA", "RDB$DATABASE")(0))
        Using objMsg = gfnc_objCloseMessages(lstMsg)
            ' The system table gives Nothing under USER scope, and the message box it raises is
            ' captured and closed.
            Assert.Null(m_conFB.gfnc_strGetFields(conFireBird.g_enmScope.USER, "SYSDBA", "RDB$DATABASE"))
        End Using
        Assert.Equal({"条件に該当するフィールドがありません。"}, lstMsg)
    End Sub

    <Fact>
    Public Sub ConnectTellsLiveFromUnreachable()
        Assert.True(m_conFB.gfnc_blnConnect())
        Assert.True(New conFireBird(gC_DBN, gC_UID, gC_PWD, False).gfnc_blnConnect())
        ' A database path that cannot be opened makes gfnc_blnConnect return False.
        Assert.False(New conFireBird(gC_SRV, "/nonexistent/none.fdb", gC_UID, gC_PWD, False).gfnc_blnConnect())
    End Sub
End Class
