' Declares the designer half of a user control: five menu sections, each a button paired with a
' tree view, most inside a panel, plus disposal of designer components.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class MyMenu
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base disposal run even if disposing the components throws.
        Try
            ' Components are released only on an explicit Dispose, not from finalization, and are
            ' skipped when none were created.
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
    ''' WithEvents lets Handles clauses in the other part of this partial class attach to these
    ''' controls.
    ''' </summary>
    Friend WithEvents tvAttendanceProcess As System.Windows.Forms.TreeView
    Friend WithEvents btnAttendanceProcess As System.Windows.Forms.Button
    Friend WithEvents pnlManualAttendance As System.Windows.Forms.Panel
    Friend WithEvents tvManualAttendance As System.Windows.Forms.TreeView
    Friend WithEvents btnManualAttendance As System.Windows.Forms.Button
    Friend WithEvents pnlSalaryCalculation As System.Windows.Forms.Panel
    Friend WithEvents tvSalaryCalculation As System.Windows.Forms.TreeView
    Friend WithEvents btnSalaryCalculation As System.Windows.Forms.Button
    Friend WithEvents pnlAttendanceReport As System.Windows.Forms.Panel
    Friend WithEvents tvAttendanceReport As System.Windows.Forms.TreeView
    Friend WithEvents btnAttendanceReport As System.Windows.Forms.Button
    Friend WithEvents pnlSalaryReport As System.Windows.Forms.Panel
    Friend WithEvents tvSalaryReport As System.Windows.Forms.TreeView
    Friend WithEvents btnSalaryReport As System.Windows.Forms.Button

    ''' <summary>
    ''' Both fields are Strings through the shared As clause and start as Nothing.
    ''' </summary>
    Dim strDbtype, strNodeName As String

End Class
