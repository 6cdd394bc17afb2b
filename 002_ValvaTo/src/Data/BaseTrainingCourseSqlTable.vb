' Declares the SQL Server adapter as a two-level pair: a base class that can take a named
' connection, and a subclass that exposes only a parameterless constructor.
Option Strict On
Imports Microsoft.VisualBasic
Imports ValvaTo.Business
Imports System
Imports System.Data.SqlClient
Imports BaseClasses
Imports BaseClasses.Data
Imports BaseClasses.Data.SqlProvider

Namespace Data

    Public Class BaseTrainingCourseSqlTable
        Inherits DynamicSQLServerAdapter

        Public Sub New()
        End Sub

        Public Sub New(ByVal connectionName As String)
            MyBase.New(connectionName)
        End Sub
    End Class

    Public Class TrainingCourseSqlTable
        Inherits BaseTrainingCourseSqlTable

        Public Sub New()
        End Sub
    End Class

End Namespace
