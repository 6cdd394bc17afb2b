' Subclasses DynamicSQLServerAdapter without adding behavior; both constructors only forward to
' the base, one passing a connection name through unchanged.
Imports System

Imports BaseClasses
Imports BaseClasses.Data
Imports BaseClasses.Data.SqlProvider

Imports ValvaTo.Business
Imports ValvaTo.Data

Namespace Data

Public Class BaseTrainingInstructorSqlTable

    Inherits DynamicSQLServerAdapter

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal connectionName As String)
        MyBase.New(connectionName)
    End Sub

End Class

End Namespace
