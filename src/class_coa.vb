''' <summary>
''' Creates a chart-of-accounts entry. The caller sets the properties, then AddCoa makes sure a
''' main_coa header row exists for main_code and inserts a coa row under the next free account code,
''' all in one transaction. It returns the new account code, or 0 after a rollback.
''' </summary>
Public Class class_coa

    Property parent_code As Integer
    Property main_code As Integer
    Property acc_code As Integer
    Property main_name As String
    Property acc_name As String

    Function AddCoa(status As Integer, dispalay_status As Integer, Optional subac As Integer = 0) As Long
        Dim sql As String = "select main_code from main_coa where main_code=" & main_code
        Dim dt As DataTable = oDb.selectdata(sql)

        oDb.transbegin()
        If dt.Rows.Count = 0 Then
            ' Single quotes in main_name are doubled so the SQL string literal stays intact.
            sql = "insert into main_coa (parent_code,main_code,main_name,display_status) values  (" & parent_code & "," & main_code & ",'" & Replace(main_name, "'", "''") & "'," & dispalay_status & ")"
            If oDb.execqry(sql) < 1 Then
                oDb.transrollback()
                Return 0
            End If
        End If
        sql = "select max(acc_code) as acc_code from coa where main_code=" & main_code
        dt = oDb.selectdata(sql)
        ' For a main code with no accounts yet, the code is main_code followed by "001", so 12
        ' gives 12001. Otherwise it is the highest existing code plus one, so 12004 gives 12005.
        If IsDBNull(dt(0)("acc_code")) Then
            Me.acc_code = main_code.ToString & "001"
        Else
            Me.acc_code = dt(0)("acc_code") + 1
        End If
        sql = "insert into coa (parent_code,main_code,main_name,acc_code,acc_name,status,is_subacc) values  (" & parent_code & "," & main_code & ",'" & Replace(main_name, "'", "''") & "'," & acc_code & ",'" & Replace(acc_name, "'", "''") & "',
                " & status & "," & subac & ")"

        If oDb.execqry(sql) < 1 Then
            oDb.transrollback()
            Return 0
        End If
        oDb.transcommit()
        Return Me.acc_code
    End Function
End Class
