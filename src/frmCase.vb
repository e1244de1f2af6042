Imports CandyWrapper

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmCase
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent must run before anything else uses the controls. Until it runs, every
    ''' control field below is Nothing.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is always disposed, even if disposing the
        ' component container throws. Without it, a failure there would leave the window handle
        ' and child controls undisposed.
        Try
            ' The disposing flag is False when this runs from the finalizer, and managed objects
            ' must not be touched then. The components container can also be Nothing if no
            ' components were added to it, so both checks are needed before calling Dispose on it.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base call releases the window handle and disposes the child controls. It has to
            ' run on both the disposing and the finalizer path, so it sits outside the If.
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents lblAccountName As System.Windows.Forms.Label
    Friend WithEvents txtEntries As System.Windows.Forms.RichTextBox
    Friend WithEvents ID_e As System.Windows.Forms.ColumnHeader
    Friend WithEvents Date_e As System.Windows.Forms.ColumnHeader
    Friend WithEvents Name_e As System.Windows.Forms.ColumnHeader
    Friend WithEvents Text_e As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents ToolStrip4 As System.Windows.Forms.ToolStrip
    Friend WithEvents cmdMainNew As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdMainRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdMainSave As System.Windows.Forms.ToolStripButton
    Friend WithEvents lblPrintedDate As System.Windows.Forms.Label
    Friend WithEvents lblPrintedBy As System.Windows.Forms.Label
    Friend WithEvents lblPrinted As System.Windows.Forms.Label
    Friend WithEvents lblClosedBy As System.Windows.Forms.Label
    Friend WithEvents lblFsrNumber As System.Windows.Forms.Label
    Friend WithEvents GroupBoxListEntries As System.Windows.Forms.GroupBox
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdEntriesDelete As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents cmdLabourPunchIn As System.Windows.Forms.ToolStripButton
    Friend WithEvents cmdLabourPunchOut As System.Windows.Forms.ToolStripButton
    Friend WithEvents GroupBoxEditEntry As System.Windows.Forms.GroupBox
    Friend WithEvents cmdEntryCancel As System.Windows.Forms.Button
    Friend WithEvents cmdEntrySave As System.Windows.Forms.Button
    Friend WithEvents txtEntry As System.Windows.Forms.TextBox
    Friend WithEvents chkEntryWrap As System.Windows.Forms.CheckBox
    Friend WithEvents rcEntries As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents NewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents DeleteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents lblEntryID As System.Windows.Forms.Label
    Friend WithEvents cmdEntriesRefresh As System.Windows.Forms.ToolStripButton
    Friend WithEvents txtAccountID As System.Windows.Forms.TextBox
    ''' <summary>
    ''' This field is a TextBox, not a Label, despite its prefix. Code that treats it like the other
    ''' lbl fields must use TextBox members, and it is editable unless it is made read-only.
    ''' </summary>
    Friend WithEvents lblCaseID As System.Windows.Forms.TextBox
    Friend WithEvents cmdMainEdit As System.Windows.Forms.ToolStripButton
    Friend WithEvents chkAutoPunch As System.Windows.Forms.CheckBox
    Friend WithEvents ToolStripSeparator3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents lblStatusMode As System.Windows.Forms.ToolStripLabel
    Friend WithEvents cmdWhoCalled As System.Windows.Forms.Button
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabel1 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents lblStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents AssignedID As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolStripLabel4 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cboEntryAssignedTo As System.Windows.Forms.ComboBox
    Friend WithEvents UserID_e As System.Windows.Forms.ColumnHeader
    Friend WithEvents Modified As System.Windows.Forms.ColumnHeader
    Friend WithEvents Modified_e As System.Windows.Forms.ColumnHeader

    ''' <summary>
    ''' This literal copies the class name. Renaming the class does not update it, so the two have
    ''' to be kept in step by hand.
    ''' </summary>
    Private msModuleName As String = "frmCase"

    ''' <summary>
    ''' This flag starts False. Anything reading it sees False until code on this form sets it.
    ''' </summary>
    Private mbOK As Boolean = False
    ''' <summary>
    ''' A String field defaults to Nothing, not an empty string. Code reading it before it is
    ''' assigned must allow for Nothing.
    ''' </summary>
    Private mID As String
    Private moFormControls As FormControl_class
    ''' <summary>
    ''' This field starts as Nothing and stays that way until an entry list item is assigned to it.
    ''' Any code that reads it must check for Nothing first.
    ''' </summary>
    Private moSelectedEntryItem As ListViewItem
End Class
