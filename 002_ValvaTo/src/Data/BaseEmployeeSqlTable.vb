' Declares a SQL Server adapter class for the employee table that forwards both constructors
' unchanged to DynamicSQLServerAdapter.
#Region "Imports statements"

Option Strict On
Imports BaseClasses.Data

#End Region 

Namespace Data

#Region "BaseEmployeeSqlTable Class"

Public Class BaseEmployeeSqlTable
  Inherits BaseClasses.Data.SqlProvider.DynamicSQLServerAdapter

  Public Sub New()
    MyBase.New()
  End Sub

  Public Sub New(ByVal connectionName As String)
    MyBase.New(connectionName)
  End Sub
End Class

#End Region

#Region "BaseEmployeeSqlTable Aggregation classes"

#End Region


End Namespace
