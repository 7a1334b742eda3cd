Imports System.Data.SqlClient
Imports System.Drawing.Printing
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class report_daybooks
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Both tables are created empty when the form is built, so code that reads them before any
    ''' load sees zero rows rather than Nothing.
    ''' </summary>
    Dim out As DataTable = New DataTable
    Dim out1 As DataTable = New DataTable
    Dim prnt As printClass = New printClass


    ''' <summary>
    ''' Fields declared without As are typed Object, since type inference applies only to locals, so
    ''' arithmetic on pageCount, lastRow, rowCount, page, type, acode and the like is late-bound.
    ''' </summary>
    Dim pageCount = 1
    ''' <summary>
    ''' These fields are set once per form instance, so page, lastRow and rowCount keep whatever
    ''' value the last report left unless code resets them.
    ''' </summary>
    Dim lastRow = 0, rowCount = 0, page = 1
    ''' <summary>
    ''' Each of these has its own As Double clause, so arithmetic on them is early-bound and keeps
    ''' fractional amounts, unlike the untyped fields around them.
    ''' </summary>
    Dim cashob As Double = 0, bankob As Double = 0, ct1 As Double = 0, bt1 As Double = 0, ct2 As Double = 0, bt2 As Double = 0, cash_sub_dr As Double = 0, cash_sub_cr As Double = 0, adj_sub_dr As Double = 0, adj_sub_cr As Double = 0
    Dim Orpt1 As New class_report
    ''' <summary>
    ''' The string is turned into a Date by implicit conversion, which compiles only with Option
    ''' Strict Off.
    ''' </summary>
    Dim d As Date = "2000-01-01"
    ''' <summary>
    ''' Because noprint is Object, a test such as If noprint converts the boxed Boolean through late
    ''' binding at run time.
    ''' </summary>
    Dim Report = "", noprint = False
    ''' <summary>The page range PrintWholeBook prints (toPage 0: every page), and the page drawn last.</summary>
    Dim fromPage = 0, toPage = 0, pageNo = 0


    ''' <summary>
    ''' In a Dim list, each variable takes only its own As clause, so line_no is Object while the
    ''' totals before it are Double.
    ''' </summary>
    Dim p_tot As Double = 0, r_tot As Double = 0, gp_tot As Double = 0, gr_tot As Double = 0, Grand_tot As Double = 0, line_no = 0
    ''' <summary>
    ''' The string converts to a Date only at run time, and type through acccode and dr are Object,
    ''' so a bad assignment to them fails only when a calculation runs.
    ''' </summary>
    Dim dt As Date = "2000-01-01", type = 0, acode = 0, transid = 0, ac_code = 0, acccode = 0, dr = 3, crtot As Double = 0, brtot As Double = 0, cptot As Double = 0, bptot As Double = 0
    ''' <summary>
    ''' With no initializer, dt1 holds Date.MinValue until it is assigned.
    ''' </summary>
    Dim dt1 As Date
    Dim oBalancce As Double = 0
    Dim checkCode As String = ""

    Dim entname = ""

    ''' <summary>
    ''' InitializeComponent must run before any control field is used, as it creates every one of
    ''' them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Finally makes the base Form dispose even if disposing the component list throws.
        Try
            ' InitializeComponent never assigns components, so this branch runs only if other code
            ' creates the container.
            If disposing AndAlso components IsNot Nothing Then
                ' Disposing the container disposes each component added to it.
                components.Dispose()
            End If
        Finally
            ' Base disposal runs after the component list is cleared. It releases the form's
            ' controls and window handle.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(report_daybooks))
        Me.dt_from = New System.Windows.Forms.DateTimePicker()
        Me.dt_to = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btn_cash = New System.Windows.Forms.Button()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.cash_book_panel = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.btn_cheque = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.btn_sales = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.gd_panle = New System.Windows.Forms.Panel()
        Me.cmb_gd = New System.Windows.Forms.ComboBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.lbldb = New System.Windows.Forms.Label()
        Me.cmb_dt_panel = New System.Windows.Forms.Panel()
        Me.pnl_dt_from = New System.Windows.Forms.DateTimePicker()
        Me.pnl_dt_to = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btn_show = New System.Windows.Forms.Button()
        Me.cmb_pnl = New System.Windows.Forms.ComboBox()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.cash_book_panel.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.gd_panle.SuspendLayout()
        Me.cmb_dt_panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'dt_from
        '
        Me.dt_from.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dt_from.Location = New System.Drawing.Point(20, 36)
        Me.dt_from.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dt_from.Name = "dt_from"
        Me.dt_from.Size = New System.Drawing.Size(177, 35)
        Me.dt_from.TabIndex = 0
        '
        'dt_to
        '
        Me.dt_to.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.dt_to.Location = New System.Drawing.Point(264, 36)
        Me.dt_to.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.dt_to.Name = "dt_to"
        Me.dt_to.Size = New System.Drawing.Size(203, 35)
        Me.dt_to.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(207, 40)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(50, 29)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "TO"
        '
        'btn_cash
        '
        Me.btn_cash.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_cash.Location = New System.Drawing.Point(491, 31)
        Me.btn_cash.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btn_cash.Name = "btn_cash"
        Me.btn_cash.Size = New System.Drawing.Size(242, 46)
        Me.btn_cash.TabIndex = 3
        Me.btn_cash.Text = "SHOW"
        Me.btn_cash.UseVisualStyleBackColor = True
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'Button1
        '
        Me.Button1.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.Location = New System.Drawing.Point(7, 7)
        Me.Button1.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(301, 82)
        Me.Button1.TabIndex = 4
        Me.Button1.Text = "CASH BOOK"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'cash_book_panel
        '
        Me.cash_book_panel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cash_book_panel.Controls.Add(Me.btn_cash)
        Me.cash_book_panel.Controls.Add(Me.dt_from)
        Me.cash_book_panel.Controls.Add(Me.dt_to)
        Me.cash_book_panel.Controls.Add(Me.Label1)
        Me.cash_book_panel.Location = New System.Drawing.Point(1011, 139)
        Me.cash_book_panel.Name = "cash_book_panel"
        Me.cash_book_panel.Size = New System.Drawing.Size(767, 100)
        Me.cash_book_panel.TabIndex = 5
        Me.cash_book_panel.Visible = False
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.Button8)
        Me.Panel1.Controls.Add(Me.Button7)
        Me.Panel1.Controls.Add(Me.Button6)
        Me.Panel1.Controls.Add(Me.Button5)
        Me.Panel1.Controls.Add(Me.btn_cheque)
        Me.Panel1.Controls.Add(Me.Button4)
        Me.Panel1.Controls.Add(Me.btn_sales)
        Me.Panel1.Controls.Add(Me.Button3)
        Me.Panel1.Controls.Add(Me.Button1)
        Me.Panel1.Location = New System.Drawing.Point(12, 77)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(928, 307)
        Me.Panel1.TabIndex = 6
        '
        'Button7
        '
        Me.Button7.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.Location = New System.Drawing.Point(316, 7)
        Me.Button7.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(293, 82)
        Me.Button7.TabIndex = 11
        Me.Button7.Text = "DAY BOOK"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.Location = New System.Drawing.Point(613, 106)
        Me.Button6.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(301, 82)
        Me.Button6.TabIndex = 10
        Me.Button6.Text = "GENERAL JOURNAL"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.Location = New System.Drawing.Point(7, 106)
        Me.Button5.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(301, 82)
        Me.Button5.TabIndex = 9
        Me.Button5.Text = "PURCHASE DAY BOOK"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'btn_cheque
        '
        Me.btn_cheque.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_cheque.Location = New System.Drawing.Point(616, 206)
        Me.btn_cheque.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btn_cheque.Name = "btn_cheque"
        Me.btn_cheque.Size = New System.Drawing.Size(293, 82)
        Me.btn_cheque.TabIndex = 8
        Me.btn_cheque.Text = "CHEQUES ISSUED"
        Me.btn_cheque.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.Location = New System.Drawing.Point(314, 205)
        Me.Button4.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(287, 82)
        Me.Button4.TabIndex = 7
        Me.Button4.Text = "STOCK REGISTER"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'btn_sales
        '
        Me.btn_sales.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_sales.Location = New System.Drawing.Point(620, 7)
        Me.btn_sales.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btn_sales.Name = "btn_sales"
        Me.btn_sales.Size = New System.Drawing.Size(301, 82)
        Me.btn_sales.TabIndex = 6
        Me.btn_sales.Text = "SALES DAY BOOK"
        Me.btn_sales.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(314, 106)
        Me.Button3.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(293, 82)
        Me.Button3.TabIndex = 5
        Me.Button3.Text = "GD JOURNAL"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'gd_panle
        '
        Me.gd_panle.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.gd_panle.Controls.Add(Me.cmb_gd)
        Me.gd_panle.Controls.Add(Me.Button2)
        Me.gd_panle.Location = New System.Drawing.Point(1011, 263)
        Me.gd_panle.Name = "gd_panle"
        Me.gd_panle.Size = New System.Drawing.Size(767, 100)
        Me.gd_panle.TabIndex = 6
        Me.gd_panle.Visible = False
        '
        'cmb_gd
        '
        Me.cmb_gd.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_gd.FormattingEnabled = True
        Me.cmb_gd.Location = New System.Drawing.Point(23, 36)
        Me.cmb_gd.Name = "cmb_gd"
        Me.cmb_gd.Size = New System.Drawing.Size(407, 37)
        Me.cmb_gd.TabIndex = 4
        '
        'Button2
        '
        Me.Button2.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.Location = New System.Drawing.Point(503, 31)
        Me.Button2.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(242, 46)
        Me.Button2.TabIndex = 3
        Me.Button2.Text = "SHOW"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'lbldb
        '
        Me.lbldb.AutoSize = True
        Me.lbldb.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbldb.Location = New System.Drawing.Point(1316, 77)
        Me.lbldb.Name = "lbldb"
        Me.lbldb.Size = New System.Drawing.Size(153, 29)
        Me.lbldb.TabIndex = 7
        Me.lbldb.Text = "DAY BOOKS"
        '
        'cmb_dt_panel
        '
        Me.cmb_dt_panel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.cmb_dt_panel.Controls.Add(Me.pnl_dt_from)
        Me.cmb_dt_panel.Controls.Add(Me.pnl_dt_to)
        Me.cmb_dt_panel.Controls.Add(Me.Label2)
        Me.cmb_dt_panel.Controls.Add(Me.btn_show)
        Me.cmb_dt_panel.Controls.Add(Me.cmb_pnl)
        Me.cmb_dt_panel.Location = New System.Drawing.Point(1011, 379)
        Me.cmb_dt_panel.Name = "cmb_dt_panel"
        Me.cmb_dt_panel.Size = New System.Drawing.Size(767, 146)
        Me.cmb_dt_panel.TabIndex = 8
        Me.cmb_dt_panel.Visible = False
        '
        'pnl_dt_from
        '
        Me.pnl_dt_from.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnl_dt_from.Location = New System.Drawing.Point(20, 21)
        Me.pnl_dt_from.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.pnl_dt_from.Name = "pnl_dt_from"
        Me.pnl_dt_from.Size = New System.Drawing.Size(177, 35)
        Me.pnl_dt_from.TabIndex = 7
        '
        'pnl_dt_to
        '
        Me.pnl_dt_to.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnl_dt_to.Location = New System.Drawing.Point(264, 21)
        Me.pnl_dt_to.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.pnl_dt_to.Name = "pnl_dt_to"
        Me.pnl_dt_to.Size = New System.Drawing.Size(203, 35)
        Me.pnl_dt_to.TabIndex = 8
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(207, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(50, 29)
        Me.Label2.TabIndex = 9
        Me.Label2.Text = "TO"
        '
        'btn_show
        '
        Me.btn_show.Font = New System.Drawing.Font("Microsoft Sans Serif", 13.8!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btn_show.Location = New System.Drawing.Point(491, 45)
        Me.btn_show.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.btn_show.Name = "btn_show"
        Me.btn_show.Size = New System.Drawing.Size(242, 46)
        Me.btn_show.TabIndex = 6
        Me.btn_show.Text = "SHOW"
        Me.btn_show.UseVisualStyleBackColor = True
        '
        'cmb_pnl
        '
        Me.cmb_pnl.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmb_pnl.FormattingEnabled = True
        Me.cmb_pnl.Location = New System.Drawing.Point(20, 79)
        Me.cmb_pnl.Name = "cmb_pnl"
        Me.cmb_pnl.Size = New System.Drawing.Size(447, 37)
        Me.cmb_pnl.TabIndex = 5
        '
        'Button8
        '
        Me.Button8.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.Location = New System.Drawing.Point(7, 206)
        Me.Button8.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(301, 82)
        Me.Button8.TabIndex = 12
        Me.Button8.Text = "CONSOLIDATED STOCK"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'report_daybooks
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1802, 756)
        Me.ControlBox = False
        Me.Controls.Add(Me.cmb_dt_panel)
        Me.Controls.Add(Me.lbldb)
        Me.Controls.Add(Me.gd_panle)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.cash_book_panel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Margin = New System.Windows.Forms.Padding(3, 4, 3, 4)
        Me.Name = "report_daybooks"
        Me.Text = "daybooks"
        Me.cash_book_panel.ResumeLayout(False)
        Me.cash_book_panel.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.gd_panle.ResumeLayout(False)
        Me.cmb_dt_panel.ResumeLayout(False)
        Me.cmb_dt_panel.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    ''' <summary>
    ''' Handles clauses attach through these WithEvents fields, so renaming one detaches its
    ''' handlers.
    ''' </summary>
    Friend WithEvents dt_from As System.Windows.Forms.DateTimePicker
    Friend WithEvents dt_to As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btn_cash As System.Windows.Forms.Button
    ''' <summary>
    ''' InitializeComponent sets no Document on PrintPreviewDialog1 or PrintDialog1, so code must
    ''' assign PrintDocument1 to each before showing them.
    ''' </summary>
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
    Friend WithEvents Button1 As System.Windows.Forms.Button
    ''' <summary>
    ''' cash_book_panel, gd_panle and cmb_dt_panel start hidden at x 1011, right of Panel1. They
    ''' appear only when code sets Visible.
    ''' </summary>
    Friend WithEvents cash_book_panel As System.Windows.Forms.Panel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents gd_panle As System.Windows.Forms.Panel
    Friend WithEvents Button2 As System.Windows.Forms.Button
    ''' <summary>
    ''' InitializeComponent adds no items to cmb_gd or cmb_pnl, so their lists stay empty until code
    ''' fills them.
    ''' </summary>
    Friend WithEvents cmb_gd As System.Windows.Forms.ComboBox
    Friend WithEvents btn_sales As System.Windows.Forms.Button
    Friend WithEvents lbldb As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents cmb_dt_panel As System.Windows.Forms.Panel
    Friend WithEvents btn_show As System.Windows.Forms.Button
    Friend WithEvents cmb_pnl As System.Windows.Forms.ComboBox
    Friend WithEvents pnl_dt_from As System.Windows.Forms.DateTimePicker
    Friend WithEvents pnl_dt_to As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btn_cheque As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
End Class
