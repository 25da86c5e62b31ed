Imports fn.drarobex

''' <summary>
''' Empties the example data so a company can start its own on a clean database.
''' Kept: settings (Company, CompanyBranch, DB, Language, AppCfg, RunNumber, HrEmpCard,
''' c_room_unitprice), the reference lists and definitions (Currency ... ReportMethod, ref_acc_type,
''' c_acc, MntRef*, HrDept, HrSection, c_leavetype, c_shift, c_shift_detail, c_holiday, c_device,
''' c_pfdef, c_loandef with their pictures and files), users and rights (Login, RightAPP, RightPIM,
''' RightRef), the licence (SN), the logo (imagecompany) and the history (HistLog, HistLogSetting).
''' </summary>
Public Class clear_exam_db
    ''' <summary>
    ''' The business tables of DB\schema.sql: customers, products, employees and their records,
    ''' leave, time attendance, payroll, rooms, contracts and bills, sales documents, with their
    ''' pictures and files.
    ''' </summary>
    Dim tables() As String = {"Ref_Customer", "Ref_Employee", "Ref_Product", "MntAssetPartAlter", "MntBomAsset", "MntSpareStock", "MntStock", "MntWO",
        "HrEmp", "IncomePerEmp", "ChairManPerEmp", "SubordinatePerEmp", "DependencyPerEmp", "EmergencyContactPerEmp", "EduPerEmp", "LicensePerEmp", "WorkExpPerEmp",
        "c_contract", "c_guarantee", "c_health", "c_probation", "c_promote", "c_punish", "c_reward", "c_pf", "c_loan", "c_loan_detail", "c_taxdiscount",
        "c_leave_emp", "c_leave", "c_device_emp", "c_device_punch", "c_punch_double", "c_punch_manual", "c_ta", "c_ta_absent", "c_ta_detail",
        "c_payroll_period", "c_payroll", "c_payroll_income", "c_payroll_deduct", "c_sch",
        "c_room", "c_room_asset", "c_room_contract", "c_room_partner", "c_room_period", "c_room_pay",
        "c_receivable", "invoice", "c_qt", "c_iv", "c_bl", "c_cn", "c_dn", "c_prod", "c_bom", "c_bom_detail", "c_demand", "c_inv",
        "imageEmp", "imageEmpSign", "imageMntCustomer", "c_img_prod", "imageContract", "imageGuest", "imageRoom",
        "attachEmp", "attachContract", "attachGuarantee", "attachPF", "attachProbation", "attachPromote", "attachPunish", "attachCust", "attachMntPart",
        "attachTaxDiscount", "attachRoom", "attachLeave"}

    Private Sub bClear_Click(sender As Object, e As EventArgs) Handles bClear.Click
        If MsgBox("ล้างข้อมูลตัวอย่างทั้งหมด? ข้อมูลที่ลบแล้วเรียกคืนไม่ได้", MsgBoxStyle.OkCancel Or MsgBoxStyle.Exclamation, "") <> MsgBoxResult.Ok Then Exit Sub
        For Each t As String In tables
            dbSAVE("DELETE FROM " & t)
        Next
        addLog(Me.Name, "", "Delete example data : " & String.Join(", ", tables))
        MsgBox("เรียบร้อย", MsgBoxStyle.Information, "")
    End Sub
End Class
