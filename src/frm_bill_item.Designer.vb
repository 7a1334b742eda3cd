<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frm_bill_item
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle7 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.btn_close = New System.Windows.Forms.Button()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.grid_view = New System.Windows.Forms.DataGridView()
        Me.sl_no = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grid_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grid_itemid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grid_dmid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grid_unit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grid_batch = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grid_expdt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grid_rate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grid_qty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grid_discount = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grid_amnt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btn_dlt = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.dt = New System.Windows.Forms.Label()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txt_itm_name = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txt_amnt = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txt_discount = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txt_qty = New System.Windows.Forms.TextBox()
        Me.txt_rt = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txt_exp_dt = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txt_batch = New System.Windows.Forms.TextBox()
        Me.txt_uni = New System.Windows.Forms.TextBox()
        Me.txt_item_code = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        CType(Me.grid_view, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.btn_close)
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.dt)
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.ForeColor = System.Drawing.Color.SteelBlue
        Me.Panel1.Location = New System.Drawing.Point(16, 15)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1331, 610)
        Me.Panel1.TabIndex = 0
        '
        'btn_close
        '
        Me.btn_close.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.btn_close.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_close.ForeColor = System.Drawing.Color.Azure
        Me.btn_close.Location = New System.Drawing.Point(592, 533)
        Me.btn_close.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.btn_close.Name = "btn_close"
        Me.btn_close.Size = New System.Drawing.Size(137, 57)
        Me.btn_close.TabIndex = 233
        Me.btn_close.Text = "Cl&ose"
        Me.btn_close.UseVisualStyleBackColor = False
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.grid_view)
        Me.Panel3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel3.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Panel3.Location = New System.Drawing.Point(20, 198)
        Me.Panel3.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1303, 327)
        Me.Panel3.TabIndex = 232
        '
        'grid_view
        '
        Me.grid_view.AllowUserToAddRows = False
        Me.grid_view.AllowUserToResizeColumns = False
        Me.grid_view.AllowUserToResizeRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.Silver
        DataGridViewCellStyle4.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_view.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.grid_view.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.grid_view.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        DataGridViewCellStyle8.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle8.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle8.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle8.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle8.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_view.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle8
        Me.grid_view.ColumnHeadersHeight = 37
        Me.grid_view.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.sl_no, Me.grid_item, Me.grid_itemid, Me.grid_dmid, Me.grid_unit, Me.grid_batch, Me.grid_expdt, Me.grid_rate, Me.grid_qty, Me.grid_discount, Me.grid_amnt, Me.btn_dlt})
        DataGridViewCellStyle5.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle5.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        DataGridViewCellStyle5.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle5.SelectionForeColor = System.Drawing.SystemColors.ActiveCaptionText
        DataGridViewCellStyle5.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_view.DefaultCellStyle = DataGridViewCellStyle5
        Me.grid_view.EnableHeadersVisualStyles = False
        Me.grid_view.GridColor = System.Drawing.SystemColors.ActiveCaption
        Me.grid_view.Location = New System.Drawing.Point(12, 26)
        Me.grid_view.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.grid_view.Name = "grid_view"
        Me.grid_view.ReadOnly = True
        Me.grid_view.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle6.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle6.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle6.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle6.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle6.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle6.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_view.RowHeadersDefaultCellStyle = DataGridViewCellStyle6
        Me.grid_view.RowHeadersWidth = 51
        DataGridViewCellStyle7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle7.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle7.SelectionForeColor = System.Drawing.Color.Black
        Me.grid_view.RowsDefaultCellStyle = DataGridViewCellStyle7
        Me.grid_view.Size = New System.Drawing.Size(1275, 273)
        Me.grid_view.TabIndex = 4
        '
        'sl_no
        '
        Me.sl_no.HeaderText = "Sl_no"
        Me.sl_no.MinimumWidth = 6
        Me.sl_no.Name = "sl_no"
        Me.sl_no.ReadOnly = True
        Me.sl_no.Width = 50
        '
        'grid_item
        '
        Me.grid_item.HeaderText = "Item"
        Me.grid_item.MinimumWidth = 6
        Me.grid_item.Name = "grid_item"
        Me.grid_item.ReadOnly = True
        Me.grid_item.Width = 200
        '
        'grid_itemid
        '
        Me.grid_itemid.HeaderText = "Column1"
        Me.grid_itemid.MinimumWidth = 6
        Me.grid_itemid.Name = "grid_itemid"
        Me.grid_itemid.ReadOnly = True
        Me.grid_itemid.Visible = False
        Me.grid_itemid.Width = 125
        '
        'grid_dmid
        '
        Me.grid_dmid.HeaderText = ""
        Me.grid_dmid.MinimumWidth = 6
        Me.grid_dmid.Name = "grid_dmid"
        Me.grid_dmid.ReadOnly = True
        Me.grid_dmid.Visible = False
        Me.grid_dmid.Width = 125
        '
        'grid_unit
        '
        Me.grid_unit.HeaderText = "Unit"
        Me.grid_unit.MinimumWidth = 6
        Me.grid_unit.Name = "grid_unit"
        Me.grid_unit.ReadOnly = True
        Me.grid_unit.Width = 80
        '
        'grid_batch
        '
        Me.grid_batch.HeaderText = "Batch No."
        Me.grid_batch.MinimumWidth = 6
        Me.grid_batch.Name = "grid_batch"
        Me.grid_batch.ReadOnly = True
        Me.grid_batch.Width = 80
        '
        'grid_expdt
        '
        Me.grid_expdt.HeaderText = "Exp. Date"
        Me.grid_expdt.MinimumWidth = 6
        Me.grid_expdt.Name = "grid_expdt"
        Me.grid_expdt.ReadOnly = True
        Me.grid_expdt.Width = 125
        '
        'grid_rate
        '
        Me.grid_rate.HeaderText = "Rate"
        Me.grid_rate.MinimumWidth = 6
        Me.grid_rate.Name = "grid_rate"
        Me.grid_rate.ReadOnly = True
        Me.grid_rate.Width = 125
        '
        'grid_qty
        '
        Me.grid_qty.HeaderText = "Qty"
        Me.grid_qty.MinimumWidth = 12
        Me.grid_qty.Name = "grid_qty"
        Me.grid_qty.ReadOnly = True
        Me.grid_qty.Width = 80
        '
        'grid_discount
        '
        Me.grid_discount.HeaderText = "Discount"
        Me.grid_discount.MinimumWidth = 6
        Me.grid_discount.Name = "grid_discount"
        Me.grid_discount.ReadOnly = True
        Me.grid_discount.Width = 80
        '
        'grid_amnt
        '
        Me.grid_amnt.HeaderText = "Amount"
        Me.grid_amnt.MinimumWidth = 6
        Me.grid_amnt.Name = "grid_amnt"
        Me.grid_amnt.ReadOnly = True
        Me.grid_amnt.Width = 125
        '
        'btn_dlt
        '
        Me.btn_dlt.HeaderText = ""
        Me.btn_dlt.MinimumWidth = 6
        Me.btn_dlt.Name = "btn_dlt"
        Me.btn_dlt.ReadOnly = True
        Me.btn_dlt.Width = 40
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.SteelBlue
        Me.Label1.Location = New System.Drawing.Point(28, 15)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(174, 27)
        Me.Label1.TabIndex = 205
        Me.Label1.Text = "Purchasing Items"
        '
        'dt
        '
        Me.dt.AutoSize = True
        Me.dt.Font = New System.Drawing.Font("Microsoft YaHei", 12.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(14, Byte), Integer), CType(CType(83, Byte), Integer), CType(CType(120, Byte), Integer))
        Me.dt.Location = New System.Drawing.Point(28, 169)
        Me.dt.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.dt.Name = "dt"
        Me.dt.Size = New System.Drawing.Size(174, 27)
        Me.dt.TabIndex = 204
        Me.dt.Text = "Billing Item/s List"
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.White
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.txt_itm_name)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.txt_amnt)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.txt_discount)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.txt_qty)
        Me.Panel2.Controls.Add(Me.txt_rt)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.txt_exp_dt)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.txt_batch)
        Me.Panel2.Controls.Add(Me.txt_uni)
        Me.Panel2.Controls.Add(Me.txt_item_code)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Panel2.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.Panel2.Location = New System.Drawing.Point(20, 44)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1303, 114)
        Me.Panel2.TabIndex = 231
        '
        'txt_itm_name
        '
        Me.txt_itm_name.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txt_itm_name.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_itm_name.ForeColor = System.Drawing.Color.Black
        Me.txt_itm_name.Location = New System.Drawing.Point(151, 44)
        Me.txt_itm_name.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.txt_itm_name.Name = "txt_itm_name"
        Me.txt_itm_name.ShortcutsEnabled = False
        Me.txt_itm_name.Size = New System.Drawing.Size(213, 26)
        Me.txt_itm_name.TabIndex = 229
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 18)
        Me.Label2.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 24)
        Me.Label2.TabIndex = 223
        Me.Label2.Text = "Item Code"
        Me.Label2.UseCompatibleTextRendering = True
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(1133, 18)
        Me.Label12.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(66, 20)
        Me.Label12.TabIndex = 222
        Me.Label12.Text = "Amount"
        '
        'txt_amnt
        '
        Me.txt_amnt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txt_amnt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_amnt.ForeColor = System.Drawing.Color.Black
        Me.txt_amnt.Location = New System.Drawing.Point(1132, 44)
        Me.txt_amnt.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.txt_amnt.Name = "txt_amnt"
        Me.txt_amnt.ShortcutsEnabled = False
        Me.txt_amnt.Size = New System.Drawing.Size(124, 26)
        Me.txt_amnt.TabIndex = 12
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(1011, 18)
        Me.Label11.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(76, 20)
        Me.Label11.TabIndex = 220
        Me.Label11.Text = "Discount"
        '
        'txt_discount
        '
        Me.txt_discount.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txt_discount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_discount.ForeColor = System.Drawing.Color.Black
        Me.txt_discount.Location = New System.Drawing.Point(1009, 44)
        Me.txt_discount.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.txt_discount.Name = "txt_discount"
        Me.txt_discount.ShortcutsEnabled = False
        Me.txt_discount.Size = New System.Drawing.Size(111, 26)
        Me.txt_discount.TabIndex = 219
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(911, 18)
        Me.Label10.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(35, 20)
        Me.Label10.TabIndex = 218
        Me.Label10.Text = "Qty"
        '
        'txt_qty
        '
        Me.txt_qty.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txt_qty.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_qty.ForeColor = System.Drawing.Color.Black
        Me.txt_qty.Location = New System.Drawing.Point(905, 44)
        Me.txt_qty.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.txt_qty.Name = "txt_qty"
        Me.txt_qty.ShortcutsEnabled = False
        Me.txt_qty.Size = New System.Drawing.Size(92, 26)
        Me.txt_qty.TabIndex = 10
        '
        'txt_rt
        '
        Me.txt_rt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txt_rt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_rt.ForeColor = System.Drawing.Color.Black
        Me.txt_rt.Location = New System.Drawing.Point(796, 44)
        Me.txt_rt.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.txt_rt.Name = "txt_rt"
        Me.txt_rt.ShortcutsEnabled = False
        Me.txt_rt.Size = New System.Drawing.Size(97, 26)
        Me.txt_rt.TabIndex = 9
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(800, 18)
        Me.Label9.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(49, 20)
        Me.Label9.TabIndex = 216
        Me.Label9.Text = " Rate"
        '
        'txt_exp_dt
        '
        Me.txt_exp_dt.CalendarForeColor = System.Drawing.SystemColors.ControlDark
        Me.txt_exp_dt.CalendarTitleForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.txt_exp_dt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_exp_dt.Location = New System.Drawing.Point(621, 44)
        Me.txt_exp_dt.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.txt_exp_dt.Name = "txt_exp_dt"
        Me.txt_exp_dt.Size = New System.Drawing.Size(164, 26)
        Me.txt_exp_dt.TabIndex = 8
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(621, 18)
        Me.Label8.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(96, 20)
        Me.Label8.TabIndex = 214
        Me.Label8.Text = "Expiry Date"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(499, 18)
        Me.Label7.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(83, 20)
        Me.Label7.TabIndex = 212
        Me.Label7.Text = "Batch No."
        '
        'txt_batch
        '
        Me.txt_batch.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txt_batch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_batch.ForeColor = System.Drawing.Color.Black
        Me.txt_batch.Location = New System.Drawing.Point(503, 44)
        Me.txt_batch.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.txt_batch.Name = "txt_batch"
        Me.txt_batch.ShortcutsEnabled = False
        Me.txt_batch.Size = New System.Drawing.Size(108, 26)
        Me.txt_batch.TabIndex = 7
        '
        'txt_uni
        '
        Me.txt_uni.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txt_uni.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_uni.ForeColor = System.Drawing.Color.Black
        Me.txt_uni.Location = New System.Drawing.Point(376, 44)
        Me.txt_uni.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.txt_uni.Name = "txt_uni"
        Me.txt_uni.ShortcutsEnabled = False
        Me.txt_uni.Size = New System.Drawing.Size(115, 26)
        Me.txt_uni.TabIndex = 6
        '
        'txt_item_code
        '
        Me.txt_item_code.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txt_item_code.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_item_code.ForeColor = System.Drawing.Color.Black
        Me.txt_item_code.Location = New System.Drawing.Point(12, 44)
        Me.txt_item_code.Margin = New System.Windows.Forms.Padding(5, 4, 5, 4)
        Me.txt_item_code.Name = "txt_item_code"
        Me.txt_item_code.ShortcutsEnabled = False
        Me.txt_item_code.Size = New System.Drawing.Size(127, 26)
        Me.txt_item_code.TabIndex = 5
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(372, 18)
        Me.Label3.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(39, 20)
        Me.Label3.TabIndex = 206
        Me.Label3.Text = "Unit"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(156, 18)
        Me.Label4.Margin = New System.Windows.Forms.Padding(5, 0, 5, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(127, 24)
        Me.Label4.TabIndex = 208
        Me.Label4.Text = "Purchasing Item"
        Me.Label4.UseCompatibleTextRendering = True
        '
        'frm_bill_item
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(103, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1364, 649)
        Me.Controls.Add(Me.Panel1)
        Me.ForeColor = System.Drawing.Color.SteelBlue
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(4, 4, 4, 4)
        Me.Name = "frm_bill_item"
        Me.Text = "frm_bill_item"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        CType(Me.grid_view, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents dt As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Panel3 As Panel
    Friend WithEvents grid_view As DataGridView
    Friend WithEvents btn_close As Button
    Friend WithEvents sl_no As DataGridViewTextBoxColumn
    Friend WithEvents grid_item As DataGridViewTextBoxColumn
    Friend WithEvents grid_itemid As DataGridViewTextBoxColumn
    Friend WithEvents grid_dmid As DataGridViewTextBoxColumn
    Friend WithEvents grid_unit As DataGridViewTextBoxColumn
    Friend WithEvents grid_batch As DataGridViewTextBoxColumn
    Friend WithEvents grid_expdt As DataGridViewTextBoxColumn
    Friend WithEvents grid_rate As DataGridViewTextBoxColumn
    Friend WithEvents grid_qty As DataGridViewTextBoxColumn
    Friend WithEvents grid_discount As DataGridViewTextBoxColumn
    Friend WithEvents grid_amnt As DataGridViewTextBoxColumn
    Friend WithEvents btn_dlt As DataGridViewButtonColumn
    Friend WithEvents Panel2 As Panel
    Friend WithEvents txt_itm_name As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents txt_amnt As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents txt_discount As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents txt_qty As TextBox
    Friend WithEvents txt_rt As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents txt_exp_dt As DateTimePicker
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents txt_batch As TextBox
    Friend WithEvents txt_uni As TextBox
    Friend WithEvents txt_item_code As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
End Class
