''' <summary>
''' Keeps a register of saved records (the dm table): stock groups and items, group-deposit schemes,
''' memberships, draw entries, lots and deposit interest rates each get their own dm row, and most
''' listings join back to it and keep only rows whose dm_status is 11. Save methods read the form
''' controls, call DmSave to create a dm row with status 11 and a fresh dm_id, then insert the
''' detail row carrying that dm_id. For an edit, the caller sets old_dm_id, so DmSave first moves
''' the old dm row to status 21; the old detail row stays in the table but drops out of every
''' status-11 listing. DeleteData and DeleteLotEntry remove no detail rows; they move the dm row to
''' 91 through UpdateDmStatus, which also writes an audit row. All SQL goes through the shared oDb
''' object, and each writer wraps its work in transbegin, then transrollback or transcommit, calling
''' the inner writers inside that wrapper.
''' </summary>
Public Class class_dm
    ''' <summary>
    ''' The backing fields are public, so code may set either a field or its property; both reach
    ''' the same value.
    ''' </summary>
    Public dm_id1 As Integer
    Public dm_type1 As Integer
    Public dm_status1 As Integer
    ''' <summary>
    ''' Zero means a new record. A positive value is the dm_id being replaced, and DmSave moves that
    ''' row to status 21 before it makes the new one.
    ''' </summary>
    Public old_dm_id1 As Integer
    ''' <summary>
    ''' Becomes the date stored on the new dm row, written as yyyy-MM-dd.
    ''' </summary>
    Public dm_date1 As Date
    Property old_dm_id As Integer
        Get
            Return old_dm_id1
        End Get
        Set(value As Integer)
            old_dm_id1 = value
        End Set
    End Property
    Property dm_id As Integer
        Get
            Return dm_id1
        End Get
        Set(value As Integer)
            dm_id1 = value
        End Set
    End Property
    Property dm_type As Integer
        Get
            Return dm_type1
        End Get
        Set(value As Integer)
            dm_type1 = value
        End Set
    End Property
    Property dm_status As Integer
        Get
            Return dm_status1
        End Get
        Set(value As Integer)
            dm_status1 = value
        End Set
    End Property
    Property dm_date As Date
        Get
            Return dm_date1
        End Get
        Set(value As Date)
            dm_date1 = value
        End Set
    End Property

    Function GetNextDmId() As Long
        ' dm_id values are the user id followed by a per-user running number, so the maximum is
        ' taken only over this user's rows.
        Dim qry = "select max(dm_id) from dm where usr_id=" & uid
        Dim tbl = oDb.selectdata(qry)
        Dim max_id As Long
        If IsDBNull(tbl(0)(0)) Then
            max_id = 0
        Else
            ' The running number is read from the sixth character on, which strips a
            ' five-character prefix. With uid 10001 and a stored maximum of 100017, Mid gives "7",
            ' max_id becomes 8 and the function returns 100018.
            max_id = Mid(tbl(0)(0), 6)
        End If
        tbl.Dispose()
        max_id = max_id + 1
        ' Concatenating the user id and the next number, then converting to Long, rebuilds the
        ' same layout the Mid call takes apart.
        Return uid & max_id
    End Function

    ''' <summary>
    ''' Creates the dm row that every detail insert needs and leaves its key in dm_id. Callers must
    ''' read dm_id only after this returns True.
    ''' </summary>
    Function DmSave() As Boolean
        oDb.transbegin()
        ' The replaced record is retired first, so the old and the new version are never both at
        ' status 11 once the outer transaction commits.
        If (old_dm_id > 0) Then
            If Not UpdateDmStatus(old_dm_id, 21) Then
                oDb.transrollback()
                MsgBox("Save failed")
                Return False
            End If
        End If
        ' The key is taken inside the transaction, just before the insert that uses it.
        dm_id = GetNextDmId()
        ' Every new record starts at status 11, the status the listing queries select on.
        Dim qry = "insert into dm (dm_id,usr_id,dm_type,dm_status,dm_date) values(" & dm_id & "," & uid & "," & dm_type & "," & 11 & ",'" & Format(dm_date, "yyyy-MM-dd") & "')"
        If (oDb.execqry(qry) < 0) Then
            oDb.transrollback()
            MsgBox("Save failed")
            Return False
        End If
        oDb.transcommit()
        Return True
    End Function
    ''' <summary>
    ''' Any status change goes through here so it is always paired with a dm_update_log row.
    ''' Example: UpdateDmStatus(100018, 91) sets the status to 91 and logs action 91 for the current
    ''' user.
    ''' </summary>
    Function UpdateDmStatus(ByVal dmid As Long, ByVal status As Integer) As Boolean
        oDb.transbegin()
        Dim qry = "update dm set dm_status=" & status & " where dm_id=" & dmid
        If (oDb.execqry(qry) < 0) Then
            oDb.transrollback()
            Return False
        End If
        ' The log stores the new status as its action, with a 12-hour timestamp that includes the
        ' AM/PM marker.
        qry = "insert into dm_update_log(dm_id,uid,action,log_time) values (" & dmid & "," & uid & "," & status & ",'" & Format(Now(), "yyyy-MM-dd h:mm:ss tt") & "')"
        If (oDb.execqry(qry) < 0) Then
            oDb.transrollback()
            Return False
        End If
        oDb.transcommit()
        Return True
    End Function
    ''' <summary>
    ''' A soft delete: the row keeps its data, but status 91 hides it from every query that filters
    ''' on dm_status 11.
    ''' </summary>
    Function DeleteData(ByVal dmid As Long) As Boolean
        oDb.transbegin()
        If Not UpdateDmStatus(dmid, 91) Then
            oDb.transrollback()
            Return False
        End If
        oDb.transcommit()
        Return True
    End Function
    Function DeleteLotEntry(ByVal dmid As Long, ByVal ent_id As String, ByVal chit_id As Integer, ByVal chit_member_no As Integer) As Boolean
        ' The deletion is one transaction, which the rollbacks and the commit below close.
        oDb.transbegin()
        ' The lot is looked up by its own dm_id. Its first row is read directly, so the lot must
        ' exist.
        Dim qry = "select approv_id from lot_draw_deatils where dm_id=" & dmid
        Dim tbl = oDb.selectdata(qry)
        ' A null or zero approv_id lets the deletion go ahead; any positive value blocks it.
        If Not IsDBNull(tbl(0)("approv_id")) Then
            If tbl(0)("approv_id") > 0 Then
                oDb.transrollback()
                MsgBox("Already approved. Cannot delete")
                Return False
            End If
        End If
        ' Setting lot_id back to 0 undoes the link SaveLotDrawDetails wrote. The member is matched
        ' on the same three columns that were used there.
        qry = "update chit_members set lot_id=" & 0 & " where memb_id='" & Replace(ent_id, "'", "''") & "' and chit_id=" & chit_id & " and chit_memb_no=" & chit_member_no
        If (oDb.execqry(qry) < 0) Then
            oDb.transrollback()
            Return False
        End If
        ' The member row is freed before the lot's dm row is retired; both steps sit in the same
        ' transaction.
        If Not DeleteData(dmid) Then
            oDb.transrollback()
            Return False
        End If
        oDb.transcommit()
        Return True
    End Function
    ''' <summary>
    ''' Returns an empty string on success, or a short message describing the first check that
    ''' stopped the save.
    ''' </summary>
    Function SaveStockgroup() As String
        oDb.transbegin()
        Dim errmsg = ""
        Dim grp_name = frm_stock_group.txt_group.Text
        grp_name = Replace(grp_name, "'", "''")
        ' The duplicate check compares names against every stock_group row, whatever its dm
        ' status, so a retired group's name still blocks a new one.
        Dim qry = "select * from stock_group where group_name='" & grp_name & "'"
        Dim tbl = oDb.selectdata(qry)
        If tbl.Rows.Count > 0 Then
            oDb.transrollback()
            errmsg = "Already in the list"
            Return errmsg
        End If
        ' DmSave runs only after the name check passes, so a duplicate leaves no orphan dm row.
        If Not DmSave() Then
            oDb.transrollback()
            errmsg = "something wrong in dmsave."
            Return errmsg
        End If
        ' Group ids start at 101 on an empty table and go up by one from the largest existing id.
        qry = "select coalesce( max(group_id)+1,101) as grp_id from stock_group"
        Dim grp_id = oDb.selectdata(qry)(0)("grp_id")
        Dim qry1 = "insert into stock_group(dm_id,group_id,group_name)values(" & dm_id & "," & grp_id & ",'" & grp_name & "')"
        ' Here success requires execqry to report a nonzero result.
        If oDb.execqry(qry1) = 0 Then
            oDb.transrollback()
            errmsg = "Error."
            Return errmsg
        End If
        oDb.transcommit()
        Return errmsg
    End Function
    Function GetStockGroup() As DataTable
        Dim qry = "select * from stock_group s inner join dm on dm.dm_id=s.dm_id where dm_status =11"
        Return oDb.selectdata(qry)
    End Function

    ''' <summary>
    ''' Saves a new item, or a new version of an existing item. The version keeps the item_id and is
    ''' linked to the fresh dm_id.
    ''' </summary>
    Function SaveStockItem() As String
        oDb.transbegin()
        Dim errmsg = ""
        If Not DmSave() Then
            oDb.transrollback()
            errmsg = "Error in dmsave"
            Return errmsg
        End If
        Dim item_id = ""
        ' On an edit, item_id is copied from the row being replaced, so old and new versions share
        ' an id while only the new one stays at status 11.
        If (old_dm_id > 1) Then
            Dim qry = "select item_id from stock_items where dm_id=" & old_dm_id
            Dim tbl = oDb.selectdata(qry)
            If tbl.Rows.Count > 0 Then
                item_id = tbl(0)("item_id")
            End If
        End If
        If old_dm_id < 1 Then
            ' A new item gets the largest item_id plus one, or 1 if the table is empty.
            Dim qry = "select coalesce(max(item_id)+1,1) as itemid from stock_items"
            item_id = oDb.selectdata(qry)(0)("itemid")
        End If
        Dim grp_id = frm_stock_item.cmb_grp.SelectedValue
        Dim item_name = frm_stock_item.txt_item.Text
        Dim max_qty = frm_stock_item.txt_max.Text
        Dim min_qty = frm_stock_item.txt_min.Text
        Dim reord_qty = frm_stock_item.txt_reorder.Text
        Dim item_unit = frm_stock_item.txt_unit.Text
        Dim sale_prft = frm_stock_item.txt_sale_prft.Text
        item_name = Replace(item_name, "'", "''")
        item_unit = Replace(item_unit, "'", "''")
        max_qty = Replace(max_qty, "'", "''")
        min_qty = Replace(min_qty, "'", "''")
        reord_qty = Replace(reord_qty, "'", "''")
        ' The sale profit is rewritten in place as an invariant-culture number before being placed
        ' unquoted in the SQL. Text such as "12,5" fails and aborts the save.
        If Not ToSqlNumber(sale_prft, sale_prft) Then
            oDb.transrollback()
            errmsg = "Error"
            Return errmsg
        End If
        ' The quantities and the unit go in as quoted text with their quotes doubled; only
        ' sale_profit is inserted as a bare number.
        Dim qry1 = "insert into stock_items (dm_id,item_id,group_id,item_name,max_qty,min_qty,reorder_qty,item_unit,sale_profit) " &
              "values(" & dm_id & ", " & item_id & "," & grp_id & ",'" & item_name & "','" & max_qty & "','" & min_qty & "','" & reord_qty & "','" & item_unit & "',
           " & sale_prft & ")"
        If (oDb.execqry(qry1) = 0) Then
            oDb.transrollback()
            errmsg = "Error"
            Return errmsg
        End If
        oDb.transcommit()
        Return errmsg
    End Function

    ''' <summary>
    ''' con is appended straight after the status filter, so it must begin with its own conjunction,
    ''' such as " and si.group_id=101".
    ''' </summary>
    Function GetStockItems(Optional ByVal con As String = "") As DataTable
        Dim qry = "Select si.*,group_name,dm_date,item_id  from stock_items si inner join stock_group sg on sg.group_id =si.group_id " &
              "inner join dm on dm .dm_id=si.dm_id where dm_status=11" & con
        Return oDb.selectdata(qry)
    End Function
    Function GetMenu(ByVal top_id As Integer, ByVal desig_id As Integer) As DataTable
        ' The left join returns every submenu under the top menu. Columns from t2 are null where
        ' the designation has no active user_menu row, which lets the caller tell granted entries
        ' from missing ones.
        Dim qry = "select * from(select sub_menu1 .*,main_menu from main_menu inner join sub_menu1 on main_menu .main_id =sub_menu1 .main_id  
            where top_id= " & top_id & ") t1 left join (select u.* from user_menu u inner join dm on dm.dm_id=u.dm_id  where 
            dm_status=11 and desig_id = " & desig_id & ") t2 on t1.submenu_id  =t2.menu_id order by main_menu,sub_menu"
        Return oDb.selectdata(qry)
    End Function
    Function GetTopMenu() As DataTable
        Dim qry = "select * from top_menu"
        Return oDb.selectdata(qry)
    End Function
    Function GetUserMenu(ByVal desig_id As Integer) As DataTable
        Dim qry = "select * from user_menu u inner join sub_menu1 s on s.submenu_id =u.menu_id where desig_id= " & desig_id
        Return oDb.selectdata(qry)
    End Function
    ''' <summary>
    ''' Returns 1 when the scheme is saved and 0 on any failure.
    ''' </summary>
    Function SaveChitSetup() As Long
        oDb.transbegin()
        If Not DmSave() Then
            oDb.transrollback()
            Return 0
        End If
        Dim chit_name = frm_gd_setup.txt_chit_name.Text
        Dim total_amnt = frm_gd_setup.txt_tot_amnt.Text
        Dim monthly_amnt = frm_gd_setup.txt_mnth_amnt.Text
        Dim no_of_memb = frm_gd_setup.txt_no_of_members.Text
        Dim period = frm_gd_setup.txt_period.Text
        Dim chit_code = frm_gd_setup.txt_chitcode.Text
        Dim admin_charge = frm_gd_setup.txt_admin_charge.Text
        Dim lot_deductn = frm_gd_setup.txt_lot_deductn.Text

        Dim chit_id = ""
        ' An edit keeps the scheme's accounts (and their postings); only a new scheme makes them.
        Dim acc_code = If(old_dm_id > 1, oDb.selectdata("select acc_code from chitt_setup where dm_id=@p0", old_dm_id)(0)(0), AddChitCoa(chit_name)) 'saveing the chit plan in coa & returns back acc_code
        ' A zero account code means AddChitCoa could not create the first account, so nothing
        ' further is saved.
        If acc_code = 0 Then
            Return 0
        End If
        ' As with stock items, an edit reuses the scheme's chit_id, and a new scheme takes the
        ' largest chit_id plus one.
        If (old_dm_id > 1) Then
            Dim qry = "select chit_id from chitt_setup where dm_id=" & old_dm_id
            chit_id = oDb.selectdata(qry)(0)("chit_id")
        End If
        If old_dm_id < 1 Then
            Dim qry = "select coalesce(max(chit_id)+1,1) as chitid from chitt_setup"
            chit_id = oDb.selectdata(qry)(0)("chitid")
        End If
        ' AndAlso stops at the first field that fails to parse. Each field that passes is
        ' rewritten in place before the insert uses it.
        If Not (ToSqlNumber(total_amnt, total_amnt) AndAlso ToSqlNumber(no_of_memb, no_of_memb) AndAlso
                ToSqlNumber(monthly_amnt, monthly_amnt) AndAlso ToSqlNumber(admin_charge, admin_charge) AndAlso
                ToSqlNumber(lot_deductn, lot_deductn)) Then
            oDb.transrollback()
            Return 0
        End If
        Dim qry2 = "insert into chitt_setup (dm_id,chit_id,chit_code,chit_name,total_amnt,no_of_members,monthly_amnt,
         period,acc_code,admin_charge,lot_deductn) values (" & dm_id & "," & chit_id & ",'" & Replace(chit_code, "'", "''") & "','" & Replace(chit_name, "'", "''") & "'," & total_amnt & ",
         " & no_of_memb & "," & monthly_amnt & ", '" & Replace(period, "'", "''") & "','" & acc_code & "'," & admin_charge & "," & lot_deductn & ")"
        If (oDb.execqry(qry2) < 0) Then
            oDb.transrollback()
            Return 0
        End If
        oDb.transcommit()
        Return 1
    End Function
    ''' <summary>
    ''' Creates three accounts for a scheme, under parents 31, 61 and 23, each named after the
    ''' scheme. Only the first account's code is returned and stored on the scheme; a zero from any
    ''' of the three calls makes the result 0.
    ''' </summary>
    Function AddChitCoa(ByVal gd_name As String) As Long
        Dim coa As New class_coa
        coa.parent_code = 31
        coa.main_code = 31000
        coa.main_name = "Group Deposit"
        coa.acc_name = "GD - " & gd_name
        Dim acc_code = coa.AddCoa(1, 0, 1)
        If acc_code = 0 Then
            Return 0
        End If
        coa.parent_code = 61
        coa.main_code = 61000
        coa.main_name = "Income from GD"
        coa.acc_name = "Income from GD " & gd_name
        Dim other_code = coa.AddCoa(1, 0, 1)
        If other_code = 0 Then
            Return other_code
        End If
        coa.parent_code = 23
        coa.main_code = 23000
        coa.main_name = "Dividend on GD"
        coa.acc_name = "Dividend on GD " & gd_name
        other_code = coa.AddCoa(1, 0, 1)
        If other_code = 0 Then
            Return other_code
        End If
        Return acc_code
    End Function
    ''' <summary>
    ''' con is appended after the status filter and must start with its own conjunction.
    ''' </summary>
    Function GetChitSetup(Optional ByVal con As String = "") As DataTable
        Dim qry = "select * from chitt_setup cs inner join dm on dm.dm_id =cs.dm_id where dm_status=11" & con
        Return oDb.selectdata(qry)
    End Function
    Function SaveChitMember() As String
        oDb.transbegin()
        Dim ent_id = frm_gd_admission.txt_entid.Text
        ent_id = Replace(ent_id, "'", "''")
        Dim chit_id = frm_gd_admission.cmb_chit.SelectedValue
        Dim chit_member_no = frm_gd_admission.txt_memb_no.Text
        ' Counts the entity's active memberships in the chosen scheme. An entity may hold several,
        ' so the count only triggers a confirmation prompt.
        Dim qry1 = "select count(memb_id) as nos from chit_members cm inner join dm on dm.dm_id=cm.dm_id where dm_status=11 and
         chit_id=" & chit_id & " and memb_id='" & ent_id & "' "
        Dim tbl0 = oDb.selectdata(qry1)
        If tbl0.Rows.Count > 0 Then
            If tbl0(0)("nos") > 0 Then
                ' Choosing No is the only way this check stops the save.
                If MsgBox("Already has " & tbl0(0)("nos") & " membership! Want to add once more?..", MsgBoxStyle.YesNo, title) = MsgBoxResult.No Then
                    oDb.transrollback()
                    Return "Already Exist"
                End If
            End If
        End If
        If Not DmSave() Then
            oDb.transrollback()
            ' The function returns a String, so this Boolean comes back to the caller as the text
            ' "False".
            Return False
        End If
        ' chit_memb_no and chit_memb_id are both the table-wide maximum plus one, worked out by
        ' subqueries in the insert itself. They are counted across every scheme, not within the
        ' selected one.
        Dim qry = "insert into chit_members(dm_id,chit_id,memb_id,chit_memb_no,approve_id,encashed_id,lot_id,chit_memb_id)" &
              "values(" & dm_id & "," & chit_id & ",
   '" & ent_id & "',(select coalesce(max(chit_memb_no)+1,1) from chit_members),0,0,0,(select coalesce(max(chit_memb_id)+1,1) from chit_members))"
        If (oDb.execqry(qry) < 0) Then
            oDb.transrollback()
            Return False
        End If
        oDb.transcommit()
        Return "Success"
    End Function
    Function GetChitMember(Optional ByVal con As String = "") As DataTable
        ' The entity and scheme subqueries keep only status-11 rows, and the outer filter keeps
        ' only active memberships. A member whose entity or scheme has been retired therefore
        ' drops out.
        Dim qry2 = "select monthly_amnt,acc_code,memb_no,chit_memb_id,cm.dm_id,emp_code,chit_memb_no,cm.chit_id,ent_id,ent_name,chit_name,total_amnt" &
              " from chit_members cm inner join (select e.* from entities e 
              inner join dm on dm.dm_id=e.dm_id where dm_status =11) t1 on t1.ent_id =cm.memb_id inner join (select chit_id,
              chit_name,total_amnt,monthly_amnt,acc_code from chitt_setup cs inner join dm on dm.dm_id=cs.dm_id where dm_status=11)t2 on t2.chit_id =cm.chit_id
               inner join memb_profile mp on mp.memb_id=cm.memb_id inner join dm  on dm.dm_id=cm.dm_id where dm_status=11 
            " & con
        Return oDb.selectdata(qry2)
    End Function
    Function GetChitMembersForApproval(Optional ByVal condition As String = "") As DataTable
        ' Lists active memberships still awaiting approval: approve_id is 0 until approval sets
        ' it.
        Dim qry = "select c.*,ch.*,ent_name,mb.emp_code,memb_no from chit_members c inner join dm on dm.dm_id=c.dm_id inner join (select cc.* from chitt_setup cc inner join dm on
                    dm.dm_id=cc.dm_id where dm_status=11)ch on ch.chit_id =c.chit_id  inner join vw_entities ve on
                    ve.ent_id=c.memb_id inner join(select m.* from memb_profile  m inner join dm on dm.dm_id=m.dm_id 
					where dm_status=11) mb on mb.memb_id =c.memb_id 
                    where  dm_status=11 and approve_id=0" & condition
        Return oDb.selectdata(qry)
    End Function
    Function GetCountofChitMembers(Optional ByVal con As String = "") As DataTable
        ' Returns a single row whose tot_cnt counts the active memberships that match con.
        Dim qry2 = "select count(memb_id) as tot_cnt from chit_members cm  inner join dm on dm.dm_id=cm.dm_id where
               dm_status =11" & con & " "
        Return oDb.selectdata(qry2)
    End Function
    ''' <summary>
    ''' Each ticked grid row becomes its own draw entry with its own dm row. The whole batch commits
    ''' only if every ticked row saves.
    ''' </summary>
    Function SaveDrawMembers() As String
        oDb.transbegin()
        Dim chit_id = frm_chit_draw.cmb_chit.SelectedValue
        For i = 0 To frm_chit_draw.grid_view.Rows.Count - 1
            If frm_chit_draw.grid_view.Rows(i).Cells("chk_bx").Value = True Then
                Dim ent_id = Replace(Convert.ToString(frm_chit_draw.grid_view.Rows(i).Cells("ent_id").Value), "'", "''")
                Dim chit_member_no = frm_chit_draw.grid_view.Rows(i).Cells("chit_member_no").Value
                ' A member already entered in this scheme's draw under the same member number
                ' stops the batch.
                Dim qry1 = "select * from chit_draw_members cd inner join dm on dm.dm_id=cd.dm_id where dm_status=11 
         and chit_id= " & chit_id & " and ent_id='" & ent_id & "' and chit_member_no= " & chit_member_no
                Dim tbl As DataTable = oDb.selectdata(qry1)
                If (tbl.Rows.Count > 0) Then
                    oDb.transrollback()
                    ' The member is in the draw already; it rolled back and then inserted anyway.
                    Return "Error"
                End If
                If Not DmSave() Then
                    oDb.transrollback()
                    Return "Error"
                End If
                Dim qry = "insert into chit_draw_members(dm_id,chit_id,ent_id,chit_member_no)" &
                    "values(" & dm_id & "," & chit_id & ",
         '" & ent_id & "'," & chit_member_no & ")"
                If (oDb.execqry(qry) < 0) Then
                    oDb.transrollback()
                    Return "Error"
                End If
            End If
        Next
        oDb.transcommit()
        Return "Success"
    End Function
    Function GetChitDrawMembersApplied(ByVal chit_id As Integer, Optional ByVal con As String = "", Optional ByVal con2 As String = "") As DataTable
        'ORIGINAL DONE NOT TO DISPLAYED THOSE WHO ARE LOTED.
        ' The draw member's own status (memb_profile has one too).
        Dim qry = "select cd.dm_id ,cd.ent_id,memb_no,cd.status,chit_id,ent_name,emp_code,chit_member_no from chit_draw_members cd inner join memb_profile
               mp on mp.memb_id =cd.ent_id  inner join  vw_entities v  on v.ent_id=cd.ent_id  inner join dm on dm.dm_id=cd.dm_id where dm_status=11  and cd.ent_id  
                not in(select ent_id from lot_draw_deatils  ld inner join dm on dm.dm_id=ld.dm_id
         where dm_status = 11 And chit_id = " & chit_id & ")  And cd.chit_id=" & chit_id & con
        Return oDb.selectdata(qry)
    End Function
    Function GetChitDrawMembers(ByVal chit_id As Integer, Optional ByVal con As String = "", Optional ByVal con2 As String = "") As DataTable
        'ORIGINAL DONE NOT TO DISPLAYED THOSE WHO ARE LOTED.
        ' The draw members carry the member's number and id in the scheme under the names the lot screen binds and saves (chit_memb_no, memb_no, chit_memb_id).
        Dim qry = "select cd.dm_id ,cd.ent_id,chit_member_no as memb_no,cd.status,cd.chit_id,convert(varchar(20),chit_member_no)  + ' - ' + ent_name as ent_name,emp_code,chit_member_no,chit_member_no as chit_memb_no,cm.chit_memb_id from chit_draw_members cd inner join memb_profile
               mp on mp.memb_id =cd.ent_id  inner join  vw_entities v  on v.ent_id=cd.ent_id left join chit_members cm on cm.chit_id=cd.chit_id and cm.chit_memb_no=cd.chit_member_no  inner join dm on dm.dm_id=cd.dm_id where dm_status=11  and cd.chit_member_no  
                not in(select chit_member_no from lot_draw_deatils  ld inner join dm on dm.dm_id=ld.dm_id
         where dm_status = 11 And chit_id = " & chit_id & ")  And cd.chit_id=" & chit_id & con
        'To display those who are applied, but not loted
        Dim tbl1 As DataTable = oDb.selectdata(qry)
        ' When no unlotted draw entries remain, the list falls back to approved, unencashed
        ' memberships in the scheme. con filters only the first query and con2 only the fallback.
        If tbl1.Rows.Count = 0 Then
            Dim qry1 = "select cd.memb_id as ent_id,convert(varchar(20),chit_memb_no)  + ' - ' + ent_name as ent_name,cd.*,mp.emp_code,chit_memb_no as memb_no  from chit_members cd inner join dm on cd.dm_id =dm.dm_id 
                        inner join vw_entities v on v.ent_id=memb_id inner join memb_profile mp on mp.memb_id=cd.memb_id where dm_status=11 and (approve_id>0) and
               ( cd.encashed_id is null or encashed_id=0)  and chit_id=" & chit_id & con2
            Return oDb.selectdata(qry1)
        End If
        Return tbl1
    End Function
    Function GetChitMembersForDraw(Optional ByVal con As String = "") As DataTable
        ' con is used as the chit id value in two places, so the caller passes the bare id (for
        ' example "5"), not a condition. The result lists memberships not yet entered in that
        ' scheme's draw.
        Dim qry = "select memb_no,cm.dm_id ,cm.chit_id,cm.memb_id,ent_name,chit_name,total_amnt,cm.chit_memb_no from chit_members cm 
           inner join (select e.* from entities e inner join dm on dm.dm_id=e.dm_id where dm_status =11) t1 on
           t1.ent_id =cm.memb_id inner join (select chit_id,chit_name,total_amnt from chitt_setup cs inner join
         dm on dm.dm_id=cs.dm_id where dm_status=11)t2 on t2.chit_id =cm.chit_id inner join memb_profile mp on 
         mp.memb_id =cm.memb_id  and cm.chit_memb_no  not in(select chit_member_no from chit_draw_members cd inner join dm on dm.dm_id=cd.dm_id
      where dm_status=11 and chit_id =" & con & ") and cm.chit_id=" & con & "  inner join dm  on dm.dm_id=cm.dm_id where dm_status=11 "
        Return oDb.selectdata(qry)
    End Function
    Function SaveLotDrawDetails() As Boolean
        oDb.transbegin()
        If Not DmSave() Then
            oDb.transrollback()
            Return False
        End If
        Dim chit_id = frm_lot_winner.cmb_chit.SelectedValue
        ' lot_id counts within one scheme: the first lot of each scheme is 1, whatever its status.
        Dim qry = "select coalesce(max(lot_id)+1,1) as lot_id from lot_draw_deatils where chit_id=" & chit_id
        Dim lot_id = oDb.selectdata(qry)(0)("lot_id")
        Dim ent_id = frm_lot_winner.txt_ent_id.Text
        ent_id = Replace(ent_id, "'", "''")
        Dim prize_mny = frm_lot_winner.txt_prize_mny.Text
        Dim admin_charge = frm_lot_winner.txt_admin_charge.Text
        Dim dividend_amnt = frm_lot_winner.txt_dividend_amnt.Text
        Dim deduct_amnt = frm_lot_winner.txt_admin_amnt.Text
        Dim lot_mnth = frm_lot_winner.cmb_month.SelectedValue
        Dim lot_yr = frm_lot_winner.cmb_year.SelectedValue
        ' Val reads the leading digits of the text and gives 0 for text that does not start with a
        ' number.
        Dim chit_member_no = Val(frm_lot_winner.txt_memb_no.Text)
        Dim chit_memb_id = Val(frm_lot_winner.txt_chit_memb_id.Text)
        If Not (ToSqlNumber(prize_mny, prize_mny) AndAlso ToSqlNumber(deduct_amnt, deduct_amnt) AndAlso
                ToSqlNumber(dividend_amnt, dividend_amnt)) Then
            oDb.transrollback()
            Return False
        End If
        Dim qry1 = "insert into lot_draw_deatils(dm_id,lot_id,chit_id,ent_id,prize_mny,admin_charge,deduct_amnt,lot_mnth,lot_yr,chit_member_no,chit_memb_id)
                 values(" & dm_id & "," & lot_id & "," & chit_id & ",'" & ent_id & "'," & prize_mny & "," &
                  deduct_amnt & ",
                  " & dividend_amnt & "," & lot_mnth & "," & lot_yr & "," & chit_member_no & "," & chit_memb_id & ")"
        If (oDb.execqry(qry1) < 0) Then
            oDb.transrollback()
            Return False
        End If
        ' The membership's lot_id is set to the new lot's dm_id. DeleteLotEntry resets it to 0 on
        ' the same three-column match.
        Dim qry3 = "update chit_members set lot_id=" & dm_id & " where memb_id='" & ent_id & "' and chit_id=" & chit_id & " and chit_memb_no=" & chit_member_no
        If (oDb.execqry(qry3) < 0) Then
            oDb.transrollback()
            Return False
        End If
        oDb.transcommit()
        Return True
    End Function
    Function GetLotDrawDetails(Optional ByVal con As String = "") As DataTable
        ' con is appended after the lot's status filter and must start with its own conjunction.
        Dim qry = "select ld.*,ent_name,chit_name,memb_no,ld.approv_id,deduct_amnt,t2.acc_code from lot_draw_deatils ld inner join vw_entities vw on vw .ent_id =ld .ent_id
                inner join (select cs.* from  chitt_setup cs inner join dm on dm.dm_id =cs.dm_id 
                where dm_status =11 )t2 on t2.chit_id =ld.chit_id  inner 
                join memb_profile mp on mp.memb_id =ld.ent_id
               inner join dm on dm.dm_id=ld.dm_id where dm_status =11 " & con
        Return oDb.selectdata(qry)
    End Function

    Function GetLotDrawPaidDetails(Optional ByVal con As String = "") As DataTable
        ' The inner join on paid_id keeps only lots whose payment transaction exists and is at
        ' status 11.
        Dim qry = "select t_id,t_date,ld.*,ent_name,chit_name,memb_no,ld.approv_id,deduct_amnt,t2.acc_code from lot_draw_deatils ld inner join vw_entities vw on vw .ent_id =ld .ent_id
                inner join (select cs.* from  chitt_setup cs inner join dm on dm.dm_id =cs.dm_id 
                where dm_status =11 )t2 on t2.chit_id =ld.chit_id  inner 
                join memb_profile mp on mp.memb_id =ld.ent_id
               inner join dm on dm.dm_id=ld.dm_id inner join t_master t on t.t_id=ld.paid_id
                where dm_status =11 and t_status=11 " & con
        Return oDb.selectdata(qry)
    End Function
    Function GetApprvoedChitMembers(ByVal chit_id) As DataTable
        Dim qry = "select * from chit_members c inner join dm on dm.dm_id =c.dm_id  
        inner join(select ms.* from memb_profile  ms inner join dm on dm.dm_id=
        ms.dm_id where dm_status=11) mm on mm.memb_id=c.memb_id inner join vw_entities ve on ve.ent_id =c.memb_id
        where approve_id >0 and chit_id=" & chit_id
        Return oDb.selectdata(qry)
    End Function

    ''' <summary>
    ''' Undoes a membership approval. dmid is the membership's dm row and approval_id is the
    ''' approval's own dm row, which is retired with status 91.
    ''' </summary>
    Function DeleteChitMemberApproval(ByVal dmid As Long, ByVal approval_id As Long) As Boolean
        oDb.transbegin()
        ' With no installment row, bill_id stays at -1, and the later lookups and deletes by
        ' bill_id match no rows.
        Dim bill_id = -1
        Dim qry1 = "select bill_id from chit_installment_due where approval_id=" & approval_id
        Dim tbl1 = oDb.selectdata(qry1)
        If tbl1.Rows.Count > 0 Then
            bill_id = tbl1(0)("bill_id")
        End If
        Dim qry0 = "select * from salary_recovery where bill_id=" & bill_id
        ' An existing salary recovery for the bill blocks the undo before anything is changed.
        If oDb.selectdata(qry0).Rows.Count > 0 Then
            MsgBox("Recovery Schedule Prepared. Please undo the same and re-try", MsgBoxStyle.OkOnly, title)
            oDb.transrollback()
            Return False
        End If
        If Not UpdateDmStatus(approval_id, 91) Then
            oDb.transrollback()
            MsgBox("Error", MsgBoxStyle.OkOnly, title)
            Return False
        End If
        ' The member's dues for the bill are deleted outright rather than retired by status. The
        ' approval's installment row goes last, after approve_id is reset to 0.
        Dim qry = "delete from member_dues where bill_id=" & bill_id
        If (oDb.execqry(qry) < 0) Then
            oDb.transrollback()
            MsgBox("Error", MsgBoxStyle.OkOnly, title)
            Return False
        End If
        Dim qry2 = "update chit_members set approve_id=0 where dm_id=" & dmid
        If (oDb.execqry(qry2) < 0) Then
            oDb.transrollback()
            MsgBox("Error", MsgBoxStyle.OkOnly, title)
            Return False
        End If
        Dim qry3 = "delete from chit_installment_due where bill_id=" & bill_id
        If (oDb.execqry(qry3) < 0) Then
            oDb.transrollback()
            MsgBox("Error", MsgBoxStyle.OkOnly, title)
            Return False
        End If
        oDb.transcommit()

        Return True
    End Function

    Function GetLotedGDs(Optional ByVal con As String = "") As DataTable
        ' The scheme is joined through any of its active dm rows, so only lots of schemes with an
        ' active version are listed.
        Dim qry = "select * from lot_draw_deatils ld inner join dm on dm.dm_id =ld.dm_id  inner join chitt_setup cs on 
                    cs.chit_id =ld.chit_id and cs.dm_id in (select dm_id from dm where dm_status=11)  inner join  vw_entities  ve on ve.ent_id=ld.ent_id inner join 
                    vw_members vm on vm.memb_id =ld.ent_id   where dm_status =11 " & con
        Return oDb.selectdata(qry)
    End Function

    Function GetApprovedGDLots(Optional ByVal con As String = "") As DataTable
        ' distinct reduces the lots to one row per scheme that has at least one active lot.
        Dim qry = "select distinct ld.chit_id,chit_name from lot_draw_deatils ld inner join dm on dm.dm_id=ld.dm_id
                    inner join  chitt_setup cs on cs.chit_id=ld.chit_id and cs.dm_id in (select dm_id from dm where dm_status=11) where dm.dm_status=11" & con
        Return oDb.selectdata(qry)
    End Function
    Function GetChitMembers(Optional ByVal con As String = "") As DataTable
        Dim qry = "select vw.ent_id ,ent_name,chit_memb_no,chit_id,cm.dm_id,chit_memb_id,vm.memb_no,vm.emp_code  from chit_members cm inner join 
            dm on dm.dm_id =cm.dm_id inner join vw_entities vw on
                vw.ent_id =cm .memb_id   inner join vw_members vm on vm.memb_id=vw.ent_id where dm_status =11" & con
        Return oDb.selectdata(qry)
    End Function
    Function GetGDForInstallment(Optional ByVal con As String = "") As DataTable
        ' Both the membership and its scheme must be at status 11. distinct collapses several
        ' memberships of one entity in one scheme into a single row.
        Dim qry = "	  select distinct c.chit_id,chit_name ,c.memb_id,ent_name ,ve.mob   from chit_members  c inner join dm on dm.dm_id =c.dm_id inner join chitt_setup s on s.chit_id =c.chit_id 
				 inner join dm d on d.dm_id =s.dm_id inner join vw_members  vm on vm.memb_id =c.memb_id   inner join vw_entities ve on ve.ent_id=vm.memb_id 
				 where dm.dm_status =11 and d.dm_status =11" & con
        Return oDb.selectdata(qry)
    End Function

    Function GetIndividualGDDues(ByVal ent_id As String, ByVal due_date As Date, Optional ByVal con As String = "") As DataTable
        ' Each bill's net due is its debits minus its credits. Example: rows of 1000 with dr=1 and
        ' 400 with dr=0 give an amount of 600. Dues are tied to a membership through loan_id
        ' matching chit_memb_id.
        Dim qry = "	 	 select * from( select acc_code, c.chit_id,chit_name ,chit_memb_no,c.memb_id,vm.memb_no ,ent_id, ent_name ,ve.mob,chit_memb_id    from chit_members  c inner join dm on dm.dm_id =c.dm_id inner join chitt_setup s on s.chit_id =c.chit_id 
				 inner join dm d on d.dm_id =s.dm_id inner join vw_members  vm on vm.memb_id =c.memb_id   inner join vw_entities ve on ve.ent_id=vm.memb_id 
				 where dm.dm_status =11 and d.dm_status =11 ) t1  inner join(select sum(case when dr=1 then amount else 0 end)-sum(case when dr=0 then amount
				 else 0 end) as amount,bill_id,ent_id,loan_id,due_date   from member_dues  m inner join t_master t on t.t_id=m.bill_id 
				 where t_status=11 and ent_id='" & Replace(ent_id, "'", "''") & "' group by ent_id,bill_id,loan_id ,due_date) md on md.loan_id  =t1.chit_memb_id  and md.ent_id=t1.ent_id  
				 where  due_date='" & Format(due_date, "yyyy-MM-dd") & "'  and (chit_memb_id is not null or chit_memb_id>0)
                 " & con
        Return oDb.selectdata(qry)
    End Function

    ''' <summary>
    ''' Returns -1 when the rate is saved and 0 on failure.
    ''' </summary>
    Function SaveFDinterestSetup() As Long
        oDb.transbegin()
        If Not DmSave() Then
            oDb.transrollback()
            Return 0
        End If
        Dim effect_date = frm_fd_int_setup.eff_dt.Value
        Dim min_days = frm_fd_int_setup.txt_day_frm.Text
        Dim max_days = frm_fd_int_setup.txt_day_to.Text
        Dim int_rate = frm_fd_int_setup.txt_int_rate.Text
        ' The senior rate is half a point above the entered rate; for example, 7.25 gives 7.75.
        ' Val reads the raw text, so this value does not depend on the parse below.
        Dim sn_rate = Val(int_rate) + 0.5 'seniors 0.5%extra
        Dim qry = "select coalesce(max(int_id)+1,1) as intid from fd_int_master"
        Dim int_id = oDb.selectdata(qry)(0)("intid")
        If Not ToSqlNumber(int_rate, int_rate) Then
            oDb.transrollback()
            Return 0
        End If
        Dim qry2 = "insert into fd_int_master (dm_id,int_id,min_days,max_days,int_rate,senior_int_rate,
      effect_date) values (" & dm_id & "," & int_id & ",'" & Replace(min_days, "'", "''") & "','" & Replace(max_days, "'", "''") & "'," & int_rate & ",
      " & sn_rate.ToString(System.Globalization.CultureInfo.InvariantCulture) & ",'" & Format(effect_date, "yyyy-MM-dd") & "')"
        If oDb.execqry(qry2) < 0 Then
            oDb.transrollback()
            Return 0
        End If
        oDb.transcommit()
        Return -1
    End Function
    Function GetFdInterestMaster(Optional ByVal con As String = "") As DataTable
        ' con is appended after the status filter and must start with its own conjunction.
        Dim qry = "select * from fd_int_master fm inner join dm on dm.dm_id =fm.dm_id where dm_status =11" & con
        Return oDb.selectdata(qry)
    End Function
    ''' <summary>
    ''' Turns user text into a number string fit to sit unquoted in SQL. On failure it returns False
    ''' and leaves value unchanged.
    ''' </summary>
    Private Shared Function ToSqlNumber(ByVal text As String, ByRef value As String) As Boolean
        Dim number As Double
        ' NumberStyles.Float allows a sign, a decimal point, an exponent and surrounding spaces,
        ' but no thousands separator. "1e3" parses; "1,000" does not.
        If Not Double.TryParse(text, System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, number) Then
            Return False
        End If
        ' The round-trip format writes the shortest invariant text that parses back to the same
        ' Double; for example, "1250.50" becomes "1250.5".
        value = number.ToString("R", System.Globalization.CultureInfo.InvariantCulture)
        Return True
    End Function
End Class
