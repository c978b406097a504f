' Partial half of a Windows Forms user control that releases its designer component container on
' disposal and declares the form-level state the control works with. That state covers form header
' and tag text, master and filter ids, leave and employee values, attendance device settings, and
' database connection details. Nothing in this half reads or writes these fields.
Imports System
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.Common
Imports System.Data.SqlClient
Imports CustomTextBox.CustomTextBox
Imports CustomGridView.CustomGridView
Imports CustomComboBox.CustomComboBox
Imports Oracle.DataAccess
Imports Oracle.DataAccess.Client
Imports System.ComponentModel
Imports talleNex.commFun
Imports Microsoft.Office.Interop
Imports System.Drawing.Printing
Imports System.ServiceProcess

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class UserControlMain
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is disposed only on an explicit Dispose call, not from the finalizer, and
        ' only when the designer actually created it.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' The base call comes after the container so the control's own resources are released
        ' last.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

#Region "Event Define"
    ''' <summary>
    ''' At class level, Dim gives these fields private access, the same as the Private keyword.
    ''' </summary>
    Dim objMasterDataSet As DataSet
    Dim strFrmHdr As String
    Dim strFrmTag As String
    Dim strHeaderNm As String
    Dim strFormName As String
    Dim strLabelName As String
    Dim strTagType As String
    Dim strShowMessage, strPermissionTag As String
    Dim blnLoad, blnAssignNot, blnSort As Boolean
    ''' <summary>
    ''' These Integer fields start at 0 and the Boolean flags at False until code assigns them.
    ''' </summary>
    Dim intMaster_Id, intMaster_Filter1_Id, intMaster_Filter2_Id, vCurCelId As Integer
    Dim intCompany_Id, intEmp_category_Id, int_LeaveGroup As Integer
    Dim df As MyProgress
    Dim strFieldNm, strEmpName As String
    Dim date_Applicable As Date
    Dim strDevCode, strDevSortNm, strDevNm, strDevLocation, strDevDirection As String
    Dim strDevCategory, strConnType, strIpAddress, strDevVerifyMod As String
    Dim strCompNm, strBrand, strProduct, strCommunication As String
    Dim strDevStatus, strUniqueId As String
    Dim intPortNum, intCommPort, intbaudRate, IntCompId, intDevId, intRowSelected, intBindex, intIsCloud As Integer
    Dim strAssigned, strLeftDate, strLeavePart, strDt As String
    Dim strLeavGroup As String
#End Region

#Region "Delegate "
#End Region

#Region " Control"
    Private blnRunning As Boolean
    Dim strConstring, strDbtype As String
    ''' <summary>
    ''' This is Int64, unlike the Integer fields, so it can hold values beyond the 32-bit range.
    ''' </summary>
    Dim intPassword As Int64
#End Region

End Class
