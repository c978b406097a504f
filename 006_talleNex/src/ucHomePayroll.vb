' Designer-side part of a user control that holds report tiles made of picture boxes and labels, a
' background worker, and class-level state fields for the rest of the class. The Crystal Reports
' imports let any part of this partial class use the report engine types without full names. The
' dispose override releases designer components. The fields hold strings, dates and data tables
' that persist between event handlers because they belong to the instance.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ucHomePayroll
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes the base Dispose run even if releasing the component container
        ' throws.
        Try
            ' Components are released only on explicit disposal, when disposing is True. The
            ' container stays Nothing when the designer created no components.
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
    ''' WithEvents lets handlers anywhere in this partial class bind to these controls through
    ''' Handles clauses.
    ''' </summary>
    Friend WithEvents pbRepTimeLoss As System.Windows.Forms.PictureBox
    Friend WithEvents pbRepPerReg As System.Windows.Forms.PictureBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents LblRepPresent As System.Windows.Forms.Label
    Friend WithEvents pbRepInOut As System.Windows.Forms.PictureBox
    Friend WithEvents pbRepAttSummary As System.Windows.Forms.PictureBox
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
    ''' <summary>
    ''' Work started on this worker runs off the UI thread, so its DoWork code should not touch
    ''' these controls directly.
    ''' </summary>
    Friend WithEvents BWFormLoad As System.ComponentModel.BackgroundWorker

    ''' <summary>
    ''' Dim at class level declares private instance fields, which are shared by every part of this
    ''' partial class.
    ''' </summary>
    Dim strBackupPath As String
    Dim strDbtype As String
    Dim Query As String
    Dim dtCalcMonth As DataTable
    Dim strEmpID As String
    Dim ParameterCompNm As String
    Dim ParameterCompAddress As String
    ''' <summary>
    ''' In VB.NET the trailing As String types all six names, not only Parameter6.
    ''' </summary>
    Dim Parameter1, Parameter2, Parameter3, Parameter4, Parameter5, Parameter6 As String
    Dim strMachine As String
    Dim strPunchType As String
    Dim strWorkStatus As String
    Dim strPunchStatus As String
    Dim strleaveID As String
    Dim strAlwID As String
    Dim intCaller As Integer
    ''' <summary>
    ''' These dates hold Date.MinValue until they are assigned.
    ''' </summary>
    Dim dt_Startval As Date
    Dim dt_Endval As Date
    ''' <summary>
    ''' These tables are Nothing until they are assigned.
    ''' </summary>
    Dim dtEmp As DataTable
    Dim DtLeave As DataTable
    Dim Dt_AlwMst As DataTable

End Class
