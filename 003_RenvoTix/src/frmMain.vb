' Declares part of the main window form: the controls it exposes through WithEvents fields, the
' private fields that hold form-level state and child form references, and the disposal override.
' The Public fields can be read or changed directly by any code that holds a reference to the
' form.
Imports GardeNix
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets Handles clauses elsewhere in the partial class attach to these controls'
    ''' events, and Friend makes each control reachable from anywhere in the same assembly.
    ''' </summary>
    Friend WithEvents lvPCMediaFiles As System.Windows.Forms.ListView
    Friend WithEvents colPCMedFileName As System.Windows.Forms.ColumnHeader
    Friend WithEvents CurrentUserToolStripTxt As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents ToolStripSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents EditEmployeesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents bwEmail As System.ComponentModel.BackgroundWorker
    Friend WithEvents gbxItemDisposition As System.Windows.Forms.GroupBox
    Friend WithEvents btnDispositionOther As System.Windows.Forms.Button
    Friend WithEvents chkContaminated As System.Windows.Forms.CheckBox
    Friend WithEvents EditActivityLogRemarksToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColumnHeader7 As System.Windows.Forms.ColumnHeader
    Friend WithEvents txtSearchVal As System.Windows.Forms.TextBox
    Friend WithEvents btnGo As System.Windows.Forms.Button
    Friend WithEvents CalDueToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmployeeToolToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ColumnHeader17 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ToolStripStatusLabel3 As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents tsslBCStatus As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents pnlBarCode As System.Windows.Forms.Panel
    Friend WithEvents txtBarCode As System.Windows.Forms.TextBox
    Friend WithEvents btnBCDone As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ByRFIDToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ByBarcodeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

    Dim flasher As Integer
    ''' <summary>
    ''' Declared without bounds, so it stays Nothing until an array is assigned, and indexing it
    ''' before then throws.
    ''' </summary>
    Dim flasherColor() As Color
    Dim NewTagID As Boolean
    Dim phWin As frmShowPhotoLarge

    Public LastTagID As String
    Dim WaitFrm As frmWaitForBadgeTag

    Dim thisTool As ToolRecord
    Dim ContItemSelected As Boolean

    Dim PhotoW As frmShowPhotoLarge

    Dim lvConts As ListView

    Dim Dec As frmCancelDecommission
    Dim mark As frmMarkItemAs
    Dim ContRemoveCancelled As Boolean
    Dim mimiOp As String
    Dim emp As EmployeeRecord
    Dim noti As clsElectronicMail
    Dim rpt As clsReports

    Dim SelectedTool As ToolRecord

    ''' <summary>
    ''' Public fields give no change notification, so other forms can set these flags without this
    ''' form seeing the change until it next reads them.
    ''' </summary>
    Public HasChanges As Boolean
    Public HasChangesIdx As Integer
    Public HasChangesSelected As Boolean
    Public RFIDCancel_ManualEntry As Boolean

    Dim vYears As Integer
    Dim lic As clsIntelliLockLicense
    Dim timer As String

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure the base Dispose still runs when disposing the component
        ' container throws.
        Try
            ' The container can be Nothing, and when disposing is False (the finalizer path),
            ' managed components are not touched.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form Dispose releases the window handle and disposes the child controls.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
