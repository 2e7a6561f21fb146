' Declares the controls and per-instance state of a Windows Forms screen that pairs thirteen
' numbered text boxes with matching labels, alongside total, tax, tendered and change labels,
' toolbars, a menu and a web browser. Fields for running amounts, card totals, flags and comment
' strings hold state shared by the form's event handlers. Two SQLite connections, one per database
' file, are built as the form is constructed, before the constructor body runs. The constructor
' then calls InitializeComponent to create the controls, and Dispose releases the component
' container before handing off to the base form.
Imports System.ServiceModel
Imports System.ServiceModel.Description
Imports System.Collections.Generic
Imports System.Data.SQLite
Imports System.Drawing.Printing
Imports Microsoft.VisualBasic.Compatibility.VB6

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class TenderScrn
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base form is still disposed even if releasing the
        ' component container throws.
        Try
            ' disposing is False when this is called from the finalizer, so managed components are
            ' released only on an explicit Dispose; components stays Nothing if the form never
            ' needed a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses elsewhere in the partial class bind to these controls; the
    ''' tender boxes txttend0 to txttend12 each have a label lbltend0 to lbltend12 with the same
    ''' number.
    ''' </summary>
    Friend WithEvents txttend0 As System.Windows.Forms.TextBox
    Friend WithEvents txttend1 As System.Windows.Forms.TextBox
    Friend WithEvents lbltend0 As System.Windows.Forms.Label
    Friend WithEvents txttend9 As System.Windows.Forms.TextBox
    Friend WithEvents txttend8 As System.Windows.Forms.TextBox
    Friend WithEvents txttend7 As System.Windows.Forms.TextBox
    Friend WithEvents txttend6 As System.Windows.Forms.TextBox
    Friend WithEvents txttend5 As System.Windows.Forms.TextBox
    Friend WithEvents txttend4 As System.Windows.Forms.TextBox
    Friend WithEvents txttend3 As System.Windows.Forms.TextBox
    Friend WithEvents txttend2 As System.Windows.Forms.TextBox
    Friend WithEvents lbltend9 As System.Windows.Forms.Label
    Friend WithEvents lbltend8 As System.Windows.Forms.Label
    Friend WithEvents lbltend7 As System.Windows.Forms.Label
    Friend WithEvents lbltend6 As System.Windows.Forms.Label
    Friend WithEvents lbltend5 As System.Windows.Forms.Label
    Friend WithEvents lbltend4 As System.Windows.Forms.Label
    Friend WithEvents lbltend3 As System.Windows.Forms.Label
    Friend WithEvents lbltend2 As System.Windows.Forms.Label
    Friend WithEvents lbltend1 As System.Windows.Forms.Label
    Friend WithEvents lbltend12 As System.Windows.Forms.Label
    Friend WithEvents lbltend11 As System.Windows.Forms.Label
    Friend WithEvents lbltend10 As System.Windows.Forms.Label
    Friend WithEvents txttend10 As System.Windows.Forms.TextBox
    Friend WithEvents txttend12 As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonF3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonF4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblLine1 As System.Windows.Forms.Label
    Friend WithEvents lblLine2 As System.Windows.Forms.Label
    Friend WithEvents lblLine3 As System.Windows.Forms.Label
    Friend WithEvents lblSubTotal As System.Windows.Forms.Label
    Friend WithEvents lblTotalsSub As System.Windows.Forms.Label
    Friend WithEvents lblTaxAmount1 As System.Windows.Forms.Label
    Friend WithEvents lblTaxAmount2 As System.Windows.Forms.Label
    Friend WithEvents lblTaxAmount3 As System.Windows.Forms.Label
    Friend WithEvents lblAmountDue As System.Windows.Forms.Label
    Friend WithEvents lblAmountTend As System.Windows.Forms.Label
    Friend WithEvents lblAmountChange As System.Windows.Forms.Label
    Friend WithEvents lblTax1 As System.Windows.Forms.Label
    Friend WithEvents lblTax2 As System.Windows.Forms.Label
    Friend WithEvents lblTax3 As System.Windows.Forms.Label
    Friend WithEvents lblTotalDue As System.Windows.Forms.Label
    Friend WithEvents lblTendered As System.Windows.Forms.Label
    Friend WithEvents lblChange As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Picture3 As System.Windows.Forms.PictureBox
    Friend WithEvents txttend11 As System.Windows.Forms.TextBox
    Friend WithEvents wb As System.Windows.Forms.WebBrowser
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TurnOffCardProcessingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    ''' <summary>
    ''' These two are plain Dim rather than WithEvents, so no Handles clause can attach to them;
    ''' they remain Nothing until code assigns a control.
    ''' </summary>
    Dim txttend As System.Windows.Forms.TextBox
    Dim lbltend As System.Windows.Forms.Label

    Dim clssWhichRow As Integer = 0
    Dim classFormNormalExit As Byte = 0
    ''' <summary>
    ''' A VB array bound is the upper index, so this holds 401 decimals, indexed 0 through 400.
    ''' </summary>
    Dim wpSalesTotals(400) As Decimal
    Dim telltaxX As Byte = 0
    Dim clsspassback As Byte
    Dim clssresultURL As String
    Dim clssHoldHeight As Integer
    Dim clssHoldTop As Integer
    Dim stopFocus As Byte = 0
    ''' <summary>
    ''' Holds 13 strings, indexed 0 through 12, the same count as the numbered tender boxes.
    ''' </summary>
    Dim wpcomment(12) As String
    Dim DollarsAsked As Decimal
    Dim DollarsApproved As Decimal
    Dim PartialApprovalOn As Byte
    Dim TellMeitsaCCReturn As Byte
    Dim clssVisaTotal As Decimal
    Dim clssMCTotal As Decimal
    Dim clssAmexTotal As Decimal
    Dim clssOtherCCTotal As Decimal
    Dim clssDISCTotal As Decimal
    Dim clssCardType As Byte
    Dim clssCCardScreens As Byte = 0
    Dim clssHoldTnumCheckNet As Integer
    Dim clssNoDoubleEntry As Byte = 0
    Dim clssSTOPduplicateTrns As Integer = 0
    'SQLite inventory
    Dim clssConnectString As String = pubConnectionWithFolder + pubTrainMode + "Inventory.db3;busy_timeout=1000"
    ''' <summary>
    ''' The path is pubConnectionWithFolder, then pubTrainMode, then the file name, so pubTrainMode
    ''' chooses which inventory file is used; changing these globals after the form is created does
    ''' not affect this instance. busy_timeout=1000 makes SQLite wait up to 1000 ms on a locked
    ''' database before failing, and creating the connection does not open it.
    ''' </summary>
    Dim clssconn As New SQLiteConnection(clssConnectString)
    'SQLite history
    Dim clssHistoryConnectString As String = pubConnectionWithFolder + pubTrainMode + "History.db3;busy_timeout=1000"
    ''' <summary>
    ''' Built like the inventory connection but aimed at a separate history file, so a transaction
    ''' on one connection does not cover writes made through the other.
    ''' </summary>
    Dim clssHistoryConn As New SQLiteConnection(clssHistoryConnectString)
    ''' <summary>
    ''' Nothing until a command is created and assigned.
    ''' </summary>
    Dim clssCmd As SQLiteCommand


    'this is secondary transaction for sql
    Dim clssTransaction As SQLiteTransaction
    ''' <summary>
    ''' A Byte flag, starting at 0, kept next to the secondary transaction field, which stays
    ''' Nothing until a transaction is begun.
    ''' </summary>
    Dim clssRollitBack As Byte = 0

    ''' <summary>
    ''' Field initializers, including both connection objects, have already run by the time
    ''' InitializeComponent creates the controls; every WithEvents field is Nothing before that
    ''' call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
