Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_memb
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both tables are Nothing until code assigns them, so any use before that needs a Nothing
    ''' check.
    ''' </summary>
    Dim out, rs As DataTable

    ''' <summary>
    ''' These print objects are made by field initializers, which run before the constructor body,
    ''' so each form instance gets its own set, apart from the designer's PrintDocument1.
    ''' </summary>
    Dim prn As New PrintDocument
    Dim psz As New PaperSize
    ''' <summary>
    ''' A new PrinterSettings starts out pointing at the system default printer.
    ''' </summary>
    Dim pnt As New PrinterSettings
    Dim prnt As New printClass
    ''' <summary>
    ''' Starts at zero for each form instance and keeps its value between operations unless code
    ''' resets it.
    ''' </summary>
    Dim tot As Double

    ''' <summary>
    ''' InitializeComponent must run before anything touches a control field. Until then every
    ''' WithEvents field is Nothing, and assigning it is what attaches the Handles event procedures.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base form is still disposed, releasing its window handle,
        ' even if disposing the component container throws.
        Try
            ' When disposing is False the call comes from the finalizer, where other managed
            ' objects may already be finalized, so the container is touched only on an explicit
            ' Dispose. It stays Nothing when the designer placed no components that need it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents btn_close As System.Windows.Forms.Button
    ''' <summary>
    ''' WithEvents lets a PrintPage handler bind to this document through a Handles clause.
    ''' </summary>
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintPreviewDialog1 As System.Windows.Forms.PrintPreviewDialog
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txt_res_add1 As System.Windows.Forms.TextBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents cmb_state As System.Windows.Forms.ComboBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents cmb_state2 As System.Windows.Forms.ComboBox
    Friend WithEvents btn_print As System.Windows.Forms.Button
End Class
