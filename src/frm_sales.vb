Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.ApplicationServices
Imports System.IO.StringReader
Imports System.Drawing.Drawing2D


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_sales
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Label2 As Label
    Friend WithEvents txt_item_id As TextBox
    Friend WithEvents txt_avail_qty As TextBox
    Friend WithEvents btn_hide As Button
    Friend WithEvents lab_pending As Label
    Friend WithEvents Pnl_6 As Panel
    Friend WithEvents grid_view2 As DataGridView
    Friend WithEvents txt_entid As TextBox
    Friend WithEvents PrintDocument1 As Printing.PrintDocument
    Friend WithEvents PrintPreviewDialog1 As PrintPreviewDialog
    Friend WithEvents btn_search As Button
    Friend WithEvents txt_search_rpt As TextBox
    Friend WithEvents Label22 As Label
    Friend WithEvents Label23 As Label
    Friend WithEvents txt_tid As TextBox
    Friend WithEvents butn_delete As Button
    Friend WithEvents Panel7 As Panel
    Friend WithEvents txt_memb_code As TextBox
    Friend WithEvents Label24 As Label
    Friend WithEvents Panel8 As Panel
    Friend WithEvents txt_bill_id As TextBox
    Friend WithEvents emp_name As DataGridViewButtonColumn
    Friend WithEvents bill_id As DataGridViewTextBoxColumn
    Friend WithEvents emp_code As DataGridViewTextBoxColumn
    Friend WithEvents btn_delete As DataGridViewButtonColumn
    Friend WithEvents txt_recipt_no As TextBox
    Friend WithEvents btn_dupe As Button
    Friend WithEvents Button1 As Button
    Friend WithEvents txt_stock_id As TextBox
    Friend WithEvents bt_edit As Button
    Friend WithEvents sl_no As DataGridViewTextBoxColumn
    Friend WithEvents id As DataGridViewTextBoxColumn
    Friend WithEvents itm_name As DataGridViewTextBoxColumn
    Friend WithEvents itm_id As DataGridViewTextBoxColumn
    Friend WithEvents stock_id As DataGridViewTextBoxColumn
    Friend WithEvents unit As DataGridViewTextBoxColumn
    Friend WithEvents batch_no As DataGridViewTextBoxColumn
    Friend WithEvents exp_dt As DataGridViewTextBoxColumn
    Friend WithEvents rate As DataGridViewTextBoxColumn
    Friend WithEvents qty As DataGridViewTextBoxColumn
    Friend WithEvents mrp As DataGridViewTextBoxColumn
    Friend WithEvents amnt As DataGridViewTextBoxColumn
    Friend WithEvents avail_qty As DataGridViewTextBoxColumn
    Friend WithEvents btn_dlt As DataGridViewButtonColumn
    Friend WithEvents chk As DataGridViewCheckBoxColumn

    Public [out] As DataTable
    Dim out1 As DataTable
    Dim prn As New Drawing.Printing.PrintDocument
    Dim psz As New Drawing.Printing.PaperSize
    Dim pnt As New Drawing.Printing.PrinterSettings
    Dim prnt As New printClass
    Dim tot As Double
    ''' <summary>
    ''' No type is given, so the type depends on Option Infer: Integer when it is on, Object when it
    ''' is off.
    ''' </summary>
    Dim counter = 0
    Dim newbutton As Integer = 1
    Dim newbutton1 As Integer = 1
    Public z As Integer

    ''' <summary>
    ''' InitializeComponent must run before anything else touches the controls. Until then every
    ''' WithEvents field is Nothing and no event handler is attached.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally guarantees that the base form is disposed even if disposing the
        ' component container throws. Without it, the window handle and base resources would be
        ' left undisposed.
        Try
            ' components stays Nothing when the designer added no container-owned components. When
            ' disposing is False, the call comes from finalization, and managed objects must not
            ' be touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' This always runs last, after the component container, so the form's own teardown
            ' happens once the components it holds have been released.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
