' Declares the controls and form-level state for a Windows Forms setup dialog covering email
' notification settings, a report on items nearing expiry, a camera video path, license activation
' and a bar-code model. The constructor builds the controls, Dispose releases the component
' container, and the remaining fields hold values shared across the form's handlers.
Imports DevExpress.XtraReports.UI
Imports System.Data.SqlClient
Imports RenleTro.ListFunctions
Imports NapexBusinessRules.XrmFramework

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSetup
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers declared with Handles attach to these controls, and Friend makes
    ''' them reachable from other code in the same assembly.
    ''' </summary>
    Friend WithEvents lblDeviceName As System.Windows.Forms.Label
    Friend WithEvents tpEmail As System.Windows.Forms.TabPage
    Friend WithEvents btnSendTestEmail As System.Windows.Forms.Button
    Friend WithEvents chkEnableEmailNotifications As System.Windows.Forms.CheckBox
    Friend WithEvents txtSubject As System.Windows.Forms.TextBox
    Friend WithEvents lblSubject As System.Windows.Forms.Label
    Friend WithEvents txtToAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblToAddress As System.Windows.Forms.Label
    Friend WithEvents txtFromAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblFromAdrs As System.Windows.Forms.Label
    Friend WithEvents txtSMTPServerName As System.Windows.Forms.TextBox
    Friend WithEvents lblSMTPServerName As System.Windows.Forms.Label
    Friend WithEvents lblEmailPW As System.Windows.Forms.Label
    Friend WithEvents txtServerUser As System.Windows.Forms.TextBox
    Friend WithEvents lblEmailUser As System.Windows.Forms.Label
    Friend WithEvents txtServerPW As System.Windows.Forms.TextBox
    Friend WithEvents gbCalExpireRpt As System.Windows.Forms.GroupBox
    Friend WithEvents nudDaysB4Expire As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblDayBeforeExpire As System.Windows.Forms.Label
    Friend WithEvents txtCalEmailAddress As System.Windows.Forms.TextBox
    Friend WithEvents lblCalRptSendTo As System.Windows.Forms.Label
    Friend WithEvents txtCameraVideoPath As System.Windows.Forms.TextBox
    Friend WithEvents lblCameraVideoFiles As System.Windows.Forms.Label
    Friend WithEvents lblValidLicense As System.Windows.Forms.Label
    Friend WithEvents btnCheckLicense As System.Windows.Forms.Button
    Friend WithEvents btnClearLicense As System.Windows.Forms.Button
    Friend WithEvents txtLicenseKey As System.Windows.Forms.TextBox
    Friend WithEvents txtActivationCode As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtBarCodeModel As System.Windows.Forms.TextBox
    Friend WithEvents lblBarCodeModel As System.Windows.Forms.Label

    'Globals to form
    Dim SKeepGeneralMsg As String
    Dim db As DBControl

    'config manager
    Dim configPath As String
    Dim sectionname As String
    Dim strLogLevel As String = ""

    ''' <summary>
    ''' Public so the code that creates the form can set it before showing the form; it starts as
    ''' False.
    ''' </summary>
    Public ShowActivationPage As Boolean = False

    ''' <summary>
    ''' InitializeComponent must run first, because the controls declared above stay Nothing until
    ''' it creates them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base Dispose run even if disposing the component container
        ' throws.
        Try
            ' The container is released only on an explicit Dispose, not during finalization, and
            ' only if it exists, because it can be Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
