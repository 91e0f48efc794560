Imports System.ComponentModel

' The tables of an extracted pay period's database that the export reads: the period's dates,
' the employee profiles and their totals in minutes.
Public Class dsExtractData
    Inherits DataSet

    ''' <summary>
    ''' Each table is made in the constructor and kept in a read-only property, so callers reach it
    ''' without looking it up by name in Tables.
    ''' </summary>
    Public ReadOnly Property tblSystem As DataTable
    Public ReadOnly Property tblProfile As DataTable
    Public ReadOnly Property tblTotals As DataTable

    ''' <summary>
    ''' A fill matches the query's result columns to these columns by name; a result column with no
    ''' match here is added to the table, not dropped.
    ''' </summary>
    Public Sub New()
        tblSystem = Tables.Add("tblSystem")
        tblSystem.Columns.Add("StartDatePeriod", GetType(Date))
        tblSystem.Columns.Add("EndDatePeriod", GetType(Date))

        tblProfile = Tables.Add("tblProfile")
        tblProfile.Columns.Add("idxProfile", GetType(Integer))
        tblProfile.Columns.Add("PtrCompany", GetType(Integer))
        tblProfile.Columns.Add("NameDisplay", GetType(String))
        tblProfile.Columns.Add("NameLong", GetType(String))
        tblProfile.Columns.Add("Active", GetType(Boolean))
        tblProfile.Columns.Add("AltID", GetType(String))
        tblProfile.Columns.Add("Hourly", GetType(Boolean))

        tblTotals = Tables.Add("tblTotals")
        tblTotals.Columns.Add("PtrProfile", GetType(Integer))
        ' Ten totals follow PtrProfile, in the same order as the columns of tblTotals in the
        ' tests' data; each holds minutes, so 90 stands for 1.5 hours.
        For Each Total As String In {"VacTotal", "HolTotal", "SickTotal", "OT1", "OT2", "OT3", "PTOTotal", "JuryTotal", "BereavementTotal", "ClockedTotal"}
            tblTotals.Columns.Add(Total, GetType(Double))
        Next
    End Sub

End Class

Namespace dsExtractDataTableAdapters

    Public Class tblSystemTableAdapter
        Inherits tpTableAdapter

        Public Function Fill(ByVal dataTable As DataTable) As Integer
            ' Reads every row of tblSystem; because FillBy clears the table first by default, only
            ' this period's start and end dates remain.
            Return FillBy(dataTable, "SELECT StartDatePeriod, EndDatePeriod FROM tblSystem")
        End Function
    End Class

    Public Class tblProfileTableAdapter
        Inherits tpTableAdapter

        Public Function FillByPtrCompany(ByVal dataTable As DataTable, ByVal PtrCompany As Integer) As Integer
            ' PtrCompany binds to the single "?" by position, so a period database holding several
            ' companies' profiles yields only the chosen company's.
            Return FillBy(dataTable, "SELECT idxProfile, PtrCompany, NameDisplay, NameLong, Active, AltID, Hourly FROM tblProfile WHERE PtrCompany = ?", PtrCompany)
        End Function
    End Class

    Public Class tblTotalsTableAdapter
        Inherits tpTableAdapter

        Public Function FillByPtrProfile(ByVal dataTable As DataTable, ByVal PtrProfile As Integer) As Integer
            ' Filling clears the table first, so filling for profile 1 and then for profile 5
            ' leaves only profile 5's totals.
            Return FillBy(dataTable, "SELECT * FROM tblTotals WHERE PtrProfile = ?", PtrProfile)
        End Function
    End Class

    ''' <summary>
    ''' It has no fill method, so it can only be held, as TableAdapterManager does.
    ''' </summary>
    Public Class tblTransactionsTableAdapter
        Inherits tpTableAdapter
    End Class

    ' Holds the adapters of dsExtractData. The program reads through them and writes nothing
    ' back, so no update is made here.
    Public Class TableAdapterManager
        Inherits Component

        ''' <summary>
        ''' There is only one update order, and nothing here reads UpdateOrder or
        ''' BackupDataSetBeforeUpdate.
        ''' </summary>
        Public Enum UpdateOrderOption
            InsertUpdateDelete = 0
        End Enum

        Public Property UpdateOrder As UpdateOrderOption
        Public Property BackupDataSetBeforeUpdate As Boolean
        Public Property tblProfileTableAdapter As tblProfileTableAdapter
        Public Property tblSystemTableAdapter As tblSystemTableAdapter
        Public Property tblTotalsTableAdapter As tblTotalsTableAdapter
        Public Property tblTransactionsTableAdapter As tblTransactionsTableAdapter
        ' Adapters of tables that the program does not read.
        Public Property tblCompanyTableAdapter As Component
        Public Property tblDepartmentTableAdapter As Component
        Public Property tblHolidaysTableAdapter As Component
        Public Property tblLocationTableAdapter As Component
        Public Property tblOvertimeTableAdapter As Component
        Public Property tblPayTypeTableAdapter As Component
        Public Property tblShiftTableAdapter As Component
    End Class

End Namespace
