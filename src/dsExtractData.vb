''' <summary>
''' A pay period's tpData.mdb: its dates, the profiles and their totals in minutes.
''' </summary>
Partial Public Class dsExtractData
    Inherits DataSet

    ''' <summary>
    ''' Builds the three tables and adds them to Tables, so the DataSet owns the same instances that
    ''' the typed properties below return; the properties are assigned only here.
    ''' </summary>
    Public Sub New()
        MyBase.New("dsExtractData")
        Me.tblSystem = New tblSystemDataTable()
        Me.tblProfile = New tblProfileDataTable()
        Me.tblTotals = New tblTotalsDataTable()
        Me.Tables.AddRange(New DataTable() {Me.tblSystem, Me.tblProfile, Me.tblTotals})
    End Sub

    ''' <summary>
    ''' Read-only auto-properties: callers fill the tables through these references but cannot
    ''' replace them with other tables.
    ''' </summary>
    Public ReadOnly Property tblSystem() As tblSystemDataTable
    Public ReadOnly Property tblProfile() As tblProfileDataTable
    Public ReadOnly Property tblTotals() As tblTotalsDataTable

    Partial Public Class tblSystemDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("tblSystem")
            ' Column names match the SELECT in tblSystemTableAdapter.Fill, because the data
            ' adapter maps result columns to table columns by name; a result column that is
            ' missing here would be added to the table at fill time.
            Me.Columns.Add("StartDatePeriod", GetType(Date))
            Me.Columns.Add("EndDatePeriod", GetType(Date))
        End Sub
    End Class

    Partial Public Class tblProfileDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("tblProfile")
            ' No primary key is set, so a fill appends rows instead of merging them; with
            ' ClearBeforeFill left at its default of False, filling twice gives each profile
            ' twice.
            Me.Columns.Add("idxProfile", GetType(Integer))
            Me.Columns.Add("ptrCompany", GetType(Integer))
            Me.Columns.Add("NameLong", GetType(String))
            Me.Columns.Add("AltID", GetType(String))
            Me.Columns.Add("Active", GetType(Boolean))
        End Sub
    End Class

    Partial Public Class tblTotalsDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("tblTotals")
            Me.Columns.Add("ptrProfile", GetType(Integer))
            ' The six pay code totals, in minutes, in the same order as the tblTotals SELECT lists
            ' them.
            For Each PayCode As String In New String() {"RegularTotal", "OT1", "OT2", "VacTotal", "HolTotal", "SickTotal"}
                Me.Columns.Add(PayCode, GetType(Double))
            Next
        End Sub
    End Class
End Class

Namespace dsExtractDataTableAdapters

    Partial Public Class tblSystemTableAdapter
        Inherits TableAdapterBase

        Public Overridable Function Fill(ByVal dataTable As dsExtractData.tblSystemDataTable) As Integer
            ' Reads every row of tblSystem with no filter and returns the number of rows added.
            Return FillBySql(dataTable, "SELECT StartDatePeriod, EndDatePeriod FROM tblSystem")
        End Function
    End Class

    Partial Public Class tblProfileTableAdapter
        Inherits TableAdapterBase

        Public Overridable Function FillByPtrCompany(ByVal dataTable As dsExtractData.tblProfileDataTable, ByVal ptrCompany As Integer) As Integer
            ' Returns the company's profiles whether they are Active or not; ptrCompany is bound
            ' to the one ? placeholder, so picking the active ones is left to the caller.
            Return FillBySql(dataTable, "SELECT idxProfile, ptrCompany, NameLong, AltID, Active FROM tblProfile WHERE (ptrCompany = ?)", ptrCompany)
        End Function
    End Class

    Partial Public Class tblTotalsTableAdapter
        Inherits TableAdapterBase

        Public Overridable Function FillByPtrProfile(ByVal dataTable As dsExtractData.tblTotalsDataTable, ByVal ptrProfile As Integer) As Integer
            ' ptrProfile fills the single ?; because the table is not cleared between calls,
            ' calling this once per profile gathers the totals of all of them in one table.
            Return FillBySql(dataTable, "SELECT ptrProfile, RegularTotal, OT1, OT2, VacTotal, HolTotal, SickTotal FROM tblTotals WHERE (ptrProfile = ?)", ptrProfile)
        End Function
    End Class

    ''' <summary>
    ''' Only what the form's designer code sets; nothing here updates the databases.
    ''' </summary>
    Partial Public Class TableAdapterManager
        Inherits System.ComponentModel.Component

        Public Enum UpdateOrderOption
            ''' <summary>
            ''' The only order defined, and nothing in this class reads UpdateOrder.
            ''' </summary>
            InsertUpdateDelete = 0
        End Enum

        Public Property UpdateOrder() As UpdateOrderOption
        Public Property BackupDataSetBeforeUpdate() As Boolean
        ''' <summary>
        ''' Plain auto-properties with no behaviour; only the profile, system and totals properties
        ''' have typed adapters, and the rest hold the base type.
        ''' </summary>
        Public Property tblCompanyTableAdapter() As TableAdapterBase
        Public Property tblDepartmentTableAdapter() As TableAdapterBase
        Public Property tblHolidaysTableAdapter() As TableAdapterBase
        Public Property tblLocationTableAdapter() As TableAdapterBase
        Public Property tblOvertimeTableAdapter() As TableAdapterBase
        Public Property tblPayTypeTableAdapter() As TableAdapterBase
        Public Property tblProfileTableAdapter() As tblProfileTableAdapter
        Public Property tblShiftTableAdapter() As TableAdapterBase
        Public Property tblSystemTableAdapter() As tblSystemTableAdapter
        Public Property tblTotalsTableAdapter() As tblTotalsTableAdapter
        Public Property tblTransactionsTableAdapter() As TableAdapterBase
    End Class
End Namespace
