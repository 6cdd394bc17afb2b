' Extends BaseTrainingTypeSqlTable with only a parameterless constructor forwarding to the base.
Imports System

Imports ValvaTo.Data
Imports ValvaTo.Business

Namespace Data

Public Class TrainingTypeSqlTable

    Inherits BaseTrainingTypeSqlTable

    Public Sub New()
        MyBase.New()
    End Sub

End Class

End Namespace
