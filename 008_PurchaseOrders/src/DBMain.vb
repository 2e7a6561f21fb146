' Declares a Windows Forms window that pairs a data grid, a menu bar, a toolbar, a context menu
' and open/save dialogs with the SQLite data-access objects its handlers share. The controls are
' WithEvents fields, so handlers elsewhere in the partial class can bind to their events with
' Handles clauses. The connection, data adapter, command builder and DataSet are class-level
' fields, which lets one handler load data and another save or refresh it through the same
' objects. Public table and column fields let other code see or set which table the form shows,
' while byte flags and Decimal fields carry state between handler calls.
Imports System.Data.SQLite

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class DBMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents so any handler in the partial class can subscribe with a Handles clause,
    ''' and reassigning the field moves those subscriptions to the new grid.
    ''' </summary>
    Friend WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents SelectPrinterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem14 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem16 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RefreshToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FindToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RecordsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GoToFirstRecordToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GoToToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem13 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SumCurrentColumnToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SortCurrentColumnToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BriraRoPDFManualToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem15 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AboutBriraRoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents NewToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents SaveToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents PrintToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CutToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents CopyToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents PasteToolStripButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents toolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents HelpToolStripButton As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' The two file dialogs are held as fields, so their settings persist between uses while the
    ''' form is alive.
    ''' </summary>
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    ''' <summary>
    ''' The context menu and the items declared after it are plain fields; which control shows this
    ''' menu is decided where the menu is assigned, not here.
    ''' </summary>
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents GoToFirstRecordToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GoToLastRecordToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SumAddCurrentColumnToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DeleteCurrentRowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents CutToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RefreshResetDBTableToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem17 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem18 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReceiveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UpdateInvenotryWithReceivedQuantityToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyQuanityOrderedToQuanityReceivedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZeroQuanityReceivedColumnToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator9 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripSeparator10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem19 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem20 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem22 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem21 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator12 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem23 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem24 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem25 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ToolStripSeparator13 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton8 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton9 As System.Windows.Forms.ToolStripButton

    ''' <summary>
    ''' Class-level Dim fields are Private, so only this form's own members share the connection and
    ''' adapter state below.
    ''' </summary>
    Dim conStringPath As String
    Dim connectionString As String
    ''' <summary>
    ''' Nothing until a handler assigns it, so code that reaches the connection before then fails
    ''' with a null reference.
    ''' </summary>
    Dim con As SQLiteConnection
    Dim adapter As SQLiteDataAdapter
    ''' <summary>
    ''' In ADO.NET a command builder derives insert, update and delete statements from the adapter's
    ''' select command, so the adapter's select has to be set before changes are saved through it.
    ''' </summary>
    Dim cmdBuilder As SQLiteCommandBuilder
    ''' <summary>
    ''' Created with the form, so this DataSet is never Nothing, unlike changes below, which stays
    ''' Nothing until assigned.
    ''' </summary>
    Dim ds As New DataSet
    Dim changes As DataSet
    Dim sql As String
    ''' <summary>
    ''' A loop counter kept at class level, so it is shared by every method that uses it; one method
    ''' calling another that also loops on it would overwrite its value.
    ''' </summary>
    Dim i As Int32
    ''' <summary>
    ''' Byte limits the table selector to 0 through 255; it is Public so code outside the form can
    ''' set it.
    ''' </summary>
    Public WhichDBTable As Byte
    Public WhichDBName As String
    ''' <summary>
    ''' In VB the bound 65 is the upper index, giving 66 slots, from 0 to 65, for column names.
    ''' </summary>
    Public ColumnNames(65) As String
    ''' <summary>
    ''' Sized like ColumnNames, so any index from 0 to 65 is valid in both arrays; each entry is a
    ''' Byte, limited to 0 through 255.
    ''' </summary>
    Public ColumnDataType(65) As Byte
    ''' <summary>
    ''' A Byte flag that starts at 0 as the field default, because no initializer is given.
    ''' </summary>
    Dim clssFirstTimeOnly As Byte
    Dim clssmyinput As String
    ''' <summary>
    ''' Starts at 0 explicitly; any nonzero value set later persists until reset, because the field
    ''' lives as long as the form.
    ''' </summary>
    Dim clssChangeWasMade As Byte = 0
    ''' <summary>
    ''' Bound 15 gives 16 string slots, from 0 to 15; VN below has the same 16-slot range for Int32
    ''' values.
    ''' </summary>
    Dim VS(15) As String
    Dim VN(15) As Int32
    Dim HowManyTextColumns As Int32
    ''' <summary>
    ''' Starts at 0; as a class field its value carries from one handler call to the next.
    ''' </summary>
    Dim dontSaveerrorstate As Byte = 0
    Dim clssProductCode As String
    ''' <summary>
    ''' Decimal holds base-ten values exactly, so sums such as 0.1 + 0.2 give exactly 0.3, with no
    ''' binary rounding; these three fields start at 0.
    ''' </summary>
    Dim clssReceived As Decimal = 0
    Dim clssCost As Decimal = 0
    Dim clssDueIn As Decimal = 0

    ''' <summary>
    ''' Follows the designer pattern of building the controls before anything else runs; the
    ''' WithEvents control fields above hold Nothing until they are assigned.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base form's Dispose runs even if disposing the component
        ' container throws.
        Try
            ' disposing is False on the finalizer path, when other managed objects must not be
            ' touched; components may still be Nothing if no component ever needed the container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Called last so the form releases its own controls and window handle after the
            ' components it owns.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
