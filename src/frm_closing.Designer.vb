<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frm_closing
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.cmb_yr = New System.Windows.Forms.ComboBox()
        Me.grid_items = New System.Windows.Forms.DataGridView()
        Me.acc_code = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.acc_name = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.debit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.credit = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.txt_tot = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Panel2.SuspendLayout()
        CType(Me.grid_items, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Location = New System.Drawing.Point(37, 34)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1103, 71)
        Me.Panel1.TabIndex = 0
        '
        'Panel2
        '
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Button2)
        Me.Panel2.Controls.Add(Me.txt_tot)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Controls.Add(Me.Button1)
        Me.Panel2.Controls.Add(Me.cmb_yr)
        Me.Panel2.Controls.Add(Me.grid_items)
        Me.Panel2.Location = New System.Drawing.Point(37, 111)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1103, 838)
        Me.Panel2.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(480, 744)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 20)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Profit/Loss"
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(604, 25)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(154, 46)
        Me.Button1.TabIndex = 2
        Me.Button1.Text = "SHOW"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'cmb_yr
        '
        Me.cmb_yr.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_yr.FormattingEnabled = True
        Me.cmb_yr.Location = New System.Drawing.Point(22, 30)
        Me.cmb_yr.Name = "cmb_yr"
        Me.cmb_yr.Size = New System.Drawing.Size(190, 34)
        Me.cmb_yr.TabIndex = 1
        '
        'grid_items
        '
        Me.grid_items.AllowUserToAddRows = False
        Me.grid_items.BackgroundColor = System.Drawing.Color.White
        Me.grid_items.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grid_items.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.acc_code, Me.acc_name, Me.debit, Me.credit})
        Me.grid_items.Location = New System.Drawing.Point(3, 92)
        Me.grid_items.Name = "grid_items"
        Me.grid_items.RowHeadersWidth = 62
        Me.grid_items.RowTemplate.Height = 28
        Me.grid_items.Size = New System.Drawing.Size(755, 640)
        Me.grid_items.TabIndex = 0
        '
        'acc_code
        '
        Me.acc_code.HeaderText = "Acc Code"
        Me.acc_code.MinimumWidth = 8
        Me.acc_code.Name = "acc_code"
        Me.acc_code.ReadOnly = True
        Me.acc_code.Width = 150
        '
        'acc_name
        '
        Me.acc_name.HeaderText = "Acc Head"
        Me.acc_name.MinimumWidth = 8
        Me.acc_name.Name = "acc_name"
        Me.acc_name.ReadOnly = True
        Me.acc_name.Width = 150
        '
        'debit
        '
        Me.debit.HeaderText = "Debit"
        Me.debit.MinimumWidth = 8
        Me.debit.Name = "debit"
        Me.debit.ReadOnly = True
        Me.debit.Width = 80
        '
        'credit
        '
        Me.credit.HeaderText = "Credit"
        Me.credit.MinimumWidth = 8
        Me.credit.Name = "credit"
        Me.credit.ReadOnly = True
        Me.credit.Width = 80
        '
        'txt_tot
        '
        Me.txt_tot.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txt_tot.Location = New System.Drawing.Point(579, 741)
        Me.txt_tot.Name = "txt_tot"
        Me.txt_tot.ReadOnly = True
        Me.txt_tot.Size = New System.Drawing.Size(177, 35)
        Me.txt_tot.TabIndex = 5
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(327, 783)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(154, 46)
        Me.Button2.TabIndex = 6
        Me.Button2.Text = "SUBMIT"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'frm_closing
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1438, 961)
        Me.Controls.Add(Me.Panel2)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "frm_closing"
        Me.Text = "frm_closing"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        CType(Me.grid_items, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents Panel1 As Panel
    Friend WithEvents Panel2 As Panel
    Friend WithEvents grid_items As DataGridView
    Friend WithEvents cmb_yr As ComboBox
    Friend WithEvents Button1 As Button
    Friend WithEvents acc_code As DataGridViewTextBoxColumn
    Friend WithEvents acc_name As DataGridViewTextBoxColumn
    Friend WithEvents debit As DataGridViewTextBoxColumn
    Friend WithEvents credit As DataGridViewTextBoxColumn
    Friend WithEvents Label2 As Label
    Friend WithEvents txt_tot As TextBox
    Friend WithEvents Button2 As Button
End Class
