''' <summary>
''' The screen for the stock item master that class_dm.SaveStockItem reads.
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_stock_item
    Inherits System.Windows.Forms.Form
    ''' <summary>1 when the purchase screen opened it.</summary>
    Public z As Integer

    Private Sub InitializeComponent()
        Me.lbl_1 = New System.Windows.Forms.Label()
        Me.cmb_grp = New System.Windows.Forms.ComboBox()
        Me.lbl_2 = New System.Windows.Forms.Label()
        Me.txt_item = New System.Windows.Forms.TextBox()
        Me.lbl_3 = New System.Windows.Forms.Label()
        Me.txt_unit = New System.Windows.Forms.TextBox()
        Me.lbl_4 = New System.Windows.Forms.Label()
        Me.txt_max = New System.Windows.Forms.TextBox()
        Me.lbl_5 = New System.Windows.Forms.Label()
        Me.txt_min = New System.Windows.Forms.TextBox()
        Me.lbl_6 = New System.Windows.Forms.Label()
        Me.txt_reorder = New System.Windows.Forms.TextBox()
        Me.lbl_7 = New System.Windows.Forms.Label()
        Me.txt_sale_prft = New System.Windows.Forms.TextBox()
        Me.btn_save = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'lbl_1
        '
        Me.lbl_1.Location = New System.Drawing.Point(12, 15)
        Me.lbl_1.Name = "lbl_1"
        Me.lbl_1.Size = New System.Drawing.Size(130, 20)
        Me.lbl_1.Text = "Grp"
        '
        'cmb_grp
        '
        Me.cmb_grp.Location = New System.Drawing.Point(147, 12)
        Me.cmb_grp.Name = "cmb_grp"
        Me.cmb_grp.Size = New System.Drawing.Size(180, 21)
        Me.cmb_grp.TabIndex = 0
        '
        'lbl_2
        '
        Me.lbl_2.Location = New System.Drawing.Point(12, 43)
        Me.lbl_2.Name = "lbl_2"
        Me.lbl_2.Size = New System.Drawing.Size(130, 20)
        Me.lbl_2.Text = "Item"
        '
        'txt_item
        '
        Me.txt_item.Location = New System.Drawing.Point(147, 40)
        Me.txt_item.Name = "txt_item"
        Me.txt_item.Size = New System.Drawing.Size(180, 20)
        Me.txt_item.TabIndex = 1
        '
        'lbl_3
        '
        Me.lbl_3.Location = New System.Drawing.Point(12, 71)
        Me.lbl_3.Name = "lbl_3"
        Me.lbl_3.Size = New System.Drawing.Size(130, 20)
        Me.lbl_3.Text = "Unit"
        '
        'txt_unit
        '
        Me.txt_unit.Location = New System.Drawing.Point(147, 68)
        Me.txt_unit.Name = "txt_unit"
        Me.txt_unit.Size = New System.Drawing.Size(180, 20)
        Me.txt_unit.TabIndex = 2
        '
        'lbl_4
        '
        Me.lbl_4.Location = New System.Drawing.Point(12, 99)
        Me.lbl_4.Name = "lbl_4"
        Me.lbl_4.Size = New System.Drawing.Size(130, 20)
        Me.lbl_4.Text = "Max"
        '
        'txt_max
        '
        Me.txt_max.Location = New System.Drawing.Point(147, 96)
        Me.txt_max.Name = "txt_max"
        Me.txt_max.Size = New System.Drawing.Size(180, 20)
        Me.txt_max.TabIndex = 3
        '
        'lbl_5
        '
        Me.lbl_5.Location = New System.Drawing.Point(12, 127)
        Me.lbl_5.Name = "lbl_5"
        Me.lbl_5.Size = New System.Drawing.Size(130, 20)
        Me.lbl_5.Text = "Min"
        '
        'txt_min
        '
        Me.txt_min.Location = New System.Drawing.Point(147, 124)
        Me.txt_min.Name = "txt_min"
        Me.txt_min.Size = New System.Drawing.Size(180, 20)
        Me.txt_min.TabIndex = 4
        '
        'lbl_6
        '
        Me.lbl_6.Location = New System.Drawing.Point(12, 155)
        Me.lbl_6.Name = "lbl_6"
        Me.lbl_6.Size = New System.Drawing.Size(130, 20)
        Me.lbl_6.Text = "Reorder"
        '
        'txt_reorder
        '
        Me.txt_reorder.Location = New System.Drawing.Point(147, 152)
        Me.txt_reorder.Name = "txt_reorder"
        Me.txt_reorder.Size = New System.Drawing.Size(180, 20)
        Me.txt_reorder.TabIndex = 5
        '
        'lbl_7
        '
        Me.lbl_7.Location = New System.Drawing.Point(12, 183)
        Me.lbl_7.Name = "lbl_7"
        Me.lbl_7.Size = New System.Drawing.Size(130, 20)
        Me.lbl_7.Text = "Sale prft"
        '
        'txt_sale_prft
        '
        Me.txt_sale_prft.Location = New System.Drawing.Point(147, 180)
        Me.txt_sale_prft.Name = "txt_sale_prft"
        Me.txt_sale_prft.Size = New System.Drawing.Size(180, 20)
        Me.txt_sale_prft.TabIndex = 6
        '
        'btn_save
        '
        Me.btn_save.Location = New System.Drawing.Point(12, 208)
        Me.btn_save.Name = "btn_save"
        Me.btn_save.Size = New System.Drawing.Size(90, 26)
        Me.btn_save.Text = "Save"
        Me.btn_save.TabIndex = 7
        Me.Controls.Add(Me.lbl_1)
        Me.Controls.Add(Me.cmb_grp)
        Me.Controls.Add(Me.lbl_2)
        Me.Controls.Add(Me.txt_item)
        Me.Controls.Add(Me.lbl_3)
        Me.Controls.Add(Me.txt_unit)
        Me.Controls.Add(Me.lbl_4)
        Me.Controls.Add(Me.txt_max)
        Me.Controls.Add(Me.lbl_5)
        Me.Controls.Add(Me.txt_min)
        Me.Controls.Add(Me.lbl_6)
        Me.Controls.Add(Me.txt_reorder)
        Me.Controls.Add(Me.lbl_7)
        Me.Controls.Add(Me.txt_sale_prft)
        Me.Controls.Add(Me.btn_save)
        Me.AutoScroll = True
        Me.ClientSize = New System.Drawing.Size(360, 290)
        Me.Name = "frm_stock_item"
        Me.Text = "Stock item"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub
    Friend WithEvents lbl_1 As System.Windows.Forms.Label
    Friend WithEvents cmb_grp As System.Windows.Forms.ComboBox
    Friend WithEvents lbl_2 As System.Windows.Forms.Label
    Friend WithEvents txt_item As System.Windows.Forms.TextBox
    Friend WithEvents lbl_3 As System.Windows.Forms.Label
    Friend WithEvents txt_unit As System.Windows.Forms.TextBox
    Friend WithEvents lbl_4 As System.Windows.Forms.Label
    Friend WithEvents txt_max As System.Windows.Forms.TextBox
    Friend WithEvents lbl_5 As System.Windows.Forms.Label
    Friend WithEvents txt_min As System.Windows.Forms.TextBox
    Friend WithEvents lbl_6 As System.Windows.Forms.Label
    Friend WithEvents txt_reorder As System.Windows.Forms.TextBox
    Friend WithEvents lbl_7 As System.Windows.Forms.Label
    Friend WithEvents txt_sale_prft As System.Windows.Forms.TextBox
    Friend WithEvents btn_save As System.Windows.Forms.Button

    Private Sub frm_stock_item_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' The combo is filled from GetStockGroup, with group_id as the value and group_name as the
        ' shown text.
        CreateCombo(New class_dm().GetStockGroup(), cmb_grp, "group_id", "group_name", "0")
    End Sub

    Private Sub btn_save_Click(sender As Object, e As EventArgs) Handles btn_save.Click
        ' A SelectedIndex of -1 (nothing picked) and 0 (the first entry) both count as no group
        ' chosen. Or evaluates both sides, so the item name is always checked as well.
        If cmb_grp.SelectedIndex < 1 Or txt_item.Text = "" Then
            MsgBox("Choose the group and enter the item name.", MsgBoxStyle.OkOnly, title)
            Exit Sub
        End If
        ' SaveStockItem signals success with an empty string, and any other string is the message
        ' shown to the user.
        Dim msg = New class_dm With {.dm_type = 31, .dm_date = Now}.SaveStockItem()
        MsgBox(If(msg = "", "Saved.", msg), MsgBoxStyle.OkOnly, title)
        ' Only the item name is cleared. The group and the other fields stay as they are, so
        ' several items can be entered one after another.
        If msg = "" Then txt_item.Text = ""
    End Sub
End Class
