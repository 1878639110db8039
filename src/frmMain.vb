' Holds the designer-side declarations of the main form: a constructor that builds the controls, a
' disposal override for the component container, and WithEvents fields for toolbar buttons, font
' combo boxes, menu items, a tab control, a context menu and a status label. The constructor must
' run InitializeComponent before any of these fields hold controls. Three plain fields sit
' alongside the controls and start at Nothing or zero.
Imports System.Runtime.InteropServices
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Public and starts as Nothing, so any reader must allow for no value having been assigned
    ''' yet.
    ''' </summary>
    Public openedfile As String
    ''' <summary>
    ''' Public integer that starts at zero until code assigns it.
    ''' </summary>
    Public tablimit As Integer
    ''' <summary>
    ''' Private counter that starts at zero; nothing in this file changes it.
    ''' </summary>
    Private hiddentabs As Integer

    ''' <summary>
    ''' Every control field below stays Nothing until InitializeComponent creates and wires it, so
    ''' no control may be touched before this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form's disposal run even if disposing the component
        ' container throws.
        Try
            ' The container is released only on an explicit Dispose call, and the IsNot Nothing
            ' test guards the case where no component was ever registered.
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
    ''' WithEvents lets Handles clauses bind to these controls' events, and Friend makes the fields
    ''' reachable from anywhere in the same assembly.
    ''' </summary>
    Friend WithEvents btnRightAlign As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnCenterAlign As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnLeftAlign As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator18 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnFindReplace As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator16 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnAppendText As System.Windows.Forms.ToolStripButton
    Friend WithEvents AppendToDocumentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents comFont As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents comFontSize As System.Windows.Forms.ToolStripComboBox
    Friend WithEvents ToolStripSeparator7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnFontColor As System.Windows.Forms.ToolStripButton
    Friend WithEvents btnHighLight As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripSeparator21 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ChangeTextfieldBackgroundToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnHTML As System.Windows.Forms.ToolStripDropDownButton
    Friend WithEvents LoadLocalFileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PreviewFileToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnBullets As ToolStripButton
    Friend WithEvents btnIndent As ToolStripButton
    Friend WithEvents ToolStripSeparator14 As ToolStripSeparator
    ''' <summary>
    ''' Hosts the form's tab pages.
    ''' </summary>
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents PrintToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator17 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator22 As ToolStripSeparator
    ''' <summary>
    ''' Context menu whose items are the cut, copy, paste, insert, select-all, delete and
    ''' append-text entries declared after it.
    ''' </summary>
    Friend WithEvents cmsMain As ContextMenuStrip
    Friend WithEvents CutToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CopyToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PasteToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator20 As ToolStripSeparator
    Friend WithEvents InsertToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ImageToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents DateAndTimeToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator23 As ToolStripSeparator
    Friend WithEvents SelectAllToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DeleteToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AppendTextToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator24 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator25 As ToolStripSeparator
    Friend WithEvents ToolStripSeparator26 As ToolStripSeparator
    Friend WithEvents AssociateWithDILDFilesToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' Status-bar label on the form.
    ''' </summary>
    Friend WithEvents lblpath As ToolStripStatusLabel
End Class
