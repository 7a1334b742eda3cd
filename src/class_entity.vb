''' <summary>
''' Holds the details of a member, employee, supplier, bank, statutory payee or loan type, and
''' writes them to the database. Some methods also read input straight from open forms. Most save
''' methods open a transaction on oDb, call DmSave, insert rows keyed by dm_id, and roll back and
''' return False, 0 or a message at the first failing step, committing otherwise. SaveMember,
''' SaveBank, SaveStatutaryPayee and SaveSpplier set entid before calling SaveEntities, so the name
''' row shares the id of the type-specific row. Most Get methods keep rows whose dm record has
''' dm_status 11 and append the caller's condition text unchanged. New ids come from max-plus-one
''' queries, either plain numbers or a letter prefix plus a number.
''' </summary>
Public Class class_entity
    Inherits class_dm
    ''' <summary>
    ''' emp_code and memb_code back empcode and membcode, which are written as numbers into
    ''' memb_profile and employees; SaveMember checks for a duplicate live emp_code before adding.
    ''' </summary>
    Private entity_id1, entity_type_id1, emp_code, memb_code As Int32
    Private ent_id, ent_name, phn_no As String
    Private designation As Int32
    Private office_id As String
    Private add1, add2, add3 As String
    Private dist_id, pin As Int32
    Private amsom, desom, office_name As String
    Private per_add1, per_add2, per_add3 As String
    Private per_dist_id As Int32 'district key in states table 
    Private per_pin As Int32
    Private occu_patn As String
    Private in_come As Double
    Private proprty_name As String
    Private Proprty_amsom As String
    Private proprty_desom As String
    Private pro_area As String
    Private pro_survey_no As String
    Private pro_resurvey_no As String
    ''' <summary>
    ''' apply_share and share_amnt hold the number of shares applied for and their amount;
    ''' SaveMember passes both to ShareCapitalSave and uses share_amnt in the posted rows.
    ''' </summary>
    Private apply_share As Int32
    Private share_amnt As Int32
    Private othr_soc_memb As String
    Private othr_soc_name As String
    Private othr_soc_share As Int32
    Private nom_name, nom_relatn, nom_father As String
    Private bef_memb As String 'member of any society before 
    Private bef_memb_no As Int32 'old memb no
    Private bef_cancel_reasn As String 'reason for cancellation 
    Private d_o_b As Date
    Private gen_dr As String
    ''' <summary>
    ''' appl_fee is added to share_amnt for the receipt debit in SaveMember, and is also posted on
    ''' its own against account 52001001.
    ''' </summary>
    Private appl_fee As Int32
    Private approx_value As Double
    Private Memb_father As String
    Private loan_type As String
    Private loan_rec_mode As String
    Private max_no_install As String
    ''' <summary>
    ''' These loan setup values and dat_e below are read only by LoanSetupSave, which writes dat_e
    ''' as eff_date in yyyy-MM-dd form.
    ''' </summary>
    Private intrst_rate As Int32
    Private penalty_intrst As Int32
    Private emi_due_dt As Int32
    Private dat_e As Date
    Public Property dt As Date
        Get
            Return dat_e
        End Get
        Set(ByVal value As Date)
            dat_e = value
        End Set
    End Property
    Public Property intrstRate As Int32
        Get
            Return intrst_rate
        End Get
        Set(ByVal value As Int32)
            intrst_rate = value
        End Set
    End Property
    Public Property penaltyIntrst As Int32
        Get
            Return penalty_intrst
        End Get
        Set(ByVal value As Int32)
            penalty_intrst = value
        End Set
    End Property
    Public Property dueDtEmi As Int32
        Get
            Return emi_due_dt
        End Get
        Set(ByVal value As Int32)
            emi_due_dt = value
        End Set
    End Property
    Public Property loanRecType As String
        Get
            Return loan_rec_mode
        End Get
        Set(ByVal value As String)
            loan_rec_mode = value
        End Set
    End Property
    ''' <summary>
    ''' The property is Int32 but the field is String, so a get converts the stored text to a
    ''' number, and text that is not numeric fails at conversion.
    ''' </summary>
    Public Property maxNoInstall As Int32
        Get
            Return max_no_install
        End Get
        Set(ByVal value As Int32)
            max_no_install = value
        End Set
    End Property
    Public Property loanType As String
        Get
            Return loan_type
        End Get
        Set(ByVal value As String)
            loan_type = value
        End Set
    End Property
    Public Property membFather As String
        Get
            Return Memb_father
        End Get
        Set(ByVal value As String)
            Memb_father = value
        End Set
    End Property
    Public Property approxValue As Double
        Get
            Return approx_value
        End Get
        Set(ByVal value As Double)
            approx_value = value
        End Set
    End Property
    Public Property dob As Date
        Get
            Return d_o_b
        End Get
        Set(ByVal value As Date)
            d_o_b = value
        End Set
    End Property
    Public Property gendr As String
        Get
            Return gen_dr
        End Get
        Set(ByVal value As String)
            gen_dr = value
        End Set
    End Property
    Public Property applFee As Int32
        Get
            Return appl_fee
        End Get
        Set(ByVal value As Int32)
            appl_fee = value
        End Set
    End Property
    Public Property de_som As String
        Get
            Return desom
        End Get
        Set(ByVal value As String)
            desom = value
        End Set
    End Property
    Public Property am_som As String
        Get
            Return amsom
        End Get
        Set(ByVal value As String)
            amsom = value
        End Set
    End Property
    Public Property befCancelReason As String
        Get
            Return bef_cancel_reasn
        End Get
        Set(ByVal value As String)
            bef_cancel_reasn = value
        End Set
    End Property
    Public Property befMemb As String
        Get
            Return bef_memb
        End Get
        Set(ByVal value As String)
            bef_memb = value
        End Set
    End Property
    Public Property befMembNo As Int32
        Get
            Return bef_memb_no
        End Get
        Set(ByVal value As Int32)
            bef_memb_no = value
        End Set
    End Property
    Public Property nomFather As String
        Get
            Return nom_father
        End Get
        Set(ByVal value As String)
            nom_father = value
        End Set
    End Property
    Public Property nomRelatn As String
        Get
            Return nom_relatn
        End Get
        Set(ByVal value As String)
            nom_relatn = value
        End Set
    End Property
    Public Property nomName As String
        Get
            Return nom_name
        End Get
        Set(ByVal value As String)
            nom_name = value
        End Set
    End Property
    Public Property othrSocshare As Int32
        Get
            Return othr_soc_share
        End Get
        Set(ByVal value As Int32)
            othr_soc_share = value
        End Set
    End Property
    Public Property othrsocName As String
        Get
            Return othr_soc_name
        End Get
        Set(ByVal value As String)
            othr_soc_name = value
        End Set
    End Property
    Public Property othrSoc_memb As String
        Get
            Return othr_soc_memb
        End Get
        Set(ByVal value As String)
            othr_soc_memb = value
        End Set
    End Property
    Public Property shareAmnt As Int32
        Get
            Return share_amnt
        End Get
        Set(ByVal value As Int32)
            share_amnt = value
        End Set
    End Property
    Public Property applyShare As Int32
        Get
            Return apply_share
        End Get
        Set(ByVal value As Int32)
            apply_share = value
        End Set
    End Property
    Public Property Resurveyno As String
        Get
            Return pro_resurvey_no
        End Get
        Set(ByVal value As String)
            pro_resurvey_no = value
        End Set
    End Property
    Public Property proSurvey As String
        Get
            Return pro_survey_no
        End Get
        Set(ByVal value As String)
            pro_survey_no = value
        End Set
    End Property
    Public Property proArea As String
        Get
            Return pro_area
        End Get
        Set(ByVal value As String)
            pro_area = value
        End Set
    End Property
    Public Property pro_amsom As String
        Get
            Return Proprty_amsom
        End Get
        Set(ByVal value As String)
            Proprty_amsom = value
        End Set
    End Property
    Public Property pro_desom As String
        Get
            Return proprty_desom
        End Get
        Set(ByVal value As String)
            proprty_desom = value
        End Set
    End Property
    Public Property proprtyName As String
        Get
            Return proprty_name
        End Get
        Set(ByVal value As String)
            proprty_name = value
        End Set
    End Property
    Public Property income As Double
        Get
            Return in_come
        End Get
        Set(ByVal value As Double)
            in_come = value
        End Set
    End Property
    Public Property occupatn As String
        Get
            Return occu_patn
        End Get
        Set(ByVal value As String)
            occu_patn = value
        End Set
    End Property
    Public Property peradd_1 As String
        Get
            Return per_add1
        End Get
        Set(ByVal value As String)
            per_add1 = value
        End Set
    End Property
    Public Property peradd_2 As String
        Get
            Return per_add2
        End Get
        Set(ByVal value As String)
            per_add2 = value
        End Set
    End Property
    Public Property peradd_3 As String
        Get
            Return per_add3
        End Get
        Set(ByVal value As String)
            per_add3 = value
        End Set
    End Property
    ''' <summary>
    ''' The property is String but the field is Int32, so a set converts the text and a get returns
    ''' the number as text; for example "670001" is stored as 670001.
    ''' </summary>
    Public Property perPin As String
        Get
            Return per_pin
        End Get
        Set(ByVal value As String)
            per_pin = value
        End Set
    End Property
    ''' <summary>
    ''' Uses the same String-to-Int32 conversion as perPin; SaveMember writes the value into
    ''' per_distid without quotes, so it must be numeric.
    ''' </summary>
    Public Property perDistId As String
        Get
            Return per_dist_id
        End Get
        Set(ByVal value As String)
            per_dist_id = value
        End Set
    End Property

    Public Property empcode As Int32
        Get
            Return emp_code
        End Get
        Set(ByVal value As Int32)
            emp_code = value
        End Set
    End Property
    Public Property membcode As Int32
        Get
            Return memb_code
        End Get
        Set(ByVal value As Int32)
            memb_code = value
        End Set
    End Property
    Public Property entid As String
        Get
            Return ent_id
        End Get
        Set(ByVal value As String)
            ent_id = value
        End Set
    End Property
    Public Property entname As String
        Get
            Return ent_name
        End Get
        Set(ByVal value As String)
            ent_name = value
        End Set
    End Property
    Public Property phnno As String
        Get
            Return phn_no
        End Get
        Set(ByVal value As String)
            phn_no = value
        End Set
    End Property
    Public Property desig As Int32
        Get
            Return designation
        End Get
        Set(ByVal value As Int32)
            designation = value
        End Set
    End Property
    ''' <summary>
    ''' The property is Int32 over a String field; SaveEmployee reads the field office_id directly,
    ''' not this property, when it inserts the employee row.
    ''' </summary>
    Public Property officeid As Int32
        Get
            Return office_id
        End Get
        Set(ByVal value As Int32)
            office_id = value
        End Set
    End Property
    'address
    Public Property add_1 As String
        Get
            Return add1
        End Get
        Set(ByVal value As String)
            add1 = value
        End Set
    End Property
    Public Property add_2 As String
        Get
            Return add2
        End Get
        Set(ByVal value As String)
            add2 = value
        End Set
    End Property
    Public Property add_3 As String
        Get
            Return add3
        End Get
        Set(ByVal value As String)
            add3 = value
        End Set
    End Property
    Public Property distid As Int32
        Get
            Return dist_id
        End Get
        Set(ByVal value As Int32)
            dist_id = value
        End Set
    End Property
    Public Property pincode As Int32
        Get
            Return pin
        End Get
        Set(ByVal value As Int32)
            pin = value
        End Set
    End Property
    Public Property entity_type_id As Int32
        Get
            Return entity_type_id1
        End Get
        Set(ByVal value As Int32)
            entity_type_id1 = value
        End Set
    End Property
    Public Property officename As String
        Get
            Return office_name
        End Get
        Set(ByVal value As String)
            office_name = value
        End Set
    End Property
    ''' <summary>
    ''' Inserts one account row for an existing dm_id given by the caller, without calling DmSave;
    ''' any result under one affected row counts as failure and is rolled back.
    ''' </summary>
    Public Function saveBanks(dm_id, bank_id, acc_no, ifsc, micr) As Boolean
        oDb.transbegin()
        Dim qry As String = ""

        qry = "insert into banks (dm_id,bank_id,acc_no,ifsc,micr)values(" & dm_id & ",'" & SqlStr(bank_id) & "','" & SqlStr(acc_no) & "','" & SqlStr(ifsc) _
                      & "','" & SqlStr(micr) & "')"
        If oDb.execqry(qry) < 1 Then
            oDb.transrollback()
            Return False
        End If
        oDb.transcommit()
        Return True
    End Function
    ''' <summary>
    ''' The office_name parameter shadows the field of the same name, so the caller's value is what
    ''' gets inserted.
    ''' </summary>
    Public Function SaveOffice(ByVal office_name) As Boolean
        oDb.transbegin()
        If DmSave() = False Then
            oDb.transrollback()
            Return False
        End If
        ' The next office id is the current maximum plus one; with no offices, coalesce turns the
        ' null maximum into 1, so the first office gets id 1.
        Dim qry As String = "select coalesce(max(office_id)+1,1) as officeid from offices"
        Dim ofc = oDb.selectdata(qry)(0)("officeid")
        qry = "insert into offices (dm_id,office_id,Office_name)values(" & dm_id & ",'" & ofc & "','" & SqlStr(office_name) & "')"
        ' Only a negative result from execqry rolls back here; zero affected rows is still
        ' committed.
        If oDb.execqry(qry) < 0 Then
            oDb.transrollback()
            Return False
        End If
        oDb.transcommit()
        Return True
    End Function
    ''' <summary>
    ''' Returns an empty string on success. On failure it returns the collected messages, or
    ''' "Error." / "Error". The parameter old_dm_id, not the old_dm_id that other methods read,
    ''' decides whether the add-mode checks run.
    ''' </summary>
    Public Function SaveEmployee(ByVal resl_no As String, Optional ByVal old_dm_id As Int64 = -1) As String
        oDb.transbegin()
        Dim msg As String = ""
        ' The checks run only when old_dm_id is negative; with the default of -1 all three run.
        ' With 0 or more they are skipped and the insert proceeds directly.
        If old_dm_id < 0 Then
            'add
            'check if member is present or not
            Dim qry = "select ent_name from entities inner join dm d on d.dm_id=entities.dm_id  where dm_status=11 and ent_name='" & SqlStr(entname) & "' "
            Dim tbl1 = oDb.selectdata(qry)
            If tbl1.Rows.Count = 0 Then
                oDb.transrollback()
                ' Messages are appended rather than returned at once, so all failed checks are
                ' reported together; for example a non-member with a taken employee code yields
                ' both lines separated by vbCrLf.
                msg = msg & "Not a Member." & vbCrLf
            End If
            'check if entered emp code exists
            qry = "select emp_code from employees e inner join dm on dm.dm_id=e.dm_id where dm_status=11 and emp_code='" & empcode & "' "
            Dim tbl2 = oDb.selectdata(qry)

            If tbl2.Rows.Count > 0 Then

                oDb.transrollback()
                msg = msg & "Employee  already exist." & vbCrLf

            End If
            'check duplicate member code
            qry = "select memb_code from employees e inner join dm on dm.dm_id =e.dm_id where dm_status=11 and memb_code='" & membcode & "' "
            Dim tbl3 = oDb.selectdata(qry)

            If tbl3.Rows.Count > 0 Then
                oDb.transrollback()
                msg = msg & "Member code already exist." & vbCrLf
            End If

        End If
        ' Any message means nothing was inserted; the transaction was already rolled back when the
        ' message was added.
        If msg <> "" Then
            Return msg
        End If

        If DmSave() = False Then
            oDb.transrollback()
            msg = "Error."

            Return msg
        End If

        Dim qry2 As String
        ' emp_id takes entid, so the caller must set entid to the person's entity id before
        ' calling; desig and membcode go in as quoted text.
        qry2 = "insert into employees(dm_id,memb_code,emp_id,emp_code,desig_id,office_id,resl_no)values(" & dm_id & ",'" & membcode & "','" & SqlStr(entid) & "','" & _
           emp_code & "','" & desig & "','" & SqlStr(office_id) & "','" & SqlStr(resl_no) & "')"
        If oDb.execqry(qry2) < 1 Then
            oDb.transrollback()
            msg = "Error"
            Return msg
        End If
        oDb.transcommit()

        Return msg
    End Function
    ''' <summary>
    ''' Adds the entity's name, mobile and date of birth under entid, and optionally its type link.
    ''' It opens its own transaction, which the callers SaveMember, SaveBank, SaveStatutaryPayee and
    ''' SaveSpplier enter while theirs is already open.
    ''' </summary>
    Public Function SaveEntities() As Boolean
        oDb.transbegin()
        Dim tbl As New DataTable
        ' The name check runs only when old_dm_id is 0. For any other value tbl stays empty and
        ' the insert always happens.
        If old_dm_id = 0 Then
            Dim qry As String = "select * from entities inner join dm on dm.dm_id=entities.dm_id where ent_name='" & SqlStr(ent_name) & "'and dm_status=11 "
            tbl = oDb.selectdata(qry)
        End If
        ' If a live entity with the same name exists, nothing is inserted and the method still
        ' commits and returns True. The caller's own row then refers to entid without a new
        ' entities row.
        If tbl.Rows.Count = 0 Then
            ' dob is written as yyyy-MM-dd; with an unset dob this is the default Date value,
            ' 0001-01-01.
            Dim qry1 As String = "insert into entities(dm_id,ent_id,ent_name,mob,dob)values(" & dm_id & ",'" & SqlStr(entid) & "','" & SqlStr(entname) & _
                "',  '" & SqlStr(phn_no) & "','" & Format(dob, "yyyy-MM-dd") & "')"


            If oDb.execqry(qry1) < 1 Then
                oDb.transrollback()
                MsgBox("Save failed.")
                Return False

            End If
            ' The type link is written only for a positive entity_type_id, so callers that leave
            ' it at 0 get an entities row with no entity_ent_type row. GetLiveEntities and
            ' GetEntities join on entity_ent_type and so miss such entities.
            If entity_type_id > 0 Then
                Dim qry2 As String = "insert into entity_ent_type(dm_id,ent_id,ent_type)values(" & dm_id & ",'" & SqlStr(entid) & "'," & entity_type_id & ")"

                If oDb.execqry(qry2) < 0 Then
                    oDb.transrollback()
                    MsgBox("Save failed.")
                    Return False

                End If
            End If
        End If
        oDb.transcommit()
        Return True

    End Function
    ''' <summary>
    ''' Returns the share transaction id from ShareCapitalSave on success, or 0 on any failure, so a
    ''' caller can treat 0 as "not saved".
    ''' </summary>
    Public Function SaveMember() As Int64
        oDb.transbegin() 'begin
        If DmSave() = False Then
            oDb.transrollback()
            Return 0
        End If
        ' In edit mode the member keeps its existing memb_id, read from the entities row of the
        ' entry being replaced, so links by memb_id elsewhere still match.
        If old_dm_id > 1 Then
            'edit mode
            'get sequence id for selected member
            Dim qry As String = "select ent_id from entities where dm_id=" & old_dm_id
            Dim tbl = oDb.selectdata(qry)
            If tbl.Rows.Count > 0 Then
                entid = tbl(0)("ent_id")
            End If
        End If
        ' An old_dm_id of exactly 1 runs neither the edit lookup nor the add-mode branch, so entid
        ' keeps whatever value it had.
        If old_dm_id < 1 Then
            'add mode check duplicate member
            Dim qry As String = "select * from memb_profile mp inner join dm on dm.dm_id=mp.dm_id where dm_status=11 and emp_code=" & emp_code
            Dim tb = oDb.selectdata(qry)
            If tb.Rows.Count > 0 Then
                MsgBox("Already Exist.")
                ' The transaction begun above is rolled back too, so it does not stay open.
                oDb.transrollback()
                Return 0

            End If
            ' A new member id is "M" plus the next number, for example "M42" when the highest
            ' existing memb_id is "M41".
            entid = GetNextEntId("memb_profile", "memb_id", "M")
            ' In add mode the date of birth is always taken from the member form's picker,
            ' overriding any dob the caller set; in edit mode dob is left as set.
            dob = frm_memb.dt_dob.Value
        End If
        ' The profile row stores occupatn in the designation column and income as month_income;
        ' numeric values such as pincode, distid and income are inserted unquoted and must be
        ' numbers.
        Dim qr As String = "insert into memb_profile(dm_id,memb_id,memb_no,emp_code,memb_father,res_add1,res_add2,res_add3,res_pin,res_distid,amsom,desom, per_add1,per_add2,per_add3" &
                                     ",per_pin,per_distid,phn_no,office_name,designation,month_income,old_memb_no,can_reason) values  (" & dm_id & ",'" & SqlStr(entid) & "'," &
        membcode & "," & empcode & ",'" & SqlStr(membFather) & "','" & SqlStr(add1) & "','" & SqlStr(add2) & "','" & SqlStr(add3) & "'," & pincode & "," & distid & ",   '" & SqlStr(amsom) & "','" & SqlStr(desom) & "','" &
        SqlStr(peradd_1) & "','" & SqlStr(peradd_2) & "','" & SqlStr(peradd_3) & "'," & per_pin & "," & perDistId & ",   '" & SqlStr(phnno) & "','" & SqlStr(officename) & "','" & SqlStr(occupatn) & "'," & income & "," &
        befMembNo & ", '" & SqlStr(bef_cancel_reasn) & "' )"


        If oDb.execqry(qr) < 0 Then
            oDb.transrollback()
            Return 0
        End If

        Dim qr1 As String = "insert into memb_nominee(dm_id,memb_id,nom_name,nom_relation,nom_father) values(" & dm_id & ",'" & SqlStr(entid) & "',  '" & SqlStr(nomName) & "','" &
                       SqlStr(nomRelatn) & "','" & SqlStr(nomFather) & "')"

        If oDb.execqry(qr1) < 0 Then
            oDb.transrollback()
            Return 0
        End If
        ' The property row is written only when a property name was entered; an empty name skips
        ' it entirely.
        If proprtyName <> "" Then
            Dim qr2 As String = "insert into memb_property(dm_id,memb_id,property_name,area,pro_amsom,pro_desom,survey_no,resurvey_no,approx_value)  " &
            "values(" & dm_id & ",'" & SqlStr(entid) & "','" & SqlStr(proprtyName) & "','" & SqlStr(proArea) & "','" & SqlStr(pro_amsom) & "'" &
               ",   '" & SqlStr(proprty_desom) & "','" & SqlStr(proSurvey) & "','" & SqlStr(Resurveyno) & "','" & approxValue & "') "

            If oDb.execqry(qr2) < 0 Then
                oDb.transrollback()
                Return 0
            End If
        End If
        ' The other-society row is written only when the share count is positive, even if a
        ' society name was entered.
        If othrSocshare > 0 Then
            Dim qr4 As String = " insert into other_society_share (dm_id,is_othr_society,memb_id,name_of_society,no_of_othr_shares) values" &
        "(" & dm_id & ",  '" & SqlStr(othr_soc_memb) & "','" & SqlStr(entid) & "','" & SqlStr(othrsocName) & "','" & othrSocshare & "' )"

            If oDb.execqry(qr4) < 0 Then
                oDb.transrollback()
                Return 0
            End If
        End If
        ' Runs after the profile rows so the entities row takes the entid fixed above; a failure
        ' inside SaveEntities is rolled back here as well.
        Dim ent As Boolean = SaveEntities()
        If ent = False Then
            oDb.transrollback()
            Return 0
        End If

        Dim t As New class_trans
        t.t_date = Now()
        t.t_status = 11
        ' A positive transaction id on the form marks the share transaction as replacing that
        ' earlier one; otherwise old_tid is -1, meaning no earlier transaction.
        If Val(frm_memb.txt_tid.Text) > 0 Then
            t.old_tid = (frm_memb.txt_tid.Text)
        Else
            t.old_tid = -1
        End If
        t.arrayTransDetails.Rows.Clear()
        t.arrayTrans.Rows.Clear()


        'ONLY PAID MEMBER USER SELECTED FROM CBO
        Dim s As String = "0"
        Dim pay_id As String = ""
        If t_type = TRANSACTION_TYPE.RECEIPT_PAYMENT Then
            If frm_memb.cmb_bank.SelectedValue <> "0" Then
                s = frm_memb.cmb_bank.SelectedValue
            End If


            ' Only the first checked radio button sets the mode. If none is checked, pay_mode is
            ' left unset and pay_id stays empty.
            If frm_memb.rd_cash.Checked Then
                t.pay_mode = PAYMENT_MODE.CASH
                pay_id = "0"
            ElseIf frm_memb.rd_bank.Checked Then
                t.pay_mode = PAYMENT_MODE.BANK
                pay_id = s
                t.pay_ref = frm_memb.txt_chqueno.Text
            ElseIf frm_memb.rd_cheque.Checked Then
                t.pay_mode = PAYMENT_MODE.CHEQUE
                ' This concatenation yields the string "0", the same pay_id that cash uses.
                pay_id = "" & 0 & ""
                t.cheque_no = Val(frm_memb.txt_chqueno.Text)
                t.pay_ref = frm_memb.txt_chqueno.Text
            ElseIf frm_memb.rd_upi.Checked = True Then
                t.pay_mode = PAYMENT_MODE.UPI
                pay_id = s
                t.pay_ref = frm_memb.txt_chqueno.Text
            End If
            t.doc_type = "rpt"
            t.payee_name = frm_memb.txt_memb_name.Text
            ' The receipt is debited with shares plus fee in one row and credited in two rows.
            ' With shareAmnt 1000 and applFee 50 this gives a debit of 1050 on the pay account,
            ' 1000 on account 40001001 and 50 on account 52001001.
            t.arrayTrans.Rows.Add(Val(frm_memb.txt_pay_acc.Text), pay_id,
                                      DEFAULT_ENTID, 1, shareAmnt + applFee, SIDE.DR)
            t.arrayTrans.Rows.Add(40001001, entid, DEFAULT_ENTID, DEFAULT_ENTID, shareAmnt, SIDE.CR)
            t.arrayTrans.Rows.Add(52001001, entid, DEFAULT_ENTID, DEFAULT_ENTID, applFee, 3)

            ' Each detail row pairs the pay account with one of the two credit accounts, so the
            ' detail amounts (50 and 1000 in the example) add up to the single debit row.
            t.arrayTransDetails.Rows.Add(Val(frm_memb.txt_pay_acc.Text), pay_id, 52001001, entid, DEFAULT_ENTID, applFee, SIDE.DR)
            t.arrayTransDetails.Rows.Add(Val(frm_memb.txt_pay_acc.Text), pay_id,
                                40001001, entid, DEFAULT_ENTID, shareAmnt, SIDE.CR)


            t.description = "Share application from new member"
            t.t_type = TRANSACTION_TYPE.RECEIPT_PAYMENT
        ElseIf t_type = TRANSACTION_TYPE.SHARE_CAPITAL_PURCHASE Then 'pre system members
            ' Members carried over from before are posted as an opening balance, not as a receipt,
            ' and no payment mode or payee is set for them.
            t.t_type = TRANSACTION_TYPE.OPENING_BALANCE
            ' When the form's member number is 9999 no rows are added, so the opening-balance
            ' transaction carries no postings.
            If frm_memb.txt_membno.Text <> "9999" Then
                t.arrayTrans.Rows.Add(40001003, 0, DEFAULT_ENTID, 1, shareAmnt, SIDE.DR)
                t.arrayTrans.Rows.Add(40001002, entid, DEFAULT_ENTID, DEFAULT_ENTID, shareAmnt, SIDE.CR)
                t.arrayTransDetails.Rows.Add(40001003, 0,
                                 40001002, entid, DEFAULT_ENTID, shareAmnt, SIDE.DR)
            End If

            t.description = "Presystem members"
        End If

        'share capital saving


        Dim m_tid As Int64 = t.ShareCapitalSave(entid, applyShare, shareAmnt, applFee)
        ' A zero id from ShareCapitalSave is the failure signal; everything saved so far in this
        ' method is rolled back.
        If m_tid = 0 Then
            oDb.transrollback()
            Return 0
        End If

        ' memb_share_link ties this profile's dm_id to the share transaction, so GetMember can
        ' reach the share application through the profile.
        Dim qr3 As String = "insert into memb_share_link(memb_dmid,share_tid)values(" & dm_id & "," & m_tid & ")"
        If oDb.execqry(qr3) < 0 Then
            oDb.transrollback()
            Return 0

        End If
        ' For carried-over members the profile's approval id is set to the share transaction id
        ' itself, and exactly one updated row is required.
        If t_type = TRANSACTION_TYPE.SHARE_CAPITAL_PURCHASE Then
            Dim qr4 As String = "update memb_profile set approv_id =" & m_tid & " " &
                "where dm_id=" & dm_id & " "
            If oDb.execqry(qr4) < 1 Then
                oDb.transrollback()
                Return 0
            End If
        ElseIf old_dm_id > 1 Then
            ' An edit keeps the approval of the entry it replaces, as it keeps the member number.
            If oDb.execqry("update memb_profile set approv_id=(select approv_id from memb_profile where dm_id=@p1) where dm_id=@p0", dm_id, old_dm_id) < 0 OrElse
                oDb.execqry("update shares_applied set approve_id=(select approve_id from shares_applied where t_id=@p1) where t_id=@p0", m_tid, t.old_tid) < 0 Then
                oDb.transrollback()
                Return 0
            End If
        End If
        oDb.transcommit()
        Return m_tid
    End Function

    ''' <summary>
    ''' condition is appended after "dm_status=11", so it must start with " and"; vw_members is
    ''' joined to live entities by memb_id to add ent_name.
    ''' </summary>
    Public Function GetMemberForDisplay(Optional ByVal condition As String = "") As DataTable
        'retrieve member for display ,suppli locally since not many
        Dim qry As String = "select m.*,ent_name  from vw_members  m inner join dm d on d.dm_id=m.dm_id inner " &
             " join (select ent_name,ent_id from entities inner join " & vbCrLf & "dm on dm.dm_id=entities.dm_id where dm_status=11)t1 on t1.ent_id = m.memb_id where dm_status=11 " & condition
        Dim tb As DataTable = oDb.selectdata(qry)
        Return tb
    End Function
    ''' <summary>
    ''' Same as GetMemberForDisplay but drops members whose ent_id already has a live member_office
    ''' row, so each member can be offered for mapping only once.
    ''' </summary>
    Public Function GetMemberForOfficeMapping(Optional ByVal condition As String = "") As DataTable
        'retrieve member for display ,suppli locally since not many
        Dim qry As String = "select m.*,ent_name  from vw_members  m inner join dm d on d.dm_id=m.dm_id inner " &
             " join (select ent_name,ent_id from entities inner join " & vbCrLf & "dm on dm.dm_id=entities.dm_id where dm_status=11)t1 " &
             "on t1.ent_id = m.memb_id where dm_status=11 " & vbCrLf & _
          "and m.ent_id not in(select ent_id from member_office mf inner join dm on dm.dm_id=mf.dm_id where dm_status=11)" & condition
        Dim tb As DataTable = oDb.selectdata(qry)
        Return tb
    End Function
    Public Function GetDesignation() As DataTable
        Dim qry As String = "select * from desig"
        Dim tb As DataTable = oDb.selectdata(qry)
        Return tb
    End Function
    Public Function GetOffice() As DataTable
        Dim qry As String = "select * from offices inner join dm on dm.dm_id=offices.dm_id where dm_status=11"

        Dim tb As DataTable = oDb.selectdata(qry)
        Return tb
    End Function
    ''' <summary>
    ''' The usertable join is a left join, so employees without a live user account still appear,
    ''' with null usr_ent_id and usr_dm_id; the aliases keep those two apart from the employee's own
    ''' columns.
    ''' </summary>
    Public Function GetEmployees(Optional ByVal condition As String = "") As DataTable
        Dim qry As String = "select * ,u.entities_id as usr_ent_id,u.dm_id as usr_dm_id from employees em inner join (select entities.* from entities inner join dm on dm.dm_id=entities.dm_id where dm_status =11)e on e.ent_id = em.emp_id " &
                " left join (select entities_id,usertable .dm_id from usertable inner join dm on dm.dm_id =usertable.dm_id where dm_status=11)u on u.entities_id =em.emp_id " &
                 "inner join desig on desig.desig_id=em.desig_id inner join dm on dm.dm_id=em.dm_id where dm_status=11" & condition
        Return oDb.selectdata(qry)
    End Function
    ''' <summary>
    ''' The condition is placed before "order by ent_name", so it must be a plain where-clause
    ''' fragment starting with " and".
    ''' </summary>
    Public Function GetMembers(Optional ByVal condition As String = "") As DataTable
        Dim qry As String = "select * from memb_profile  em inner join (select entities.* from entities " & vbCrLf &
            " inner join dm on dm.dm_id=entities.dm_id where dm_status =11)e on e.ent_id = em.memb_id inner join " & vbCrLf &
            "dm on dm.dm_id=em.dm_id where dm_status=11" & condition & " order by ent_name"

        Return oDb.selectdata(qry)
    End Function
    ''' <summary>
    ''' Left joins keep members without a live rbs row or interest row; rb_tid and rbi_tid are null
    ''' for them. Only interest transactions of t_type 1000 are matched.
    ''' </summary>
    Public Function GetMembersForRBSsetup() As DataTable
        Dim qry As String = "select *,rb.t_id as rb_tid,rbi.t_id as rbi_tid from memb_profile  em inner join (select entities.* from entities " & vbCrLf &
                    " inner join dm on dm.dm_id=entities.dm_id where dm_status =11)e on e.ent_id = em.memb_id inner join " & vbCrLf &
                    "dm on dm.dm_id=em.dm_id left join (select rbs.* from rbs inner join t_master t on t.t_id=rbs.t_id where" & vbCrLf &
                    "t_status=11) rb on em.memb_id=rb.ent_id " & vbCrLf &
                    "left join (select ri.* from rbs_interest ri inner join" & vbCrLf &
                    " t_master tt on tt.t_id =ri.t_id where t_type =1000 and t_status=11)rbi on e.ent_id =rbi.ent_id " & vbCrLf &
                    "where dm_status=11  order by memb_no"
        Return oDb.selectdata(qry)
    End Function
    ''' <summary>
    ''' con is appended right after "from states", so a filter must include its own " where".
    ''' </summary>
    Public Function GetDistrict(Optional ByVal con As String = "") As DataTable

        Dim qry As String = "select dist_name,dist_id,state_name from states" & con

        Dim tb As DataTable = oDb.selectdata(qry)

        Return tb
    End Function
    ''' <summary>
    ''' Refuses a second live user for the same entity, with a message box, before DmSave runs, so
    ''' no dm record is made in that case.
    ''' </summary>
    Public Function SaveUser(ByVal entid As String, ByVal user_name As String, ByVal passwrd As String) As Boolean
        oDb.transbegin()
        Dim qry As String = "select * from usertable inner join dm on dm.dm_id=usertable.dm_id where dm_status=11 and entities_id= '" & SqlStr(entid) & "' "
        Dim tb As DataTable = oDb.selectdata(qry)

        If tb.Rows.Count > 0 Then
            oDb.transrollback()
            MsgBox("Already User..")

            Return False
        End If

        If DmSave() = False Then
            oDb.transrollback()
            Return False
        End If
        ' Name and password are stored in their MdKey form; GetUser applies the same MdKey and
        ' Trim to the login inputs, so the two forms match at login.
        user_name = Trim(MdKey(user_name))
        passwrd = Trim(MdKey(passwrd))
        Dim qr1 As String
        ' The user id is computed inside the insert as the highest existing id plus one, starting
        ' at 10002 when the table is empty.
        qr1 = "insert into usertable (dm_id,user_id,entities_id,user_name,password) values(" & dm_id & ", (select coalesce(max(user_id)+1,10002) from usertable),'" & SqlStr(entid) & "',N'" & SqlStr(user_name) & "',N'" & SqlStr(passwrd) & "' )"

        If oDb.execqry(qr1) < 0 Then
            oDb.transrollback()

            Return False
        End If
        oDb.transcommit()

        Return True

    End Function

    ''' <summary>
    ''' Left joins keep a member who has no nominee, property, other-society share, share
    ''' application or cancellation. Several matching rows in those tables repeat the member row,
    ''' once per combination. shares, share_value and memb_dmid are listed before * so callers get
    ''' them under fixed names.
    ''' </summary>
    Public Function GetMember(Optional ByVal condition As String = "") As DataTable

        Dim qry As String = "select ms.no_of_shares as shares,ms.share_value,mp.dm_id as memb_dmid,dm_type,* from memb_profile mp inner join (select e.* from " _
            & " entities e inner join dm on dm.dm_id=e.dm_id where dm_status=11)t1 on t1.ent_id =mp.memb_id" _
            & " left join vw_member_shares ms on ms.memb_id=mp.memb_id left join" _
            & "(select mn.* from memb_nominee mn inner join  dm on dm.dm_id=mn.dm_id where dm_status=11)t2" _
            & " on t2.memb_id=mp.memb_id left join(select m_pr.* from memb_property m_pr inner join dm on dm.dm_id=m_pr.dm_id where dm_status =11)t3 " _
            & "on t3.memb_id =mp.memb_id left join(select oss.* from other_society_share oss inner join dm on dm.dm_id=oss.dm_id where dm_status=11)t4" _
            & " on t4.memb_id =mp.memb_id " _
            & " left join memb_share_link msl on msl.memb_dmid=mp.dm_id" _
            & " left join (select ms.* from shares_applied ms inner join t_master  t on t.t_id=ms.t_id  where t_status=11 )t5" _
            & " On t5.member_id=mp.memb_id left join cheque_collections cc on cc.t_id =t5.t_id left join trans_details td on td.t_id=t5.t_id inner join dm on dm.dm_id =mp.dm_id " _
            & " left join (select mc.*,mc.dm_id as cancel_id from memb_cancell mc inner join dm on dm.dm_id=mc.dm_id where" & vbCrLf &
            "dm_status=11)mcc on mcc.memb_id =mp.memb_id " _
            & "where dm_status=11" & condition

        Return oDb.selectdata(qry)

    End Function
    Public Function LoanSetupSave() As Boolean
        oDb.transbegin()

        If DmSave() = False Then
            oDb.transrollback()
            Return False
        End If

        ' The next loan type id is the current maximum plus one, or 1 for the first setup.
        Dim qry As String = "select coalesce(max(type_id)+1,1) as typeid from loan_setup"
        Dim tbl As DataTable = oDb.selectdata(qry)
        Dim typ_id As String = tbl(0)("typeid")


        Dim qr1 As String = "insert into loan_setup (dm_id,type_id,eff_date,loan_type,recov_mode,max_no_install,rate_intrest_annum," &
         " penalty_intrst,emi_due_date)values(" & dm_id & "," & typ_id & ",'" & Format(dt, "yyyy-MM-dd") & "','" & SqlStr(loanType) & "'," & " '" & SqlStr(loan_rec_mode) &
         "'," & maxNoInstall & "," & intrstRate & "," & penaltyIntrst & "," & emi_due_dt & ")"
        If oDb.execqry(qr1) < 0 Then
            oDb.transrollback()

            Return False
        End If
        oDb.transcommit()
        Return True
    End Function
    Public Function GetLoansetup(Optional ByVal condition As String = "") As DataTable
        Dim qry As String = "select * from loan_setup ls inner join dm on dm.dm_id =ls.dm_id where dm_status=11" & condition
        Return oDb.selectdata(qry)
    End Function
    ''' <summary>
    ''' condition is appended right after "from cal_month", so a filter must include its own "
    ''' where".
    ''' </summary>
    Public Function GetMonths(Optional ByVal condition As String = "") As DataTable
        Dim qry As String = "select * from cal_month" & condition 'condition contains loanamount 
        Return oDb.selectdata(qry)
    End Function
    Public Function GetLoanApplicationForGrid(Optional ByVal con As String = "") As DataTable
        Dim qry As String = "select emp_code,ent_name,la.ent_id,memb_no,loan_type_id,la.dm_id,loan_amount,loan_period,loan_emi,action,approv_id,paid_id,loan_interest " _
                          & "from loan_application la inner join(select ent_id,ent_name from entities e inner join dm On dm.dm_id=e.dm_id where dm_status = 11)t1 On " _
                          & " t1.ent_id = la.ent_id inner join dm on dm.dm_id=la.dm_id where dm_status=11" & con

        Return oDb.selectdata(qry)

    End Function
    ''' <summary>
    ''' For a new bank the id is "B" plus one more than the highest number after the B, for example
    ''' "B3" after "B1" and "B2"; the first bank gets "B1".
    ''' </summary>
    Public Function SaveBank() As Boolean
        oDb.transbegin()
        If DmSave() = False Then
            oDb.transrollback()
            Return False
        End If
        Dim qry As String = "select coalesce(max(substring(bnk_id,2,20))+1,1) as bnkid from bank where substring(bnk_id,1,1)='B'"
        Dim tbl As DataTable = oDb.selectdata(qry)
        entid = tbl(0)("bnkid")
        entid = "B" & entid
        ' An edit keeps the bank's id, and so its postings (it took the next id every time).
        If old_dm_id > 1 Then entid = oDb.selectdata("select bnk_id from bank where dm_id=@p0", old_dm_id)(0)(0)
        ' Its name then stands once in entities, as the postings' queries join it.
        If old_dm_id > 1 Then oDb.execqry("delete from entities where dm_id=@p0", old_dm_id)

        ' The bank's name, account number, MICR, IFSC and branch are read straight from the open
        ' bank form, not from properties; the name goes into entities through SaveEntities only
        ' when entname was set to it.
        Dim bnk_name As String = frm_bank.txt_bnk_name.Text
        Dim acc_no As String = frm_bank.txt_acc_no.Text
        Dim micr As String = frm_bank.txt_micr.Text
        Dim ifsc As String = frm_bank.txt_ifsc.Text
        Dim branch As String = frm_bank.txt_branch.Text
        Dim qr1 As String = "insert into bank(dm_id,bnk_id,bnk_name,micr,acc_no,ifsc,bnk_branch)values(" & dm_id & ",  '" & SqlStr(entid) & "','" & SqlStr(bnk_name) & "','" & SqlStr(micr) & "','" & SqlStr(acc_no) & "','" & SqlStr(ifsc) & "','" & SqlStr(branch) & "')"

        If oDb.execqry(qr1) < 0 Then
            oDb.transrollback()
            Return False
        End If
        If SaveEntities() = False Then
            oDb.transrollback()
            Return False
        End If
        oDb.transcommit()
        Return True
    End Function
    ''' <summary>
    ''' Always adds a new payee: the id is "G" plus the next number, computed the same way as bank
    ''' ids, and the office text comes from the statutory_payee form.
    ''' </summary>
    Public Function SaveStatutaryPayee() As Boolean
        oDb.transbegin()
        If DmSave() = False Then
            oDb.transrollback()
            Return False
        End If

        Dim qr As String = "select coalesce(max(substring(ent_id,2,20))+1,1) as ent_id from statutary_payee where substring(ent_id,1,1)='G'"
        Dim tb As DataTable = oDb.selectdata(qr)
        entid = tb(0)("ent_id")
        entid = "G" & entid

        Dim ost As String = statutary_payee.txt_office.Text
        Dim qry As String = "insert into statutary_payee(dm_id,ent_id,office_name)values(" & dm_id & ",  '" & SqlStr(entid) & "','" & SqlStr(ost) & "')"
        If oDb.execqry(qry) < 0 Then
            oDb.transrollback()
            Return False
        End If

        ' SaveEntities runs after the payee row so both rows carry the same "G" id.
        If SaveEntities() = False Then
            oDb.transrollback()
            Return False
        End If
        oDb.transcommit()

        Return True


    End Function
    Public Function GetBank(Optional ByVal condition As String = "") As DataTable
        Dim qry As String = "select * from bank inner join dm on dm.dm_id=bank.dm_id where dm_status=11" & condition
        Return oDb.selectdata(qry)
    End Function
    ''' <summary>
    ''' Lists each entity with a loan application joined by ent_id; an entity with several
    ''' applications appears once per application.
    ''' </summary>
    Public Function GetBorrower() As DataTable
        Dim qry As String = "select ent_name,emp_code from entities e inner join loan_application la on la.ent_id =e.ent_id inner join dm on dm.dm_id=e.dm_id where dm_status=11"
        Return oDb.selectdata(qry)
    End Function
    ''' <summary>
    ''' Returns the matching live user rows, or an empty table when name or password does not match
    ''' or the user is not live.
    ''' </summary>
    Public Function GetUser() As DataTable
        'check login 
        Dim usr_name As String = Trim(MdKey(loginform.txt_usr.Text))
        Dim passwrd As String = Trim(MdKey(loginform.txt_pass.Text))


        Dim qry As String = "select * from usertable where is_live=1 and user_name=N'" & SqlStr(usr_name) & "' and password=N'" & SqlStr(passwrd) & "'"
        Return oDb.selectdata(qry)
    End Function
    ''' <summary>
    ''' Returns an empty string on success, or a message naming the failing step; a name already
    ''' held by a live entity gives "Already exist." and nothing is saved.
    ''' </summary>
    Public Function SaveSpplier() As String
        oDb.transbegin()
        Dim msg As String = ""
        ' In edit mode the supplier keeps its existing entity id, read from the entities row of
        ' the entry being replaced.
        If old_dm_id > 1 Then 'editing
            'get sequence id for selected supplier
            Dim qry As String = "select ent_id from entities where dm_id=" & old_dm_id
            Dim tbl = oDb.selectdata(qry)
            If tbl.Rows.Count > 0 Then
                entid = tbl(0)("ent_id")
            End If

        End If

        If old_dm_id < 1 Then
            'check if desired entity is already present, add only
            Dim qry As String = "select * from entities s inner join dm on dm.dm_id=s.dm_id where dm_status=11 " &
                " And ent_name ='" & SqlStr(entname) & "' "
            Dim tbl As DataTable = oDb.selectdata(qry)

            If tbl.Rows.Count > 0 Then
                oDb.transrollback()
                msg = "Already exist."

                Return msg
            End If


            'Entity id (serial order) from suppliers table

            Dim qry2 As String = "select coalesce(max(Substring(supplier_id,2,20))+1,1) as sup_id from suppliers " &
                " where Substring(supplier_id,1,1 )='S'"
            Dim tbl1 As DataTable = oDb.selectdata(qry2)
            entid = tbl1(0)("sup_id")
            entid = "S" & entid
        End If
        'DM save
        If DmSave() = False Then
            oDb.transrollback()
            msg = "Error in DM save."

            Return msg
        End If


        'save in suppliers table
        Dim emil As String = frm_supplier.txt_email.Text
        Dim add As String = frm_supplier.txt_add.Text
        Dim gst_no As String = frm_supplier.txt_gst.Text
        Dim pan_no As String = frm_supplier.txt_pan.Text

        Dim qry1 As String = "insert into suppliers (dm_id,supplier_id,suppl_email,address,gst_no,pan_no) values('" & dm_id & "','" _
         & SqlStr(entid) & "','" & SqlStr(emil) & "','" & SqlStr(add) & "','" & SqlStr(gst_no) & "','" & SqlStr(pan_no) & "')"


        ' Only a result of exactly zero rolls back here, unlike the other inserts, which test for
        ' a negative result.
        If oDb.execqry(qry1) = 0 Then
            oDb.transrollback()
            msg = "Error in supplier save"
            Return msg
        End If
        If SaveEntities() = False Then
            oDb.transrollback()
            msg = "Error in entities save."

            Return msg
        End If
        oDb.transcommit()
        Return msg

    End Function
    ''' <summary>
    ''' condition is appended after "dm_status =11", so it must start with " and".
    ''' </summary>
    Public Function GetSuppliers(Optional ByVal condition As String = "") As DataTable
        'retrieve suppli locally since not many
        Dim qry As String = "select * from suppliers s inner join " &
        "(select e.* from entities e inner join dm on dm.dm_id=e.dm_id where dm_status=11)t1 on t1.ent_id=s.supplier_id inner join " &
        "dm on dm.dm_id=s.dm_id where dm_status =11" & condition

        Dim tb As DataTable = oDb.selectdata(qry)

        Return tb
    End Function
    Public Function GetUnits() As DataTable
        Dim qry As String = "select * from units"
        Return oDb.selectdata(qry)

    End Function

    'Entity id (serial order) from the given table 
    Public Function GetNextEntId(ByVal tab_name As String, ByVal col_name As String, ByVal prefix As String) As String

        ' The text after the prefix is cast to integer before taking the maximum, so numbers
        ' compare as numbers: with "M9" and "M10" present the result is "M11". An empty table
        ' gives 1, so the first id is prefix plus 1.
        Dim qry As String = "select coalesce(max(cast(Substring(" & col_name & ",2,20)as integer)+1),1) as ent_id  " &
              " From " & tab_name & " " &
             " Where Substring(" & col_name & ", 1, 1) ='" & SqlStr(prefix) & "'"

        Dim tb As DataTable = oDb.selectdata(qry)
        Return prefix & tb(0)("ent_id").ToString
    End Function
    ''' <summary>
    ''' Lists members whose live share application still has approve_id 0, with shares, value and
    ''' fee renamed for the approval grid.
    ''' </summary>
    Public Function GetMemmbershipForApproval(Optional ByVal con As String = "") As DataTable
        Dim qry As String = "select s.t_id,ent_id,ent_name,mp.emp_code,mp.dm_id,shares as no_of_share,share_value as share_amnt,application_fee as appl_fee from memb_profile mp  " &
                  " inner join(select e.* from entities e inner join dm on dm.dm_id=e.dm_id " &
             " where dm_status=11)t1 on t1.ent_id =mp.memb_id " &
              " inner join dm on dm.dm_id=mp.dm_id inner join " &
              " (select s1.* from shares_applied s1 inner join t_master t on t.t_id =s1.t_id " &
              " where t_status=11) s on s.member_id =t1.ent_id " &
              " where dm_status=11 and s.approve_id=0 " & con
        Return oDb.selectdata(qry)

    End Function
    ''' <summary>
    ''' ent_type_ids is placed inside IN(...) as given, so it must be a comma-separated list such as
    ''' "1,3"; distinct then returns an entity that has both types once.
    ''' </summary>
    Public Function GetLiveEntities(ByVal ent_type_ids As String) As DataTable
        'SINCE MULTIPLE ENTITY TYPES STORED PER DM -ID ,ne need to s=retrieve live entities one at atime''''''unique is incharge of getting duplicate entitis of different types
        Dim qry As String = "select distinct e.ent_id,ent_name from entities e inner join entity_ent_type et on et.dm_id=e.dm_id inner join " &
            "dm on dm.dm_id=e.dm_id" & vbCrLf &
            "where et.ent_type in(" & ent_type_ids & ") and dm_status=11"
        Return oDb.selectdata(qry)
    End Function

    ''' <summary>
    ''' Unlike GetLiveEntities, also joins entity_types so a condition can filter on type columns;
    ''' condition must start with " and".
    ''' </summary>
    Public Function GetEntities(Optional ByVal condition As String = "") As DataTable
        Dim qry As String = " select distinct e.ent_id,ent_name,mob from entities e inner join entity_ent_type et on et.dm_id=e.dm_id inner join " &
            "dm on dm.dm_id=e.dm_id  inner join entity_types ett on ett.entity_types_id =et.ent_type " &
            " where dm_status=11 " & condition

        Dim tb As DataTable = oDb.selectdata(qry)
        Return tb


    End Function
    ''' <summary>
    ''' Entities are split by the first letter of ent_id: "M" ids are members and every other prefix
    ''' is a non-member.
    ''' </summary>
    Public Function GetEntities_Members(Optional ByVal con As String = "") As DataTable
        Dim qry As String = " select * from vw_entities  where SUBSTRING (ent_id,1,1)='M'" & con
        Dim tb As DataTable = oDb.selectdata(qry)

        Return tb


    End Function
    Public Function GetEntities_NON_Members(Optional ByVal con As String = "") As DataTable
        Dim qry As String = " select * from vw_entities  where SUBSTRING (ent_id,1,1)<>'M'" & con
        Dim tb As DataTable = oDb.selectdata(qry)

        Return tb


    End Function
    ''' <summary>
    ''' Returns an empty string both when no live entity has this id and when its name is null, so
    ''' callers cannot tell the two cases apart.
    ''' </summary>
    Public Function GetEntName(ByVal e_id As String) As String
        Dim qry As String = "select ent_name from entities e inner join  dm on dm.dm_id=e.dm_id where dm_status=11 and e.ent_id='" & SqlStr(e_id) & "'"
        Dim tbl As DataTable = oDb.selectdata(qry)
        If tbl.Rows.Count = 0 Then
            Return ""
        Else
            If IsDBNull(tbl(0)("ent_name")) Then
                Return ""
            End If

            Return tbl(0)("ent_name")
        End If

    End Function
    Public Function GetMemberForChit(Optional ByVal con As String = "") As DataTable
        Dim qry As String = "select memb_id ,memb_no ,emp_code,ent_name,mp.dm_id,mob " _
        & " from memb_profile mp inner join " & vbCrLf _
            & "          (select e.* from entities e inner join dm on dm.dm_id=e.dm_id where dm_status =11)t1 on" & vbCrLf &
               "          t1.ent_id =mp.memb_id inner join dm on dm.dm_id =mp.dm_id where dm_status=11" & con

        Return oDb.selectdata(qry)

    End Function
    Public Function GetState(Optional ByVal con As String = "") As DataTable
        Dim qry As String = "select distinct state_name from states " & con
        Return oDb.selectdata(qry)

    End Function
    ''' <summary>
    ''' Cancels the member in entid and records int_amt as interest accrued at cancellation. It
    ''' returns an empty string on success, or "Already Cancelled" / an error message.
    ''' </summary>
    Public Function SaveMembercancellation(ByVal int_amt As Double, ByVal pre_int As Double) As String
        'membcode and employee code are the same

        oDb.transbegin()
        Dim msg As String = ""  'blank if no errors


        Dim qry As String = " "
        ' This local emp_code shadows the field of the same name for the rest of the method.
        Dim emp_code As Int32 = Val(frm_memb_cancel.txt_emp_code.Text) 'form variable directly accessed
        'check whether the member is already in memb_cancell table with dm_status 11
        qry = "select * from memb_cancell mc inner join dm on dm.dm_id=mc.dm_id where dm_status=11" & vbCrLf &
                  "and memb_id='" & SqlStr(entid) & "' "
        Dim tb As DataTable = oDb.selectdata(qry)
        If tb.Rows.Count > 0 Then
            oDb.transrollback()
            msg = "Already Cancelled"
            Return msg
        End If

        If DmSave() = False Then

            oDb.transrollback()

            msg = "Error in DM save."
            Return msg
        End If


        Dim t As New class_trans
        ' The interest transaction is dated with dm_date and posted as a member-cancel type, with
        ' t_id set to -1 before it is saved.
        t.t_date = dm_date
        t.t_id = -1
        t.t_type = TRANSACTION_TYPE.MEMBER_CANCEL

        'interest accrued on cancelling  trans save
        t.arrayTrans.Rows.Add(80001004, entid, DEFAULT_ENTID, 1, int_amt, SIDE.DR)
        t.arrayTrans.Rows.Add(42001004, entid, DEFAULT_ENTID, DEFAULT_ENTID, int_amt, SIDE.CR)
        t.arrayTransDetails.Rows.Add(80001004, entid, 42001004, entid, DEFAULT_ENTID, int_amt, SIDE.DR)

        If t.TransSave() = False Then
            oDb.transrollback()
            msg = "Error"
            Return msg
        End If
        'approv is 0
        Dim qr3 As String = "insert into memb_cancell (dm_id,memb_id,rbs_int_tid ,approv_resl) " & vbCrLf &
        "        values(" & dm_id & ",'" & SqlStr(entid) & "'," & t.t_id & ", 0)"
        If oDb.execqry(qr3) < 0 Then
            oDb.transrollback()
            msg = "Error"
            Return msg
        End If


        ' cancel_id on the profile points at the cancellation's dm_id; DeleteMemberCanceling
        ' resets it to 0.
        Dim qr2 As String = "update memb_profile set cancel_id=" & dm_id & " where memb_id='" & SqlStr(entid) & "' "
        If oDb.execqry(qr2) < 0 Then
            oDb.transrollback()
            msg = "Error"
            Return msg
        End If
        ' The interest is also recorded in rbs_interest up to dm_date, with refund_approve_id
        ' starting at 0.
        Dim qr4 As String = "insert into rbs_interest(t_id,ent_id,interest_upto,interest_amt,refund_approve_id)" & vbCrLf &
        "values(" & t.t_id & ",'" & SqlStr(entid) & "','" & Format(dm_date, "yyyy-MM-dd") & "'," & int_amt & ",0)"
        If oDb.execqry(qr4) < 0 Then
            oDb.transrollback()
            msg = "Error"
            Return msg
        End If

        oDb.transcommit()
        Return msg
    End Function
    Public Function GetCancelledMember(Optional ByVal con As String = "") As DataTable
        Dim qry As String = "select * from memb_cancell mp inner join vw_entities vw on vw.ent_id=mp.memb_id inner join " & vbCrLf &
                 "dm on dm.dm_id=mp.dm_id inner join memb_profile m on m.memb_id=mp.memb_id where dm_status=11" & con
        Dim tb As DataTable = oDb.selectdata(qry)
        Return tb
    End Function
    ''' <summary>
    ''' Undoes SaveMembercancellation: sets the cancellation's dm record to status 91, sets its
    ''' interest transaction to status 91 when one is linked, and clears cancel_id. entid must
    ''' already hold the member's id, because the profile update uses it rather than dmid.
    ''' </summary>
    Public Function DeleteMemberCanceling(ByVal dmid As Int64) As Boolean
        oDb.transbegin()
        If UpdateDmStatus(dmid, 91) = False Then
            oDb.transrollback()
            Return False
        End If
        Dim qr1 As String = "select rbs_int_tid from memb_cancell where dm_id=" & dmid
        Dim tbl1 As DataTable = oDb.selectdata(qr1)

        ' A missing row or a null rbs_int_tid skips the transaction status change, and the profile
        ' is still reset.
        If tbl1.Rows.Count > 0 Then
            If IsDBNull(tbl1(0)("rbs_int_tid")) = False Then
                Dim t_id As Int64 = tbl1(0)("rbs_int_tid")
                'new inst class for update tmaster status
                Dim t As New class_trans
                If t.UpadateTmasterStatus(t_id, 91) = False Then
                    oDb.transrollback()
                    Return False
                End If
            End If
        End If
        'reset cancel_id of the member
        Dim qr2 As String = "update memb_profile set cancel_id= 0" & " where memb_id='" & SqlStr(entid) & "' "
        If oDb.execqry(qr2) < 0 Then
            oDb.transrollback()
            msg = "Error"
            Return False
        End If
        oDb.transcommit()
        Return True
    End Function
    ''' <summary>
    ''' Shares and their value are summed per cancelled member over memb_share rows whose
    ''' transaction has t_status 11; members without such share rows are left out by the inner
    ''' joins.
    ''' </summary>
    Public Function GetCancelledMembForApproval(Optional ByVal con As String = "") As DataTable
        Dim qry As String = "select t1.*,dm_date from (select  sum(ms.no_of_shares) as num_share,sum(share_value) as share_value,ent_id ,ent_name ,mp.dm_id ,emp_code" & vbCrLf &
                  " from memb_cancell  mp inner join vw_entities vw on vw.ent_id=mp.memb_id inner join " & vbCrLf &
                 "dm on dm.dm_id=mp.dm_id inner join memb_profile m on m.memb_id=mp.memb_id and m.dm_id in (select dm_id from vw_dm) " & vbCrLf &
                 " inner join memb_share  ms on ms.memb_id  =mp.memb_id inner join t_master t on t.t_id=ms.t_id " & vbCrLf &
                "where dm_status=11 and t_status=11 " & con & " group by ent_id," & vbCrLf &
                "ent_name,mp.dm_id,emp_code )t1 inner join dm on dm.dm_id=t1.dm_id"
        Return oDb.selectdata(qry)

    End Function
    ''' <summary>
    ''' The duplicate check runs before the transaction starts, so an already-mapped member returns
    ''' False without any rollback.
    ''' </summary>
    Public Function SaveMemberOffice(ByVal ent_id As String, ByVal office_id As Int32) As Boolean

        Dim qry As String = "select * from member_office m inner join dm on dm.dm_id=m.dm_id where ent_id='" & SqlStr(ent_id) & "' and dm_status=11"
        Dim tbl As DataTable = oDb.selectdata(qry)
        If tbl.Rows.Count > 0 Then
            MsgBox("Already mapped")
            Return False
        End If
        oDb.transbegin()
        If DmSave() = False Then
            oDb.transrollback()
            MsgBox("Error")
            Return False
        End If
        ' The mapping id is the highest existing id plus one, computed inside the insert; the
        ' first mapping gets 1.
        Dim qr As String = "insert into member_office(dm_id,id,office_id,ent_id) " &
            "values (" & dm_id & "," & vbCrLf &
            "(select coalesce(max(id)+1,1) from member_office)," & office_id & ",'" & SqlStr(ent_id) & "')"
        If oDb.execqry(qr) < 0 Then
            oDb.transrollback()
            MsgBox("Error")
            Return False
        End If
        oDb.transcommit()
        Return True
    End Function
    ''' <summary>The mapped office (t1) comes first, so office_name is that office, not the member's own text.</summary>
    Public Function GetMemberOffice() As DataTable
        Dim qr As String = "select t1.office_name, * from member_office m inner join dm on dm.dm_id =m.dm_id inner join vw_members vm on vm.memb_id =m.ent_id " & vbCrLf &
            "inner Join vw_entities ve on ve.ent_id =m.ent_id inner join (select office_name,office_id from offices o inner join" & vbCrLf &
            "dm on dm.dm_id=o.dm_id where dm_status=11) t1 on t1.office_id=m.office_id where dm_status=11 order by id desc"
        Return oDb.selectdata(qr)
    End Function
    'RBS

    Public Function GetActiveMembers(Optional ByVal condition As String = "") As DataTable
        Dim qry As String = "select vw_active_members.*,case when r.dm_id is null then -1 else r.dm_id end as rbs_dmid," & vbCrLf &
            "case when remove_id is null then 0 else remove_id end as remove_id from vw_active_members left join (select rs.dm_id, ent_id,remove_id from rbs_members rs" & vbCrLf &
            "inner join dm on dm.dm_id=rs.dm_id ) r on r.ent_id=memb_id " & condition
        Return oDb.selectdata(qry)

    End Function
    ''' <summary>
    ''' DmSave runs for every action. "Add" inserts the member with start date dm_date, "Remove"
    ''' retires the old entry, and any other action string commits only the new dm record.
    ''' </summary>
    Public Function UpdateRBSMembers(ByVal entid As String, ByVal action As String, ByVal memb_no As Int32) As Boolean
        oDb.transbegin()
        If DmSave() = False Then
            oDb.transrollback()
            Return False
        End If
        If action = "Add" Then
            Dim qr As String = "insert into rbs_members (dm_id,ent_id,memb_no,start_date) values(" & dm_id & ",'" & SqlStr(entid) & "'," _
                & memb_no & "," & vbCrLf & "'" & Ymd(dm_date) & "')"
            If oDb.execqry(qr) < 0 Then
                oDb.transrollback()
                Return False
            End If
        End If
        If action = "Remove" Then
            ' The entry in old_dm_id is set to dm status 81 before its remove_id is linked to the
            ' new dm_id; the link is written only when old_dm_id is positive.
            If UpdateDmStatus(old_dm_id, 81) = False Then
                oDb.transrollback()
                Return False
            End If
            If old_dm_id > 0 Then
                Dim qr As String = "update rbs_members set remove_id=" & dm_id & " where dm_id=" & old_dm_id
                If oDb.execqry(qr) < 0 Then
                    oDb.transrollback()
                    Return False
                End If
            End If
        End If


        oDb.transcommit()
        Return True


    End Function
    ''' <summary>
    ''' Updates the status on the profile row matching both dmid and ent_id, then logs the change in
    ''' member_activation under the new dm_id. An update that matches no row still commits.
    ''' </summary>
    Public Function UpdateMemberStatus(ByVal dmid As Int64, ByVal ent_id As String, ByVal status As Int32) As Boolean
        'a separate table member_activation is made to monitor status of members
        'also update in memb_profile table 
        oDb.transbegin()
        If DmSave() = False Then
            oDb.transrollback()
            Return False
        End If
        Dim qr As String = "update memb_profile set status=" & status & " where dm_id=" & dmid & " And memb_id='" & SqlStr(ent_id) & "'"
        If oDb.execqry(qr) < 0 Then
            oDb.transrollback()
            Return False
        End If
        Dim qr1 As String = "insert into member_activation (dm_id,ent_id,status) values(" & dm_id & ",'" & SqlStr(ent_id) & "'," & status &
            ")"
        If oDb.execqry(qr1) < 0 Then
            oDb.transrollback()
            Return False
        End If
        oDb.transcommit()
        Return True
    End Function
    Public Function GetStatutaryPayee() As DataTable
        Dim qry As String = "select * from vw_entities ve inner join statutary_payee sp on sp.ent_id=ve.ent_id"
        Return oDb.selectdata(qry)
    End Function
    ''' <summary>
    ''' Returns True as soon as one transaction row names the entity as debit or credit sub code;
    ''' "top 1" stops the query at the first match.
    ''' </summary>
    Public Function CheckEntityIsLive(ByVal ent_id) As Boolean
        Dim qry = "select top 1 * from vw_trans where (cr_sub_code='" & SqlStr(ent_id) & "' or dr_sub_code='" & SqlStr(ent_id) & "')"
        Dim tbl = oDb.selectdata(qry)
        If tbl.Rows.Count > 0 Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Doubles each single quote so the value can sit inside a quoted SQL literal, for example
    ''' O'Neil becomes O''Neil; Convert.ToString turns Nothing into an empty string, so a null value
    ''' is written as ''.
    ''' </summary>
    Private Function SqlStr(ByVal value As Object) As String
        Return Convert.ToString(value).Replace("'", "''")
    End Function
End Class
