' A Windows Forms main window class with a designer-generated layout. It declares its menu items,
' toolbar buttons, separators and context menu as WithEvents fields, and its constructor creates
' and arranges them through InitializeComponent. It also holds a few working fields: three
' 12-character fixed-length strings, two plain strings, an integer, a 100-slot array of department
' names and a StreamWriter. Its Dispose override releases the designer's component container
' before handing off to the base form.
Imports System.ServiceModel
Imports System.Drawing.Printing
Imports System.ComponentModel
Imports Microsoft.VisualBasic.PowerPacks
Imports System.IO
Imports System.Management

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ZMain
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally guarantees that MyBase.Dispose still runs even if disposing the component
        ' container throws an exception.
        Try
            ' Disposing is False when the call comes from the finalizer, and other managed objects
            ' must not be touched then. The container stays Nothing if the form never created one,
            ' so both checks are needed before calling Dispose on it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base form releases its own handle and child controls here, receiving the same
            ' disposing flag it was given.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declaring these fields WithEvents lets methods with Handles clauses attach to the controls'
    ''' events. Assigning a new control to a field moves those handlers to the new control.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TaxExemptToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents OpenToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ProductsInventoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomersToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmployeesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TransactionLogToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ProductHistoryToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SalesTotalsToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TaxExemptToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Despite the menu-item style name, this field is typed as a ToolStripSeparator and so only
    ''' draws a divider line.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ProfitReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InventoryValueReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' This is also a ToolStripSeparator despite its name, and it exposes no click behaviour of its
    ''' own.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToCashRegisterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' Declared as a ToolStripSeparator, so it only divides menu entries whatever its name
    ''' suggests.
    ''' </summary>
    Friend WithEvents PassoffToolStripMenuItem As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AbourtBriraRoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents DepartmentNamesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DepartmentNamesToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem14 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents WriteDepartmentNamesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem15 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CardSalesLogToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CardSalesLogToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem16 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SyncEZInventoryFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem18 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem19 As System.Windows.Forms.ToolStripMenuItem

    ''' <summary>
    ''' A FixedLengthString(12) always holds exactly 12 characters. For example, assigning "ABC"
    ''' stores "ABC" followed by nine spaces, and a 15-character value keeps only its first 12.
    ''' </summary>
    Private temp1 As New Microsoft.VisualBasic.Compatibility.VB6.FixedLengthString(12)
    Private temp2 As New Microsoft.VisualBasic.Compatibility.VB6.FixedLengthString(12)
    Private temp3 As New Microsoft.VisualBasic.Compatibility.VB6.FixedLengthString(12)
    ''' <summary>
    ''' Unlike temp1 to temp3, temp0 and temp00 are ordinary variable-length strings and start as
    ''' Nothing.
    ''' </summary>
    Private temp0 As String
    Private temp00 As String
    Private clssfnum As Integer
    ''' <summary>
    ''' The upper bound 99 gives 100 slots, indexed 0 through 99, and every entry is Nothing until
    ''' it is assigned.
    ''' </summary>
    Private clssDeptName(99) As String
    Private objWriter As System.IO.StreamWriter

    ''' <summary>
    ''' InitializeComponent must run before any code reads the control fields, because until then
    ''' every one of them is Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

End Class
