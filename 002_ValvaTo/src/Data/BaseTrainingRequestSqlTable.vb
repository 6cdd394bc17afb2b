Imports BaseClasses.Data.SqlProvider

Namespace Data

''' <summary>
''' Base adapter for the TrainingRequest table. Both constructors only forward to
''' DynamicSQLServerAdapter; the second one selects a named connection.
''' </summary>
Public Class BaseTrainingRequestSqlTable
    Inherits DynamicSQLServerAdapter

    Public Sub New()
        MyBase.New()
    End Sub

    Public Sub New(ByVal connectionName As String)
        MyBase.New(connectionName)
    End Sub

End Class

End Namespace
