<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_Op_stocks1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle15 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle16 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle17 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle18 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle19 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle20 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle21 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle22 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle23 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle24 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.txt_tid = New System.Windows.Forms.TextBox()
        Me.txt_item_id = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btn_close = New System.Windows.Forms.Button()
        Me.cmb_group = New System.Windows.Forms.ComboBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txt_amnt = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txt_mrp = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.txt_qty = New System.Windows.Forms.TextBox()
        Me.txt_rt = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txt_exp_dt = New System.Windows.Forms.DateTimePicker()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txt_batch = New System.Windows.Forms.TextBox()
        Me.txt_uni = New System.Windows.Forms.TextBox()
        Me.txt_item = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.grid_view = New System.Windows.Forms.DataGridView()
        Me.grid_item = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.tid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grid_itemid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grid_dmid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grid_batch = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grid_expdt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grid_rate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grid_qty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grid_mrp = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.grid_amnt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.btn_dlt = New System.Windows.Forms.DataGridViewButtonColumn()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.txt_dt_opening = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.grid_view, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel5.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label4)
        Me.Panel2.Controls.Add(Me.txt_dt_opening)
        Me.Panel2.Controls.Add(Me.txt_tid)
        Me.Panel2.Controls.Add(Me.txt_item_id)
        Me.Panel2.Controls.Add(Me.Label1)
        Me.Panel2.Controls.Add(Me.btn_close)
        Me.Panel2.Controls.Add(Me.cmb_group)
        Me.Panel2.Controls.Add(Me.Label12)
        Me.Panel2.Controls.Add(Me.txt_amnt)
        Me.Panel2.Controls.Add(Me.Label11)
        Me.Panel2.Controls.Add(Me.txt_mrp)
        Me.Panel2.Controls.Add(Me.Label10)
        Me.Panel2.Controls.Add(Me.btn_save)
        Me.Panel2.Controls.Add(Me.txt_qty)
        Me.Panel2.Controls.Add(Me.txt_rt)
        Me.Panel2.Controls.Add(Me.Label9)
        Me.Panel2.Controls.Add(Me.txt_exp_dt)
        Me.Panel2.Controls.Add(Me.Label8)
        Me.Panel2.Controls.Add(Me.Label7)
        Me.Panel2.Controls.Add(Me.txt_batch)
        Me.Panel2.Controls.Add(Me.txt_uni)
        Me.Panel2.Controls.Add(Me.txt_item)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Label3)
        Me.Panel2.Location = New System.Drawing.Point(13, 81)
        Me.Panel2.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1491, 105)
        Me.Panel2.TabIndex = 44
        '
        'txt_tid
        '
        Me.txt_tid.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txt_tid.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_tid.ForeColor = System.Drawing.Color.Black
        Me.txt_tid.Location = New System.Drawing.Point(267, 27)
        Me.txt_tid.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txt_tid.Name = "txt_tid"
        Me.txt_tid.ShortcutsEnabled = False
        Me.txt_tid.Size = New System.Drawing.Size(85, 24)
        Me.txt_tid.TabIndex = 227
        Me.txt_tid.Visible = False
        '
        'txt_item_id
        '
        Me.txt_item_id.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txt_item_id.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_item_id.ForeColor = System.Drawing.Color.Black
        Me.txt_item_id.Location = New System.Drawing.Point(91, 18)
        Me.txt_item_id.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txt_item_id.Name = "txt_item_id"
        Me.txt_item_id.ShortcutsEnabled = False
        Me.txt_item_id.Size = New System.Drawing.Size(85, 24)
        Me.txt_item_id.TabIndex = 224
        Me.txt_item_id.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 43)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(82, 22)
        Me.Label1.TabIndex = 223
        Me.Label1.Text = "Item group"
        Me.Label1.UseCompatibleTextRendering = True
        '
        'btn_close
        '
        Me.btn_close.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(104, Byte), Integer))
        Me.btn_close.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_close.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn_close.Location = New System.Drawing.Point(1379, 58)
        Me.btn_close.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btn_close.Name = "btn_close"
        Me.btn_close.Size = New System.Drawing.Size(92, 34)
        Me.btn_close.TabIndex = 144
        Me.btn_close.Text = "Close"
        Me.btn_close.UseVisualStyleBackColor = False
        '
        'cmb_group
        '
        Me.cmb_group.AllowDrop = True
        Me.cmb_group.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.cmb_group.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.cmb_group.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_group.FormattingEnabled = True
        Me.cmb_group.Location = New System.Drawing.Point(3, 68)
        Me.cmb_group.Name = "cmb_group"
        Me.cmb_group.Size = New System.Drawing.Size(168, 26)
        Me.cmb_group.TabIndex = 4
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(1126, 47)
        Me.Label12.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(65, 18)
        Me.Label12.TabIndex = 222
        Me.Label12.Text = "Amount"
        '
        'txt_amnt
        '
        Me.txt_amnt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txt_amnt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_amnt.ForeColor = System.Drawing.Color.Black
        Me.txt_amnt.Location = New System.Drawing.Point(1123, 68)
        Me.txt_amnt.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txt_amnt.Name = "txt_amnt"
        Me.txt_amnt.ReadOnly = True
        Me.txt_amnt.ShortcutsEnabled = False
        Me.txt_amnt.Size = New System.Drawing.Size(108, 24)
        Me.txt_amnt.TabIndex = 56
        Me.txt_amnt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(1011, 46)
        Me.Label11.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(45, 18)
        Me.Label11.TabIndex = 220
        Me.Label11.Text = "MRP"
        '
        'txt_mrp
        '
        Me.txt_mrp.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txt_mrp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_mrp.ForeColor = System.Drawing.Color.Black
        Me.txt_mrp.Location = New System.Drawing.Point(1007, 68)
        Me.txt_mrp.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txt_mrp.Name = "txt_mrp"
        Me.txt_mrp.ShortcutsEnabled = False
        Me.txt_mrp.Size = New System.Drawing.Size(108, 24)
        Me.txt_mrp.TabIndex = 11
        Me.txt_mrp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(888, 47)
        Me.Label10.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(34, 18)
        Me.Label10.TabIndex = 218
        Me.Label10.Text = "Qty"
        '
        'btn_save
        '
        Me.btn_save.BackColor = System.Drawing.Color.FromArgb(CType(CType(42, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(104, Byte), Integer))
        Me.btn_save.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_save.ForeColor = System.Drawing.SystemColors.ButtonHighlight
        Me.btn_save.Location = New System.Drawing.Point(1270, 58)
        Me.btn_save.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(92, 34)
        Me.btn_save.TabIndex = 143
        Me.btn_save.Text = "ADD"
        Me.btn_save.UseVisualStyleBackColor = False
        '
        'txt_qty
        '
        Me.txt_qty.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txt_qty.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_qty.ForeColor = System.Drawing.Color.Black
        Me.txt_qty.Location = New System.Drawing.Point(884, 68)
        Me.txt_qty.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txt_qty.Name = "txt_qty"
        Me.txt_qty.ShortcutsEnabled = False
        Me.txt_qty.Size = New System.Drawing.Size(108, 24)
        Me.txt_qty.TabIndex = 10
        '
        'txt_rt
        '
        Me.txt_rt.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txt_rt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_rt.ForeColor = System.Drawing.Color.Black
        Me.txt_rt.Location = New System.Drawing.Point(768, 68)
        Me.txt_rt.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txt_rt.Name = "txt_rt"
        Me.txt_rt.ShortcutsEnabled = False
        Me.txt_rt.Size = New System.Drawing.Size(108, 24)
        Me.txt_rt.TabIndex = 9
        Me.txt_rt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(771, 47)
        Me.Label9.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(48, 18)
        Me.Label9.TabIndex = 216
        Me.Label9.Text = " Rate"
        '
        'txt_exp_dt
        '
        Me.txt_exp_dt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_exp_dt.Location = New System.Drawing.Point(614, 69)
        Me.txt_exp_dt.Name = "txt_exp_dt"
        Me.txt_exp_dt.Size = New System.Drawing.Size(147, 24)
        Me.txt_exp_dt.TabIndex = 8
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(617, 48)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(94, 18)
        Me.Label8.TabIndex = 214
        Me.Label8.Text = "Expiry Date"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(500, 48)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(83, 18)
        Me.Label7.TabIndex = 212
        Me.Label7.Text = "Batch No."
        '
        'txt_batch
        '
        Me.txt_batch.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txt_batch.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_batch.ForeColor = System.Drawing.Color.Black
        Me.txt_batch.Location = New System.Drawing.Point(501, 69)
        Me.txt_batch.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txt_batch.Name = "txt_batch"
        Me.txt_batch.ShortcutsEnabled = False
        Me.txt_batch.Size = New System.Drawing.Size(108, 24)
        Me.txt_batch.TabIndex = 7
        '
        'txt_uni
        '
        Me.txt_uni.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txt_uni.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_uni.ForeColor = System.Drawing.Color.Black
        Me.txt_uni.Location = New System.Drawing.Point(385, 70)
        Me.txt_uni.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txt_uni.Name = "txt_uni"
        Me.txt_uni.ShortcutsEnabled = False
        Me.txt_uni.Size = New System.Drawing.Size(108, 24)
        Me.txt_uni.TabIndex = 6
        '
        'txt_item
        '
        Me.txt_item.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txt_item.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_item.ForeColor = System.Drawing.Color.Black
        Me.txt_item.Location = New System.Drawing.Point(179, 70)
        Me.txt_item.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txt_item.Name = "txt_item"
        Me.txt_item.ShortcutsEnabled = False
        Me.txt_item.Size = New System.Drawing.Size(201, 24)
        Me.txt_item.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(388, 49)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 18)
        Me.Label2.TabIndex = 206
        Me.Label2.Text = "Unit"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(182, 46)
        Me.Label3.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 22)
        Me.Label3.TabIndex = 208
        Me.Label3.Text = "Item"
        Me.Label3.UseCompatibleTextRendering = True
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.grid_view)
        Me.Panel1.Location = New System.Drawing.Point(13, 196)
        Me.Panel1.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1491, 540)
        Me.Panel1.TabIndex = 43
        '
        'grid_view
        '
        Me.grid_view.AllowUserToAddRows = False
        Me.grid_view.AllowUserToResizeColumns = False
        Me.grid_view.AllowUserToResizeRows = False
        DataGridViewCellStyle15.BackColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(233, Byte), Integer))
        DataGridViewCellStyle15.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_view.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle15
        Me.grid_view.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(206, Byte), Integer), CType(CType(238, Byte), Integer), CType(CType(233, Byte), Integer))
        Me.grid_view.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Raised
        DataGridViewCellStyle16.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle16.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle16.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle16.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle16.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle16.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle16.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_view.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle16
        Me.grid_view.ColumnHeadersHeight = 37
        Me.grid_view.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.grid_item, Me.tid, Me.grid_itemid, Me.grid_dmid, Me.grid_batch, Me.grid_expdt, Me.grid_rate, Me.grid_qty, Me.grid_mrp, Me.grid_amnt, Me.btn_dlt})
        DataGridViewCellStyle17.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle17.BackColor = System.Drawing.Color.White
        DataGridViewCellStyle17.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle17.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        DataGridViewCellStyle17.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle17.SelectionForeColor = System.Drawing.SystemColors.ActiveCaptionText
        DataGridViewCellStyle17.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.grid_view.DefaultCellStyle = DataGridViewCellStyle17
        Me.grid_view.EnableHeadersVisualStyles = False
        Me.grid_view.Location = New System.Drawing.Point(65, 23)
        Me.grid_view.Name = "grid_view"
        Me.grid_view.ReadOnly = True
        Me.grid_view.RowHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle18.Alignment = System.Windows.Forms.DataGridViewContentAlignment.TopCenter
        DataGridViewCellStyle18.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle18.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle18.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle18.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle18.SelectionForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle18.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.grid_view.RowHeadersDefaultCellStyle = DataGridViewCellStyle18
        Me.grid_view.RowHeadersWidth = 51
        DataGridViewCellStyle19.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle19.SelectionBackColor = System.Drawing.Color.White
        DataGridViewCellStyle19.SelectionForeColor = System.Drawing.Color.Black
        Me.grid_view.RowsDefaultCellStyle = DataGridViewCellStyle19
        Me.grid_view.Size = New System.Drawing.Size(1307, 493)
        Me.grid_view.TabIndex = 3
        '
        'grid_item
        '
        DataGridViewCellStyle20.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        Me.grid_item.DefaultCellStyle = DataGridViewCellStyle20
        Me.grid_item.HeaderText = "Stock Item"
        Me.grid_item.MinimumWidth = 6
        Me.grid_item.Name = "grid_item"
        Me.grid_item.ReadOnly = True
        Me.grid_item.Width = 250
        '
        'tid
        '
        Me.tid.HeaderText = "tid"
        Me.tid.MinimumWidth = 6
        Me.tid.Name = "tid"
        Me.tid.ReadOnly = True
        Me.tid.Visible = False
        Me.tid.Width = 125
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
        'grid_batch
        '
        Me.grid_batch.HeaderText = "Batch No."
        Me.grid_batch.MinimumWidth = 6
        Me.grid_batch.Name = "grid_batch"
        Me.grid_batch.ReadOnly = True
        Me.grid_batch.Width = 125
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
        DataGridViewCellStyle21.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.grid_rate.DefaultCellStyle = DataGridViewCellStyle21
        Me.grid_rate.HeaderText = "Rate"
        Me.grid_rate.MinimumWidth = 6
        Me.grid_rate.Name = "grid_rate"
        Me.grid_rate.ReadOnly = True
        Me.grid_rate.Width = 80
        '
        'grid_qty
        '
        DataGridViewCellStyle22.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.grid_qty.DefaultCellStyle = DataGridViewCellStyle22
        Me.grid_qty.HeaderText = "Qty"
        Me.grid_qty.MinimumWidth = 12
        Me.grid_qty.Name = "grid_qty"
        Me.grid_qty.ReadOnly = True
        Me.grid_qty.Width = 80
        '
        'grid_mrp
        '
        DataGridViewCellStyle23.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.grid_mrp.DefaultCellStyle = DataGridViewCellStyle23
        Me.grid_mrp.HeaderText = "MRP"
        Me.grid_mrp.MinimumWidth = 6
        Me.grid_mrp.Name = "grid_mrp"
        Me.grid_mrp.ReadOnly = True
        Me.grid_mrp.Width = 80
        '
        'grid_amnt
        '
        DataGridViewCellStyle24.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleRight
        Me.grid_amnt.DefaultCellStyle = DataGridViewCellStyle24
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
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.GhostWhite
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.Label40)
        Me.Panel5.Location = New System.Drawing.Point(13, 12)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1491, 57)
        Me.Panel5.TabIndex = 42
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label40.ForeColor = System.Drawing.Color.FromArgb(CType(CType(43, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(104, Byte), Integer))
        Me.Label40.Location = New System.Drawing.Point(634, 11)
        Me.Label40.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(220, 31)
        Me.Label40.TabIndex = 0
        Me.Label40.Text = "Opening Stocks"
        '
        'txt_dt_opening
        '
        Me.txt_dt_opening.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.txt_dt_opening.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_dt_opening.ForeColor = System.Drawing.Color.Black
        Me.txt_dt_opening.Location = New System.Drawing.Point(1310, 5)
        Me.txt_dt_opening.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.txt_dt_opening.Name = "txt_dt_opening"
        Me.txt_dt_opening.ReadOnly = True
        Me.txt_dt_opening.ShortcutsEnabled = False
        Me.txt_dt_opening.Size = New System.Drawing.Size(161, 28)
        Me.txt_dt_opening.TabIndex = 228
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.8!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(1235, 8)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(67, 22)
        Me.Label4.TabIndex = 229
        Me.Label4.Text = "As on:"
        '
        'frm_Op_stocks1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1590, 780)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.Panel5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_Op_stocks1"
        Me.Text = "frm_Op_stocks1"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        CType(Me.grid_view, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents txt_tid As System.Windows.Forms.TextBox
    Friend WithEvents txt_item_id As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cmb_group As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txt_amnt As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents txt_mrp As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txt_qty As System.Windows.Forms.TextBox
    Friend WithEvents txt_rt As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txt_exp_dt As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txt_batch As System.Windows.Forms.TextBox
    Friend WithEvents txt_uni As System.Windows.Forms.TextBox
    Friend WithEvents txt_item As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btn_close As System.Windows.Forms.Button
    Friend WithEvents btn_save As System.Windows.Forms.Button
    Friend WithEvents grid_view As System.Windows.Forms.DataGridView
    Friend WithEvents Panel5 As System.Windows.Forms.Panel
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents grid_item As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents grid_itemid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents grid_dmid As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents grid_batch As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents grid_expdt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents grid_rate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents grid_qty As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents grid_mrp As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents grid_amnt As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btn_dlt As System.Windows.Forms.DataGridViewButtonColumn
    Friend WithEvents txt_dt_opening As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
