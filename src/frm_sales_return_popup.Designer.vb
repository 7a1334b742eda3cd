<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_sales_return_popup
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
        Me.lbl_memb = New System.Windows.Forms.Label()
        Me.lbl_memb_name = New System.Windows.Forms.Label()
        Me.lbl_rpt = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.grid_sold_items = New System.Windows.Forms.DataGridView()
        Me.tid = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.stock_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.item_id = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.item_name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.qty = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.rate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.amt = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.sel = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.txt_tid = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.txt_tot = New System.Windows.Forms.TextBox()
        CType(Me.grid_sold_items, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lbl_memb
        '
        Me.lbl_memb.AutoSize = True
        Me.lbl_memb.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_memb.Location = New System.Drawing.Point(66, 80)
        Me.lbl_memb.Name = "lbl_memb"
        Me.lbl_memb.Size = New System.Drawing.Size(174, 29)
        Me.lbl_memb.TabIndex = 0
        Me.lbl_memb.Text = "Member Name"
        '
        'lbl_memb_name
        '
        Me.lbl_memb_name.AutoSize = True
        Me.lbl_memb_name.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_memb_name.Location = New System.Drawing.Point(310, 80)
        Me.lbl_memb_name.Name = "lbl_memb_name"
        Me.lbl_memb_name.Size = New System.Drawing.Size(19, 29)
        Me.lbl_memb_name.TabIndex = 1
        Me.lbl_memb_name.Text = ":"
        '
        'lbl_rpt
        '
        Me.lbl_rpt.AutoSize = True
        Me.lbl_rpt.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl_rpt.Location = New System.Drawing.Point(877, 80)
        Me.lbl_rpt.Name = "lbl_rpt"
        Me.lbl_rpt.Size = New System.Drawing.Size(19, 29)
        Me.lbl_rpt.TabIndex = 2
        Me.lbl_rpt.Text = ":"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(713, 80)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(140, 29)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Receipt No."
        '
        'grid_sold_items
        '
        Me.grid_sold_items.AllowUserToAddRows = False
        Me.grid_sold_items.BackgroundColor = System.Drawing.Color.White
        Me.grid_sold_items.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_sold_items.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.tid, Me.stock_id, Me.item_id, Me.item_name, Me.qty, Me.rate, Me.amt, Me.sel})
        Me.grid_sold_items.Location = New System.Drawing.Point(71, 129)
        Me.grid_sold_items.Name = "grid_sold_items"
        Me.grid_sold_items.RowHeadersWidth = 62
        Me.grid_sold_items.RowTemplate.Height = 28
        Me.grid_sold_items.Size = New System.Drawing.Size(1033, 411)
        Me.grid_sold_items.TabIndex = 4
        '
        'tid
        '
        Me.tid.HeaderText = "tid"
        Me.tid.MinimumWidth = 8
        Me.tid.Name = "tid"
        Me.tid.ReadOnly = True
        Me.tid.Visible = False
        Me.tid.Width = 150
        '
        'stock_id
        '
        Me.stock_id.HeaderText = "Stock Id"
        Me.stock_id.MinimumWidth = 8
        Me.stock_id.Name = "stock_id"
        Me.stock_id.ReadOnly = True
        Me.stock_id.Visible = False
        Me.stock_id.Width = 150
        '
        'item_id
        '
        Me.item_id.HeaderText = "Item Id"
        Me.item_id.MinimumWidth = 8
        Me.item_id.Name = "item_id"
        Me.item_id.ReadOnly = True
        Me.item_id.Visible = False
        Me.item_id.Width = 150
        '
        'item_name
        '
        Me.item_name.HeaderText = "Item Name"
        Me.item_name.MinimumWidth = 8
        Me.item_name.Name = "item_name"
        Me.item_name.ReadOnly = True
        Me.item_name.Width = 150
        '
        'qty
        '
        Me.qty.HeaderText = "Qty"
        Me.qty.MinimumWidth = 8
        Me.qty.Name = "qty"
        Me.qty.ReadOnly = True
        Me.qty.Width = 50
        '
        'rate
        '
        Me.rate.HeaderText = "Rate"
        Me.rate.MinimumWidth = 8
        Me.rate.Name = "rate"
        Me.rate.ReadOnly = True
        Me.rate.Width = 80
        '
        'amt
        '
        Me.amt.HeaderText = "Amount"
        Me.amt.MinimumWidth = 8
        Me.amt.Name = "amt"
        Me.amt.ReadOnly = True
        Me.amt.Width = 80
        '
        'sel
        '
        Me.sel.HeaderText = ""
        Me.sel.MinimumWidth = 8
        Me.sel.Name = "sel"
        Me.sel.Width = 30
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Location = New System.Drawing.Point(71, 570)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(200, 26)
        Me.DateTimePicker1.TabIndex = 5
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(350, 570)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(143, 50)
        Me.Button1.TabIndex = 6
        Me.Button1.Text = "Button1"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'txt_tid
        '
        Me.txt_tid.Location = New System.Drawing.Point(71, 29)
        Me.txt_tid.Name = "txt_tid"
        Me.txt_tid.ReadOnly = True
        Me.txt_tid.Size = New System.Drawing.Size(100, 26)
        Me.txt_tid.TabIndex = 7
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(813, 550)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(143, 50)
        Me.Button2.TabIndex = 8
        Me.Button2.Text = "Close"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Button2)
        Me.Panel1.Controls.Add(Me.txt_tot)
        Me.Panel1.Location = New System.Drawing.Point(58, 61)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1060, 643)
        Me.Panel1.TabIndex = 9
        '
        'txt_tot
        '
        Me.txt_tot.Location = New System.Drawing.Point(935, 495)
        Me.txt_tot.Name = "txt_tot"
        Me.txt_tot.Size = New System.Drawing.Size(110, 26)
        Me.txt_tot.TabIndex = 0
        '
        'frm_sales_return_popup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.GhostWhite
        Me.ClientSize = New System.Drawing.Size(1344, 741)
        Me.Controls.Add(Me.txt_tid)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.DateTimePicker1)
        Me.Controls.Add(Me.grid_sold_items)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lbl_rpt)
        Me.Controls.Add(Me.lbl_memb_name)
        Me.Controls.Add(Me.lbl_memb)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_sales_return_popup"
        Me.Text = "frm_sales_return_popup"
        CType(Me.grid_sold_items, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lbl_memb As Label
    Friend WithEvents lbl_memb_name As Label
    Friend WithEvents lbl_rpt As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents grid_sold_items As DataGridView
    Friend WithEvents tid As DataGridViewTextBoxColumn
    Friend WithEvents stock_id As DataGridViewTextBoxColumn
    Friend WithEvents item_id As DataGridViewTextBoxColumn
    Friend WithEvents item_name As DataGridViewTextBoxColumn
    Friend WithEvents qty As DataGridViewTextBoxColumn
    Friend WithEvents rate As DataGridViewTextBoxColumn
    Friend WithEvents amt As DataGridViewTextBoxColumn
    Friend WithEvents sel As DataGridViewCheckBoxColumn
    Friend WithEvents DateTimePicker1 As DateTimePicker
    Friend WithEvents Button1 As Button
    Friend WithEvents txt_tid As TextBox
    Friend WithEvents Button2 As Button
    Friend WithEvents Panel1 As Panel
    Friend WithEvents txt_tot As TextBox
End Class
