''' <summary>
''' The SQL Server stand-in, through dbconnect as the program uses it: what dbconnect relies on,
''' and each rewrite of SQL Server's dialect on a statement of the program's own kind.
''' </summary>
Public Class StandInTests
    <Fact>
    Public Sub ExecqryReturnsTheExactRowCount()
        oDb.execqry("insert into test(id,name) values('c1','count'),('c2','count')")
        Assert.Equal(2, oDb.execqry("update test set name='counted' where name='count'"))
        Assert.Equal(0, oDb.execqry("delete from test where name='nothing'"))
    End Sub

    <Fact>
    Public Sub SelectdataKeepsTypesAndNulls()
        Dim dt As DataTable = oDb.selectdata("select acc_start_month, acc_closed_upto, cast(null as int) as n, cast(12.5 as numeric(18,2)) as amt from system_dat")
        Assert.Equal(#4/1/2025#, dt(0)("acc_start_month"))
        Assert.IsType(Of Decimal)(dt(0)("amt"))
        Assert.Equal(12.5D, CDec(dt(0)("amt")))
        Assert.True(IsDBNull(dt(0)("n")))
    End Sub

    <Fact>
    Public Sub NestedTransactionCommitsOnceAtTheOuterLevel()
        oDb.transbegin()
        oDb.transbegin()
        oDb.execqry("insert into test(id,name) values('n1','nested')")
        oDb.transcommit()
        Assert.NotNull(oDb.dbt)
        oDb.transcommit()
        Assert.Null(oDb.dbt)
        Assert.Equal(1L, Scalar("select count(*) from test where name='nested'"))
    End Sub

    <Fact>
    Public Sub RollbackAfterAFailedStatementUndoesEarlierWork()
        oDb.transbegin()
        oDb.execqry("insert into test(id,name) values('r1','rolled')")
        Assert.Throws(Of SqlClient.SqlException)(Sub() oDb.selectdata("select no_such_column from test"))
        Assert.Equal(1L, Scalar("select count(*) from test where name='rolled'"))
        oDb.transrollback()
        Assert.Equal(0L, Scalar("select count(*) from test where name='rolled'"))
    End Sub

    <Fact>
    Public Sub BadSqlRaisesPostgresMessage()
        Dim ex = Assert.Throws(Of SqlClient.SqlException)(Sub() oDb.selectdata("select * from no_such_table"))
        Assert.Contains("no_such_table", ex.Message)
        Dim shown = Ui.Shown(Sub() Assert.Equal(-1, oDb.execqry("insert into no_such_table values(1)")))
        Assert.Contains("no_such_table", shown.Single())
    End Sub

    <Fact>
    Public Sub ParametersTravelTyped()
        Assert.Equal(1, oDb.execqry("insert into test(id,name) values(@p0,@p1)", "p1", "it's"))
        Assert.Equal("it's", Scalar("select name from test where id='p1'"))
    End Sub

    <Fact>
    Public Sub TextRewrites()
        ' N'..', a trailing blank in a compared literal, and case as SQL Server's collation
        Assert.Equal("Cash", Scalar("select acc_name from coa where acc_name=N'cash ' "))
        ' a number glued to a keyword
        Assert.Equal(1L, Scalar("select count(*) from coa where acc_code=10001001group by acc_code"))
        ' convert(T, x), + on text, unary +
        Assert.Equal("10001001 - Cash", Scalar("select convert(varchar(20),acc_code) + ' - ' + acc_name from coa where acc_code=10001001"))
        Assert.Equal("-Cash", Scalar("select coalesce(+'-'+ acc_name,'') from coa where acc_code=10001001"))
        ' TOP n
        Assert.Equal(1, oDb.selectdata("select top 1 * from coa order by acc_code").Rows.Count)
    End Sub

    <Fact>
    Public Sub NumberRewrites()
        ' text compared with a number, substring of an integer, text plus a number
        Assert.Equal(1L, Scalar("select count(*) from coa where substring(acc_code,1,5) in(10001) and substring(cast(acc_code as varchar(100)),1,5)=10001"))
        Assert.Equal(1002L, Scalar("select max(substring(cast(acc_code as varchar),2,20))+1 from coa where acc_code=10001001"))
        ' DATEDIFF counts month boundaries; DATEADD takes its unit as a keyword
        Assert.Equal(22, Scalar("select DATEDIFF (MONTH,'2025-03-31',(DATEADD (YEAR ,60,cast('1967-04-15' as date))))-3"))
    End Sub

    <Fact>
    Public Sub StatementRewrites()
        ' ORDER BY a qualified column after a top-level UNION
        Dim dt As DataTable = oDb.selectdata("select acc_code from coa t1 where acc_code=10002001 union all select acc_code from coa t2 where acc_code=10001001 order by t1.acc_code")
        Assert.Equal(10001001, dt(0)(0))
        ' CASE mixing '' with a number column
        Assert.Equal(0, Scalar("select case when is_subacc = 0 then '' else acc_code end from coa where acc_code=10001001"))
        ' UPDATE t SET .. FROM t INNER JOIN x
        oDb.execqry("insert into test(id,name) values('10001001','join')")
        Assert.Equal(1, oDb.execqry("update test set name='joined' from test inner join coa on cast(coa.acc_code as varchar)=test.id where test.name='join'"))
    End Sub
End Class
