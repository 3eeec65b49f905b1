''' <summary>
''' The main database's companies, read by the company list.
''' </summary>
Partial Public Class dsTPData
    Inherits DataSet

    Public Sub New()
        MyBase.New("dsTPData")
        Me.tblCompany = New tblCompanyDataTable()
        Me.Tables.Add(Me.tblCompany)
    End Sub

    Public ReadOnly Property tblCompany() As tblCompanyDataTable

    Partial Public Class tblCompanyDataTable
        Inherits DataTable

        Public Sub New()
            MyBase.New("tblCompany")
            Me.Columns.Add("idxCompany", GetType(Integer))
            Me.Columns.Add("NameCompany", GetType(String))
        End Sub
    End Class
End Class

''' <summary>
''' What the table adapters of both DataSets share: the connection, at first the saved
''' TPDataConnectionString, ClearBeforeFill, and a fill through one SELECT whose ? parameters
''' are bound in order.
''' </summary>
Public MustInherit Class TableAdapterBase
    Inherits System.ComponentModel.Component

    Friend Property Connection() As New OleDb.OleDbConnection(My.Settings.TPDataConnectionString)

    Public Property ClearBeforeFill() As Boolean

    Protected Function FillBySql(ByVal dataTable As DataTable, ByVal sql As String, ByVal ParamArray values() As Object) As Integer
        Dim adapter As New OleDb.OleDbDataAdapter(sql, Me.Connection)
        For Each value As Object In values
            adapter.SelectCommand.Parameters.AddWithValue("?", value)
        Next
        If Me.ClearBeforeFill Then
            dataTable.Clear()
        End If
        Return adapter.Fill(dataTable)
    End Function
End Class

Namespace dsTPDataTableAdapters

    Partial Public Class tblCompanyTableAdapter
        Inherits TableAdapterBase

        Public Overridable Function Fill(ByVal dataTable As dsTPData.tblCompanyDataTable) As Integer
            Return FillBySql(dataTable, "SELECT idxCompany, NameCompany FROM tblCompany")
        End Function
    End Class
End Namespace
