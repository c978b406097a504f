' Partial half of a Windows Forms user control that holds its designer-managed parts: an
' IContainer for components, a Dispose override, WithEvents fields for picture boxes, labels,
' panels, a button, a custom grid and a background worker, and private fields for query text,
' report parameters, lookup strings, a date range and data tables.
Imports System.Data
Imports System.Data.OleDb
Imports System
Imports System.Windows.Forms.DataVisualization.Charting
Imports BCLWorkforce
Imports Microsoft.Office.Interop
Imports CrystalDecisions.Shared
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ucHomeAttendance
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally makes sure the base Dispose always runs, even if disposing the container
        ' throws.
        Try
            ' Components are released only on an explicit Dispose call (disposing True), because
            ' managed objects must not be touched from the finalizer path, and components stays
            ' Nothing if nothing was added to it.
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
    ''' WithEvents lets Handles clauses attach event handlers to these controls, and Friend makes
    ''' them reachable from the whole assembly.
    ''' </summary>
    Friend WithEvents pbRepOT As System.Windows.Forms.PictureBox
    Friend WithEvents pbRepLateArr As System.Windows.Forms.PictureBox
    Friend WithEvents LblRepOD As System.Windows.Forms.Label
    Friend WithEvents pbRepOD As System.Windows.Forms.PictureBox
    Friend WithEvents pbRepWoh As System.Windows.Forms.PictureBox
    Friend WithEvents pbRepEarlyDep As System.Windows.Forms.PictureBox
    Friend WithEvents pbRepMissPunch As System.Windows.Forms.PictureBox
    Friend WithEvents pbRepPunchMatrix As System.Windows.Forms.PictureBox
    Friend WithEvents pbRepCurrLeaveBal As System.Windows.Forms.PictureBox
    Friend WithEvents LblRepWoH As System.Windows.Forms.Label
    Friend WithEvents LblRepLateArr As System.Windows.Forms.Label
    Friend WithEvents LblRepPerformReg As System.Windows.Forms.Label
    Friend WithEvents LblRepEarlyDep As System.Windows.Forms.Label
    Friend WithEvents LblRepTimeLoss As System.Windows.Forms.Label
    Friend WithEvents LblRepInOut As System.Windows.Forms.Label
    Friend WithEvents LblRepAttSummary As System.Windows.Forms.Label
    Friend WithEvents LblRepOT As System.Windows.Forms.Label
    Friend WithEvents LblRepMissPunch As System.Windows.Forms.Label
    Friend WithEvents LblRepPunchMatrix As System.Windows.Forms.Label
    Friend WithEvents LblRepCurrLeave As System.Windows.Forms.Label
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnAllLogs As System.Windows.Forms.Button
    Friend WithEvents dgvAttLog As CustomGridView.CustomGridView.CustomGridView
    ''' <summary>
    ''' A BackgroundWorker runs DoWork on a pool thread, so controls should be updated only from
    ''' ProgressChanged or RunWorkerCompleted.
    ''' </summary>
    Friend WithEvents BWFormLoad As System.ComponentModel.BackgroundWorker

#Region "Variables"

    ''' <summary>
    ''' Dim at class level makes these fields Private, and each String starts as Nothing until it is
    ''' assigned.
    ''' </summary>
    Dim strBackupPath As String
    Dim strDbtype As String

    Dim Query As String
    ''' <summary>
    ''' Each DataTable field is Nothing until it is assigned, so code that reads it first needs a
    ''' null check.
    ''' </summary>
    Dim dtCalcMonth As DataTable
    Dim strEmpID As String

    Dim ParameterCompNm As String
    Dim ParameterCompAddress As String
    Dim Parameter1 As String
    Dim Parameter2 As String
    Dim Parameter3 As String
    Dim Parameter4 As String
    Dim Parameter5 As String
    Dim Parameter6 As String

    Dim strMachine As String
    Dim strPunchType As String
    Dim strWorkStatus As String
    Dim strPunchStatus As String
    Dim strleaveID As String
    Dim strAlwID As String

    ''' <summary>
    ''' intCaller starts at 0 before any assignment.
    ''' </summary>
    Dim intCaller As Integer
    ''' <summary>
    ''' Until assigned, both Date fields hold Date.MinValue (1 January 0001).
    ''' </summary>
    Dim dt_Startval As Date
    Dim dt_Endval As Date

    Dim dtEmp As DataTable
    Dim DtLeave As DataTable
    Dim Dt_AlwMst As DataTable

#End Region

End Class
