Namespace Data

''' <summary>
''' This class adds nothing to BaseTrainingRequestSqlTable and exposes only the parameterless
''' constructor.
''' </summary>
Public Class TrainingRequestSqlTable
    Inherits BaseTrainingRequestSqlTable

    Public Sub New()
        MyBase.New()
    End Sub

End Class

End Namespace
