' The tables of tpCentral's main database that the program reads: its companies.
Public Class dsTPData
    Inherits DataSet

    Public ReadOnly Property tblCompany As DataTable

    Public Sub New()
        tblCompany = Tables.Add("tblCompany")
        tblCompany.Columns.Add("idxCompany", GetType(Integer))
        tblCompany.Columns.Add("NameCompany", GetType(String))
    End Sub

End Class

Namespace dsTPDataTableAdapters

    Public Class tblCompanyTableAdapter
        Inherits tpTableAdapter

        Public Function Fill(ByVal dataTable As DataTable) As Integer
            ' FillBy clears the table first, so afterwards it holds exactly the main database's
            ' companies, each with its index and name.
            Return FillBy(dataTable, "SELECT idxCompany, NameCompany FROM tblCompany")
        End Function
    End Class

End Namespace
