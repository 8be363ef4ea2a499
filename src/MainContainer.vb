' Declares the main form's menu items, status and weather controls and progress bar as event-bound
' fields, and manages the lifetime of its component container. The constructor runs
' InitializeComponent, and Dispose releases the container before the base form tears itself down.
Imports Telerik
Imports Telerik.WinControls.UI
Imports Telerik.WinControls
Imports Microsoft.ReportingServices
Imports Microsoft.ReportingServices.RdlExpressions
Imports Microsoft.ReportingServices.RdlExpressions.ExpressionHostObjectModel
Imports Microsoft.ReportingServices.Interfaces
Imports System.ComponentModel
Imports Microsoft.Reporting.WinForms
Imports Klik.Windows.Forms.v1
Imports Microsoft.Office.Interop
<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MainContainer
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds non-visual components tied to the form; it may stay Nothing, which is why Dispose
    ''' checks it before use.
    ''' </summary>
    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets methods declared with Handles on these fields receive their events;
    ''' reassigning a field moves those handlers to the new object.
    ''' </summary>
    Friend WithEvents TrainingRecordToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeploymentRecordToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackupToUSBDriveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReNumberTrainingDeploymentAndCertToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ElContainer5 As Klik.Windows.Forms.v1.EntryLib.ELContainer
    Friend WithEvents lblUpdateStatus As Klik.Windows.Forms.v1.EntryLib.ELLabel
    Friend WithEvents SetBlankActWeightsTo0ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UpdateDeploymentArrestCountsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtWeatherCode As Klik.Windows.Forms.v1.EntryLib.ELEntryBox
    Friend WithEvents InsertStandardProficiencyTypesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UpdateActivityDatesToRecordStartDatesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NetworkBasedUpdatesCheckToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BackupToCYDERIAWebServerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ElProgress1 As Klik.Windows.Forms.v1.EntryLib.ELProgress
    Friend WithEvents lblStatusLabel As Klik.Windows.Forms.v1.EntryLib.ELLabel
    Friend WithEvents hidePanel As System.Windows.Forms.Panel
    Friend WithEvents btnUserForum As Klik.Windows.Forms.v1.EntryLib.ELButton
    Friend WithEvents ReliabilityBreakdownExplToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OnlineListDataToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DownloadNowToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExternalNonInternetListDataImportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DownloadNowToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClearYellowNavinGPSUnitNewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents txtWeatherCity As Klik.Windows.Forms.v1.EntryLib.ELEntryBox
    ''' <summary>
    ''' Starts False on every new instance; nothing in this class sets it.
    ''' </summary>
    Private formLoaded As Boolean = False

    ''' <summary>
    ''' InitializeComponent runs first so the fields above are assigned before any other code on the
    ''' form uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes the base form dispose even if releasing the container throws.
        Try
            ' When disposing is False the call comes from finalization, so managed components are
            ' left alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
