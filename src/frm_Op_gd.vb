Public Class frm_Op_gd
    Private Sub frm_Op_gd_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FillGrid()

    End Sub
    ''' <summary>
    ''' Rebuilds the grid from the members returned for the fixed filter chit_id=3. Existing rows
    ''' are cleared first, so reloading never duplicates. Receivable and paid start at 0, so Save
    ''' finds a numeric value on each row.
    ''' </summary>
    Private Sub FillGrid()
        Dim otransactionint As class_dm = New class_dm()
        Dim dtmems As DataTable = otransactionint.GetChitMembers(" and chit_id=3")
        grid_view.Rows.Clear()
        grid_view.RowTemplate.Height = 32
        Dim n As Integer = 0
        If dtmems.Rows.Count > 0 Then
            For i = 0 To dtmems.Rows.Count - 1
                n = grid_view.Rows.Add()
                ' sl is a 1-based running number and is unrelated to the key columns copied below.
                grid_view.Rows(n).Cells("sl").Value = i + 1
                grid_view.Rows(n).Cells("ent_id").Value = dtmems(i)("ent_id")
                grid_view.Rows(n).Cells("emp_code").Value = dtmems(i)("emp_code")
                grid_view.Rows(n).Cells("emp_name").Value = dtmems(i)("ent_name")
                grid_view.Rows(n).Cells("memb_no").Value = dtmems(i)("memb_no")
                grid_view.Rows(n).Cells("chit_membid").Value = dtmems(i)("chit_memb_id")
                grid_view.Rows(n).Cells("dmid").Value = dtmems(i)("dm_id")

                grid_view.Rows(n).Cells("amnt_receiv").Value = 0
                grid_view.Rows(n).Cells("amnt_paid").Value = 0
            Next
        End If
    End Sub

    Private Sub grid_view_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles grid_view.CellContentClick

    End Sub

    Private Sub Panel2_Paint(sender As Object, e As PaintEventArgs) Handles Panel2.Paint

    End Sub
    ''' <summary>
    ''' Posts every grid row through SaveGD_OB inside one database transaction. The first non-empty
    ''' result rolls back all rows saved so far and stops. Otherwise all rows commit together at the
    ''' end.
    ''' </summary>
    Private Sub Save()
        Dim oTrans As class_trans = New class_trans()
        oTrans.t_type = 1000
        oTrans.t_date = GetAccountStartDate()
        oTrans.t_status = 11
        oTrans.description = "GD-Opening Balance"
        oTrans.doc_type = "vr"
        oTrans.arrayTrans.Rows.Clear()
        oDb.transbegin()
        For i = 0 To grid_view.Rows.Count - 1
            Dim isPay As Boolean = False
            If grid_view.Rows(i).Cells("amnt_receiv").Value.ToString <> "" Then
                Dim oHead = grid_view.Rows(i).Cells("ent_id").Value
                Dim oMember = grid_view.Rows(i).Cells("chit_membid").Value
                ' Net equals receivable minus paid. For example, receivable 500 and paid 800 give
                ' -300, which takes the first branch and posts 300.
                Dim nAmount As Double = Val(grid_view.Rows(i).Cells("amnt_receiv").Value) - Val(grid_view.Rows(i).Cells("amnt_paid").Value)

                ' A negative net posts its absolute value, with the 1/0 flags and the detail-row
                ' order swapped relative to the else branch. isPay tells SaveGD_OB which direction
                ' was used. A net of exactly 0 takes the else branch.
                If Val(nAmount) < 0 Then
                    oTrans.arrayTrans.Rows.Add(31000006, oHead, oMember, 1, nAmount * -1, 1)
                    oTrans.arrayTrans.Rows.Add(40001003, 0, 0, 0, nAmount * -1, 2)
                    oTrans.arrayTransDetails.Rows.Add(31000006, oHead, 40001003, 0, oMember, nAmount * -1, 1)

                    isPay = True
                Else
                    oTrans.arrayTrans.Rows.Add(31000006, oHead, oMember, 0, nAmount, 1)
                    oTrans.arrayTrans.Rows.Add(40001003, 0, 0, 1, nAmount, 2)
                    oTrans.arrayTransDetails.Rows.Add(40001003, 0, 31000006, oHead, oMember, nAmount, 1)

                    isPay = False
                End If
                Dim OpMemberId = grid_view.Rows(i).Cells("memb_no").Value
                Dim empid = grid_view.Rows(i).Cells("emp_code").Value
                ' The 3 matches the chit filter in FillGrid. txt_due goes through Val, so empty or
                ' non-numeric text becomes 0. CInt throws if the chit member id or emp_code cell
                ' is not numeric.
                Dim strRes As String = oTrans.SaveGD_OB(isPay, 3, CInt(oMember), CStr(oHead), CInt(empid), Val(txt_due.Text))
                ' Any non-empty string counts as failure.
                If strRes <> "" Then
                    oDb.transrollback()
                    MsgBox("Error")
                    Exit Sub
                End If
            End If
        Next
        oDb.transcommit()
        MsgBox("success")
    End Sub

    Private Sub btn_close_Click(sender As Object, e As EventArgs) Handles btn_close.Click
        Me.Close()
    End Sub

    Private Sub btn_save_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        Save()
    End Sub

    Private Sub grid_view_KeyUp(sender As Object, e As KeyEventArgs) Handles grid_view.KeyUp
    End Sub

    Private Sub txt_amt_TextChanged(sender As Object, e As EventArgs) Handles txt_amt.TextChanged

    End Sub

    ''' <summary>
    ''' Each key press copies Val of txt_amt into every row's receivable, overwriting values entered
    ''' per row. Non-numeric text sets them to 0.
    ''' </summary>
    Private Sub txt_amt_KeyUp(sender As Object, e As KeyEventArgs) Handles txt_amt.KeyUp
        For i = 0 To grid_view.Rows.Count - 1
            grid_view.Rows(i).Cells("amnt_receiv").Value = Val(txt_amt.Text)
        Next
    End Sub
End Class
