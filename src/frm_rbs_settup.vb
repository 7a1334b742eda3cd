''' <summary>
''' Loads one grid row per member record from class_entity, then lets the user post per-row
''' transactions from either the deposit amount column (Button3) or the interest column (Button1)
''' through class_trans. Both save paths reuse a single class_trans object, keeping its header
''' fields and replacing its row tables and per-row fields for each grid row with a positive value.
''' A failed save stops the loop at that row, so rows already posted stay saved.
''' </summary>
Public Class frm_rbs_settup

    Private Sub rbs_settup_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        FillGridView()
        ' The picker shows day-month-year, so the date set below displays as 28-02-2025.
        txt_dt.Format = DateTimePickerFormat.Custom
        txt_dt.CustomFormat = "dd-MM-yyyy"
        ' The date is built from year, month and day, whatever the current culture.
        txt_dt.Value = New Date(2025, 2, 28)

    End Sub
    ''' <summary>
    ''' Clears the grid before adding rows, so calling this again replaces the rows instead of
    ''' appending to them; amount and interest cells stay empty when the query returns DBNull.
    ''' </summary>
    Private Sub FillGridView()
        Dim e = New class_entity
        Dim result = e.GetMembersForRBSsetup()
        grid_view.Rows.Clear()
        grid_view.RowTemplate.Height = 30


        If result.Rows.Count > 0 Then
            For index As Integer = 0 To result.Rows.Count - 1 Step 1
                Dim rowId = grid_view.Rows.Add()
                Dim row = grid_view.Rows(rowId)

                row.Cells("membno").Value = result(index)("memb_no")
                row.Cells("emp_code").Value = result(index)("emp_code")
                row.Cells("ent_name").Value = result(index)("ent_name")
                row.Cells("ent_id").Value = result(index)("ent_id")
                row.Cells("t_id").Value = result(index)("t_id")
                row.Cells("rb_tid").Value = result(index)("rb_tid")
                If Not IsDBNull(result(index)("amount")) Then
                    row.Cells("amnt").Value = result(index)("amount")
                End If
                ' The t_id cell is first filled from the t_id column and then always overwritten
                ' here: with rbi_tid when an interest amount exists, otherwise -1, and
                ' saveInterest passes that value on as the transaction id.
                If Not IsDBNull(result(index)("interest_amt")) Then
                    row.Cells("t_id").Value = result(index)("rbi_tid")
                    row.Cells("rbs_int").Value = result(index)("interest_amt")
                Else
                    row.Cells("t_id").Value = -1
                End If

            Next
        End If
    End Sub

    ''' <summary>
    ''' Closes the form without saving anything.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Success is shown only when every qualifying row saved; saveInterest shows its own error
    ''' message on failure.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If saveInterest() = True Then
            MsgBox("Success.")
        End If
    End Sub
    ''' <summary>
    ''' For a row with rbs_int 150 and ent_id 7, this adds arrayTrans rows (40001003, 7, 0, 1, 150,
    ''' 1) and (42001004, 7, 0, 0, 150, 2) plus one arrayTransDetails row linking the two codes,
    ''' then calls SaveRBSIntsettup.
    ''' </summary>
    Private Function saveInterest() As Boolean
        Dim trans As New class_trans
        trans.t_type = 1000
        trans.t_date = New Date(2025, 4, 1)
        trans.t_status = 11
        trans.description = "RB scheme Interest"
        For index As Integer = 0 To grid_view.Rows.Count - 1 Step 1
            If grid_view.Rows(index).Cells("rbs_int").Value > 0 Then
                ' The same trans object serves every row, so both tables are emptied first to keep
                ' the previous row's lines out of this save.
                trans.arrayTrans.Rows.Clear()
                trans.arrayTransDetails.Rows.Clear()
                Dim entity = grid_view.Rows(index).Cells("ent_id").Value
                Dim ent_name = grid_view.Rows(index).Cells("ent_name").Value
                Dim amount = grid_view.Rows(index).Cells("rbs_int").Value
                trans.Payee = ent_name
                trans.entity_id = entity
                trans.amount = amount
                trans.arrayTrans.Rows.Add(40001003, entity, 0, 1, amount, 1)
                trans.arrayTrans.Rows.Add(42001004, entity, 0, 0, amount, 2)
                trans.arrayTransDetails.Rows.Add(40001003, 0, 42001004, entity, 0, amount, 1)
                trans.t_id = grid_view.Rows(index).Cells("t_id").Value
                If trans.SaveRBSIntsettup = False Then
                    MsgBox("Error.")
                    Return False
                End If
            End If
        Next
        Return True
    End Function
    ''' <summary>
    ''' Follows the same steps as saveInterest, but reads the amnt column, uses a_code.RBSDeposit as
    ''' the second code, and takes the transaction id from rb_tid.
    ''' </summary>
    Private Function save() As Boolean
        Dim trans As New class_trans
        trans.t_type = 1000
        trans.t_date = New Date(2025, 4, 1)
        trans.t_status = 11
        trans.description = "RB scheme"
        For index As Integer = 0 To grid_view.Rows.Count - 1 Step 1
            If grid_view.Rows(index).Cells("amnt").Value > 0 Then
                trans.arrayTrans.Rows.Clear()
                trans.arrayTransDetails.Rows.Clear()
                Dim entity = grid_view.Rows(index).Cells("ent_id").Value
                Dim ent_name = grid_view.Rows(index).Cells("ent_name").Value
                Dim amount = grid_view.Rows(index).Cells("amnt").Value
                trans.Payee = ent_name
                trans.entity_id = entity
                trans.amount = amount
                trans.arrayTrans.Rows.Add(40001003, entity, 0, 1, amount, 1)
                trans.arrayTrans.Rows.Add(a_code.RBSDeposit, entity, 0, 0, amount, 2)
                trans.arrayTransDetails.Rows.Add(40001003, 0, a_code.RBSDeposit, entity, 0, amount, 1)
                ' rb_tid comes straight from the query and can be DBNull, so -1 is passed in that
                ' case.
                If IsDBNull(grid_view.Rows(index).Cells("rb_tid").Value) Then
                    trans.t_id = -1
                Else
                    trans.t_id = grid_view.Rows(index).Cells("rb_tid").Value
                End If
                If trans.SaveRBSsettup = False Then
                    MsgBox("Error.")
                    Return False
                End If
            End If
        Next
        Return True
    End Function

    Private Sub Panel5_Paint(sender As Object, e As PaintEventArgs) Handles Panel5.Paint

    End Sub

    Private Sub Panel1_Paint(sender As Object, e As PaintEventArgs) Handles Panel1.Paint

    End Sub

    ''' <summary>
    ''' Runs the deposit save; on failure save has already shown an error, so nothing more is shown
    ''' here.
    ''' </summary>
    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        If save() = True Then
            MsgBox("Success.")
        End If
    End Sub
End Class
