' Data adapter for the Employee table; all its behaviour comes from BaseEmployeeSqlTable.
Imports System
Imports System.Web
Imports BaseClasses
Imports BaseClasses.Data


Namespace Data

    Public Class EmployeeSqlTable
        Inherits BaseEmployeeSqlTable


        Public Sub New()
            MyBase.New()
        End Sub
    End Class

End Namespace
