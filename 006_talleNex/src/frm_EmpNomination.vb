' Partial form class that releases its designer components on disposal and declares the form-wide
' state fields plus the Win32 calls and message constants used for caption-style window moves.
Imports System.Data.SqlClient
Imports System.Drawing.Bitmap
Imports System.Drawing.Printing
Imports BCLWorkforce
Imports CustomTextBox

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frm_EmpNomination
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Both conditions are needed because components stays Nothing unless the designer adds
        ' components, and disposing is False on the finalizer path.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs in every case, so the base form's own resources are released even when there is
        ' nothing to dispose here.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Dim strCallType As String
    Dim strFormName As String
    Dim strEmpName As String
    Dim strDatabaseType As String

    Dim intEmpId As Integer
    Dim intRelationship As Integer
    Dim intSno As Integer
    Dim intMaxSno As Integer
    Dim int_cuser As Integer
    Dim intCountryId_n, intStateId_n, intCityId_n As Integer
    Dim intCountryId_g, intStateId_g, intCityId_g As Integer


    Dim blnNew, blnEdit, blnLoad, blnSizeChange As Boolean

    Dim Dt_FillGrid As DataTable
    Dim date_Applicable As DateTime
    Dim objDataSet As DataSet
    Public Declare Function ReleaseCapture Lib "user32.dll" Alias "ReleaseCapture" () As Boolean
    ''' <summary>
    ''' Calling ReleaseCapture first and then sending WM_NCLBUTTONDOWN with HT_CAPTION makes Windows
    ''' treat the mouse press as a press on the title bar, so the form can be dragged.
    ''' </summary>
    Public Declare Function SendMessage Lib "user32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As Int32, ByVal wParam As Int32, ByVal lParam As Int32) As Int32
    Public Const WM_NCLBUTTONDOWN As Int32 = &HA1
    Public Const HT_CAPTION As Int32 = 2

End Class
