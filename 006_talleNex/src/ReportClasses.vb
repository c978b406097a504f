' The report classes that frmReportsViewer shows. In the program each was generated from a Crystal
' Reports layout (.rpt) that the project doesn't hold; here each is a class of the Crystal Reports
' stand-in (stubs/CrystalDecisions) with what frmReportsViewer asks of it: the subreports that it
' binds by name, and for the payslips one payslip (one row) a page, which ExportPdfPayslip relies on.
Imports CrystalDecisions.CrystalReports.Engine

''' <summary>
''' A class with no constructor uses ReportClass's parameterless one, passing no subreport names and
''' keeping the default rows per page. The same holds for every empty class below.
''' </summary>
Public Class PerformanceGraph
    Inherits ReportClass
End Class

Public Class rpt_BankmasterLandscape
    Inherits ReportClass
End Class

Public Class rpt_BonusReport
    Inherits ReportClass
End Class

Public Class rpt_ContLate
    Inherits ReportClass
End Class

Public Class rpt_Count_Employee
    Inherits ReportClass
End Class

Public Class rpt_DailyAttendance
    Inherits ReportClass
End Class

Public Class rpt_DevicePunch
    Inherits ReportClass
End Class

Public Class rpt_emp_image
    Inherits ReportClass
End Class

Public Class rpt_Emp_Working_Left
    Inherits ReportClass
End Class

Public Class Rpt_EmpTrsn
    Inherits ReportClass
End Class

Public Class rpt_Esic
    Inherits ReportClass
End Class

Public Class rpt_EsicForm
    Inherits ReportClass

    ''' <summary>
    ''' Passes a single subreport name, EsicForm5Detail, which frmReportsViewer must use when it
    ''' binds that subreport.
    ''' </summary>
    Public Sub New()
        MyBase.New("EsicForm5Detail")
    End Sub
End Class

Public Class rpt_EsicForm1
    Inherits ReportClass

    ''' <summary>
    ''' Passes a single subreport name, F1_FamilyDtl.
    ''' </summary>
    Public Sub New()
        MyBase.New("F1_FamilyDtl")
    End Sub
End Class

Public Class rpt_Form19
    Inherits ReportClass
End Class

Public Class rpt_Form_Detail12
    Inherits ReportClass
End Class

Public Class rpt_Form_Summary12
    Inherits ReportClass
End Class

Public Class rpt_LateOverStay
    Inherits ReportClass
End Class

Public Class rpt_LeaveEncashReport
    Inherits ReportClass
End Class

Public Class rpt_LeaveRegister
    Inherits ReportClass
End Class

Public Class rpt_LeaveReport
    Inherits ReportClass
End Class

Public Class rpt_LoanAdvance
    Inherits ReportClass
End Class

Public Class rpt_MasterReport
    Inherits ReportClass
End Class

Public Class rpt_MasterReportLandscape
    Inherits ReportClass
End Class

Public Class rpt_Memo
    Inherits ReportClass
End Class

Public Class rpt_memoCont
    Inherits ReportClass
End Class

Public Class rpt_MonthlyAttendance
    Inherits ReportClass
End Class

Public Class rpt_NominationReport
    Inherits ReportClass
End Class

Public Class rpt_OtConfig
    Inherits ReportClass
End Class

Public Class rpt_OverTime
    Inherits ReportClass
End Class

Public Class rpt_PayGroupMaster
    Inherits ReportClass
End Class

Public Class rpt_PayReimb
    Inherits ReportClass
End Class

Public Class rpt_percentage_summery
    Inherits ReportClass
End Class

Public Class rpt_pf_AnnuallyReport
    Inherits ReportClass
End Class

Public Class rpt_PF_EmpReport
    Inherits ReportClass
End Class

Public Class rpt_PF_Form10_C
    Inherits ReportClass
End Class

Public Class rpt_PF_Form2
    Inherits ReportClass

    ''' <summary>
    ''' Passes two subreport names, Form2 and Frm2, both of which can be bound.
    ''' </summary>
    Public Sub New()
        MyBase.New("Form2", "Frm2")
    End Sub
End Class

Public Class rpt_pf_Form3AReport
    Inherits ReportClass
End Class

Public Class rpt_PF_Form6A_2
    Inherits ReportClass

    ''' <summary>
    ''' Passes one subreport name, pf.
    ''' </summary>
    Public Sub New()
        MyBase.New("pf")
    End Sub
End Class

Public Class rpt_PF_MonthlyBranchDept
    Inherits ReportClass
End Class

Public Class rpt_PFChallan
    Inherits ReportClass
End Class

Public Class rpt_pfEsic
    Inherits ReportClass
End Class

Public Class rpt_PFR1
    Inherits ReportClass
End Class

Public Class rpt_PresentAbsent
    Inherits ReportClass
End Class

Public Class rpt_PT
    Inherits ReportClass
End Class

Public Class rpt_PTReport
    Inherits ReportClass
End Class

Public Class rpt_Punch_WithImage
    Inherits ReportClass
End Class

Public Class rpt_SalaryVarianceReport
    Inherits ReportClass
End Class

Public Class rpt_ShiftSchedule
    Inherits ReportClass
End Class

Public Class rpt_SlabMaster
    Inherits ReportClass
End Class

Public Class rpt_Summary
    Inherits ReportClass
End Class

Public Class rpt_TimeLossDaily
    Inherits ReportClass
End Class

Public Class rptEmployee_Info
    Inherits ReportClass
End Class

Public Class rptEmpTemperature
    Inherits ReportClass
End Class

Public Class rptExGratia_Gratuity
    Inherits ReportClass
End Class

Public Class rptLeftJoinEmp
    Inherits ReportClass
End Class

Public Class rptPaySlip
    Inherits ReportClass

    ''' <summary>
    ''' Passes three subreport names, for attendance, earning and deduction details. RowsPerPage = 1
    ''' puts each payslip row on its own page.
    ''' </summary>
    Public Sub New()
        MyBase.New("Attendance_Detail", "Earning_Detail", "Deduction_Detail")
        RowsPerPage = 1
    End Sub
End Class

Public Class rptPayslipTemp1
    Inherits ReportClass

    ''' <summary>
    ''' Same three subreport names and one row per page as rptPaySlip.
    ''' </summary>
    Public Sub New()
        MyBase.New("Attendance_Detail", "Earning_Detail", "Deduction_Detail")
        RowsPerPage = 1
    End Sub
End Class

Public Class rptPayslipTemp2
    Inherits ReportClass

    ''' <summary>
    ''' Four subreport names. This layout has no Attendance_Detail and adds Earning_Details and
    ''' Deduction, so binding by the other payslips' names would miss two of them.
    ''' </summary>
    Public Sub New()
        MyBase.New("Earning_Detail", "Deduction_Detail", "Earning_Details", "Deduction")
        RowsPerPage = 1
    End Sub
End Class

Public Class rptPayslipTemp3
    Inherits ReportClass

    ''' <summary>
    ''' The three names of rptPaySlip plus Earning_Detail1, still one payslip per page.
    ''' </summary>
    Public Sub New()
        MyBase.New("Attendance_Detail", "Earning_Detail", "Deduction_Detail", "Earning_Detail1")
        RowsPerPage = 1
    End Sub
End Class

Public Class rptSalary_Matrix
    Inherits ReportClass
End Class
