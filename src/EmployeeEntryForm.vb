' Declares the controls and fields of a Windows Forms entry screen for one employee record:
' numeric boxes for pay components, leave counts, deductions and their totals, a grid of
' increments, and buttons to save, clear and search. The constructor builds every control through
' InitializeComponent, and Dispose releases them through the designer's container. Two class-level
' DataTables hold experience and increment rows that the class's members share.
Imports System.Drawing.Printing

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class EmployeeEntryForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent has to run first, so that every WithEvents field below points at a live
    ''' control before any handler or other member touches it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is released only when disposing is True and it exists, so a finalizer call
        ' never reaches managed components.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call runs whether or not disposing is True, so the form's own resources are
        ' freed in both paths.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With WithEvents, Handles clauses can attach to these controls, and assigning a new instance
    ''' to a field moves those handlers to it.
    ''' </summary>
    Friend WithEvents AllowenceTextBox As NumericControl.NumericTextBox
    Friend WithEvents SplPayTextBox As NumericControl.NumericTextBox
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents TATextBox As NumericControl.NumericTextBox
    Friend WithEvents HRATextBox As NumericControl.NumericTextBox
    Friend WithEvents BasicTextBox As NumericControl.NumericTextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Friend WithEvents ELTextBox As NumericControl.NumericTextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents SLTextBox As NumericControl.NumericTextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents CLTextBox As NumericControl.NumericTextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents PayPerMonthTextBox As NumericControl.NumericTextBox
    Friend WithEvents TypeComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Friend WithEvents ProFundTextBox As NumericControl.NumericTextBox
    Friend WithEvents LICTextBox As NumericControl.NumericTextBox
    Friend WithEvents ESITextBox As NumericControl.NumericTextBox
    Friend WithEvents IncomeTaxTextBox As NumericControl.NumericTextBox
    Friend WithEvents ProfTaxTextBox As NumericControl.NumericTextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents OtherDedTextBox As NumericControl.NumericTextBox
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Friend WithEvents IncrementsDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents ClearButton As System.Windows.Forms.Button
    Friend WithEvents SearchButton As System.Windows.Forms.Button
    Friend WithEvents MessageLabel As System.Windows.Forms.Label
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    ''' <summary>
    ''' These three columns give each increment row a date, an amount and a tId value.
    ''' </summary>
    Friend WithEvents IncrementDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Amount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tId As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DeductionsTotalTextBox As NumericControl.NumericTextBox
    Friend WithEvents Label46 As Label
    Friend WithEvents EarningsTotalTextBox As NumericControl.NumericTextBox
    Friend WithEvents Label45 As Label

    ''' <summary>
    ''' Dim at class level makes both tables Private, and each stays Nothing until a member assigns
    ''' it.
    ''' </summary>
    Dim ExperiencesData As DataTable
    Dim IncrementsData As DataTable
End Class
